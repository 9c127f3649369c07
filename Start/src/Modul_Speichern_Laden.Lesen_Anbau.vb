' Copies one saved value into the global VB_Anbau record, picking the target field by its running
' number; numeric fields pass through XML_Laden_Single.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module Modul_Speichern_Laden
	
	
	Private Sub Datensatz_Lesen_Anbau(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)
		
		With VB_Anbau
			
			' Only subtype "00" is handled, and SchichtNr and BauteilNr are not used here.
			Select Case UnterTyp
				Case "00"
					
					' ### Bestimmung der globalen Daten nach der laufenden Nummer ###
					Select Case LaufendeNr
						
						Case 1
							.Bezeichnung = Wert
						Case 2
							' Assigned without XML_Laden_Single; with Option Strict Off, any
							' conversion happens implicitly.
							.Aktiv = Wert
						Case 3
							.Bruttoflaeche = XML_Laden_Single(Wert)
						Case 4
							.Bruttovolumen = XML_Laden_Single(Wert)
						Case 5
							.Lueftungsvolumen = XML_Laden_Single(Wert)
						Case 6
							.Nettoflaeche = XML_Laden_Single(Wert)
						Case 7
							.Nutzflaeche = XML_Laden_Single(Wert)
						Case 8
							.Flaeche_Volumen_durch_Raum = Wert
						' Numbers 9 and 11 to 19 have no case, so they are ignored.
						Case 10
							.Sohlenumfang = XML_Laden_Single(Wert)
						Case 20
							.Raum_Solltemperatur = XML_Laden_Single(Wert)
					End Select
					
			End Select
			
		End With
		
	End Sub
	
End Module
