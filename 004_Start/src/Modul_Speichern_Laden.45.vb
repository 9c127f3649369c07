Imports System.Windows.Forms
Imports DLL_Structure
Imports DLL_Structure.Class_Structure

Partial Module Modul_Speichern_Laden

#Region "Einlesen .PGK Konstanten"

    ''' <summary>
    ''' Each saved value arrives as one call, addressed by BauteilNr (which entry), UnterTyp and
    ''' LaufendeNr (which field). Only subtype "00" and the listed field numbers are stored; any
    ''' other record is skipped and the entry keeps its previous value.
    ''' </summary>
    Private Sub Datensatz_Lesen_Konstanten_PE_Faktoren(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)

        With VB_Konstante.Primaerenergiefaktor(BauteilNr)
            Select Case UnterTyp
                Case "00"
                    Select Case LaufendeNr
                        Case 1

                        Case 2 : .PE_Faktor_Insgesamt = XML_Laden_Single(Wert)
                        Case 3 : .PE_Faktor_Erneuerbarer_Anteil = XML_Laden_Single(Wert)
                        Case 4 : .Faktor_fHS_HI = XML_Laden_Single(Wert)
                        Case 5 : .Faktor_CO2 = XML_Laden_Single(Wert)
                        Case 6 : .Faktor_SO2 = XML_Laden_Single(Wert)
                        Case 7 : .Faktor_NO2 = XML_Laden_Single(Wert)
                        Case 8 : .Faktor_CO = XML_Laden_Single(Wert)
                        Case 9 : .Grundpreis = XML_Laden_Single(Wert)
                        Case 10 : .Verbrauchskosten = XML_Laden_Single(Wert)
                        Case 11 : .Heizwert = XML_Laden_Single(Wert)
                        ' Einheit and PE_Faktor_eigener_Wert are kept as the raw text, not
                        ' converted to a number.
                        Case 12 : .Einheit = Wert
                        ' Field numbers 13 and 14 are not stored here, so fields after 12 continue
                        ' at 15.
                        Case 15 : .PE_Faktor_eigener_Wert = Wert
                    End Select
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Field numbers do not map evenly to the GWert_tot index. Fields 6–18 fill indices 1–13 (index
    ''' = field − 5), and field 19 is Sonnenschutzverglasung. Fields 20–23 then fill 14–17 (index =
    ''' field − 6). For example, field 21 goes to GWert_tot(15).
    ''' </summary>
    Private Sub Datensatz_Lesen_Konstanten_Verglasung(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)

        With VB_Konstante.Verglasung(BauteilNr)
            Select Case UnterTyp
                Case "00"
                    Select Case LaufendeNr
                        Case 1 : .Name = Wert
                        Case 2 : .UWert = XML_Laden_Single(Wert)
                        Case 3 : .GWert = XML_Laden_Single(Wert)
                        Case 4 : .Teta_D65 = XML_Laden_Single(Wert)
                        Case 5 : .Teta_e = XML_Laden_Single(Wert)
                        Case 6 : .GWert_tot(1) = XML_Laden_Single(Wert)
                        Case 7 : .GWert_tot(2) = XML_Laden_Single(Wert)
                        Case 8 : .GWert_tot(3) = XML_Laden_Single(Wert)
                        Case 9 : .GWert_tot(4) = XML_Laden_Single(Wert)
                        Case 10 : .GWert_tot(5) = XML_Laden_Single(Wert)
                        Case 11 : .GWert_tot(6) = XML_Laden_Single(Wert)
                        Case 12 : .GWert_tot(7) = XML_Laden_Single(Wert)
                        Case 13 : .GWert_tot(8) = XML_Laden_Single(Wert)
                        Case 14 : .GWert_tot(9) = XML_Laden_Single(Wert)
                        Case 15 : .GWert_tot(10) = XML_Laden_Single(Wert)
                        Case 16 : .GWert_tot(11) = XML_Laden_Single(Wert)
                        Case 17 : .GWert_tot(12) = XML_Laden_Single(Wert)
                        Case 18 : .GWert_tot(13) = XML_Laden_Single(Wert)

                        Case 19 : .Sonnenschutzverglasung = Wert
                        Case 20 : .GWert_tot(14) = XML_Laden_Single(Wert)
                        Case 21 : .GWert_tot(15) = XML_Laden_Single(Wert)
                        Case 22 : .GWert_tot(16) = XML_Laden_Single(Wert)
                        Case 23 : .GWert_tot(17) = XML_Laden_Single(Wert)

                        ' Glastyp is read through the same numeric conversion as the U- and
                        ' g-values.
                        Case 24 : .Glastyp = XML_Laden_Single(Wert)
                    End Select
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Frames, and spacers below, store only a name (field 1) and a U-value (field 2).
    ''' </summary>
    Private Sub Datensatz_Lesen_Konstanten_Rahmen(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)

        With VB_Konstante.Rahmen(BauteilNr)
            Select Case UnterTyp
                Case "00"
                    Select Case LaufendeNr
                        Case 1 : .Name = Wert
                        Case 2 : .UWert = XML_Laden_Single(Wert)
                    End Select
            End Select
        End With
    End Sub

    Private Sub Datensatz_Lesen_Konstanten_Abstandshalter(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)

        With VB_Konstante.Abstandshalter(BauteilNr)
            Select Case UnterTyp
                Case "00"
                    Select Case LaufendeNr
                        Case 1 : .Name = Wert
                        Case 2 : .UWert = XML_Laden_Single(Wert)
                    End Select
            End Select
        End With
    End Sub

#End Region

End Module
