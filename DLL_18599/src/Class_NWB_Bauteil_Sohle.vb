' Computes the heat-loss figures of one ground slab held in DLL_Bauteil and writes every result
' back into that same record. Callers set DLL_Bauteil, DLL_UWB, DLL_Gebaeude_Solltemperatur,
' DLL_Anbau and DLL_Energieeinsparverordnung before calling Berechnung. Berechnung clears the
' derived fields, picks a usage label, and takes resistances and U-value from the layer build-up
' when there is one. It then gets the correction factor from Berechnung_Fx and fills the actual
' and reference U·A sums, a component-method check, a minimum R-value check and a cooling zone
' temperature. Berechnung_Fx reads only its parameters and is a table lookup keyed by regulation
' code, usage, eb and Rf.
Imports DLL_Structure.Class_Structure
Public Class Class_NWB_Bauteil_Sohle
	'Konstante
	Public Konstante As VarKonstante
	'Variablen
	Public DLL_Bauteil As VarBT
	''' <summary>
	''' Surcharge per square metre of net area, added on top of U·A. It is never scaled by Fx. With
	''' DLL_Anbau set, it also replaces the reference surcharge.
	''' </summary>
	Public DLL_UWB As Single
	''' <summary>
	''' Selects the reference surcharge in Berechnung: 0 or 2 gives 0.05 and 1 gives 0.1. Any other
	''' value leaves both the reference U-value and the reference surcharge at 0.
	''' </summary>
	Public DLL_Gebaeude_Solltemperatur As Single
	''' <summary>
	''' When True, the reference side uses the actual DLL_UWB, so actual and reference carry the
	''' same surcharge.
	''' </summary>
	Public DLL_Anbau As Boolean = False
	''' <summary>
	''' Regulation code that drives both label choice and Fx table. Only 4, 5, 6, 8, 10, 12 and 14
	''' are handled. Any other code leaves Nutzungsart_Lang empty and Fx at 0.
	''' </summary>
	Public DLL_Energieeinsparverordnung As Integer

	Public Sub Clear()
	End Sub

	''' <summary>
	''' Runs once per slab record. Every value it writes depends on the order below: the slab
	''' dimensions, RSI, RSE and UWert must be settled before Berechnung_Fx is called, and FX must
	''' be set before the FX-weighted sums are built.
	''' </summary>
	Public Sub Berechnung()
		With DLL_Bauteil
			' Reset so an inactive or unnamed record ends with zero sums and empty labels. Fields
			' not listed here, such as the check texts and Zone_Bauteillage_Lang, keep whatever an
			' earlier run wrote.
			.UA = 0
			.UA_UWB = 0
			.FX = 0
			.FXUA = 0
			.FXUA_UWB = 0
			.Himmelsrichtung_Kurz = ""
			.Himmelsrichtung_Lang = ""
			.Opak_Lang = ""
			.Nutzungsart_Lang = ""
			.Bezeichnungszusatz = ""
			.RSI = 0
			.RSE = 0
			.UWert_Referenz = 0
			.UA_Referenz = 0
			.UA_UWB_Referenz = 0
			.FXUA_Referenz = 0
			.FXUA_UWB_Referenz = 0
			.UWB = 0
			.UWB_Referenz = 0
			.Zone_Temp_Kuehlung = 0
			' Starts at 0. It stays 0 when DLL_Gebaeude_Solltemperatur is outside 0 to 2 and
			' DLL_Anbau is False.
			Dim UWB_Referenz As Single
			' Only active records with a non-empty name are computed. Both conditions are
			' evaluated because And does not short-circuit.
			If .Aktiv = True And .Bezeichnung <> "" Then
				'Bodenplatte Berechnen, da Code vorne abgearbeitet.... sonnst muss Reihefolge von Berechnung geändert werden
				If (.Bodenplattenmass_Flaeche * .Bodenplattenmass_Umfang) = 0 Then
					' A zero product means at least one dimension is missing, so both are
					' replaced. Example: Flaeche 120, Abzugsflaeche 20 and Umfang 40 give a slab
					' area of 100 and a perimeter of 40. The values are written into the record,
					' so later runs see them as already set.
					.Bodenplattenmass_Flaeche = .Flaeche - .Abzugsflaeche
					.Bodenplattenmass_Umfang = .Umfang
				End If
				' Local copy so that the 7 to 0 mapping below changes only the label and the Fx
				' lookup, never the stored usage.
				Dim Nutzungsart_Berechnung As Integer = .Nutzungsart
				' Regulation codes 4 to 12 use the older label set with usages 0 to 6. Code 14
				' uses the 2023 label set, which adds usage 7. Other codes leave the label empty.
				Select Case DLL_Energieeinsparverordnung
					Case 4, 5, 6, 8, 10, 12
						' Versions before 14 have no code 7, so it is read as 0 for the label and
						' Berechnung_Fx. The component keeps 7, so a later run under 14 still finds it.
						If Nutzungsart_Berechnung = 7 Then Nutzungsart_Berechnung = 0
						Select Case Nutzungsart_Berechnung
							Case 0 : .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_1
							Case 1 : .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_2
							Case 2 : .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_3
							Case 3 : .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_4
							Case 4 : .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_5
							Case 5 : .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_6
							Case 6 : .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_7
								' Usage 6 appends the Wintergarten value in brackets to the
								' displayed name.
								.Bezeichnungszusatz = " [WG " & .Wintergarten & "]"
						End Select
					Case 14
						' Reads the stored usage directly because code 14 has its own label for 7.
						Select Case .Nutzungsart
							Case 0 : .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_2023_1
							Case 1 : .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_2023_2
							Case 2 : .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_2023_3
							Case 3 : .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_2023_4
							Case 4 : .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_2023_5
							Case 5 : .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_2023_6
							Case 6 : .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_2023_7
								.Bezeichnungszusatz = " [WG " & .Wintergarten & "]"
							Case 7 : .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_2023_8
						End Select
				End Select

				' Without a layer build-up, RSI is fixed at 0.17 and RSE at 0, and the UWert
				' already in the record is used as entered. With a build-up, both resistances and
				' the U-value are taken from the build-up fields.
				If .Bauteilaufbauten = 0 Then
					.RSI = 0.17
					.RSE = 0
				Else
					.RSI = .RSI_Bauteilaufbauten
					.RSE = .RSE_Bauteilaufbauten
				End If

				If .Bauteilaufbauten = 0 Then
				Else
					.UWert = .UWert_Bauteilaufbauten
				End If

				' Passes Nutzungsart_Berechnung, so under codes 4 to 12 a stored usage 7 is looked
				' up as usage 0. Fx comes back as 0 when perimeter, area or U-value is not
				' positive.
				.FX = Berechnung_Fx(DLL_Energieeinsparverordnung, Nutzungsart_Berechnung, .UWert, .RSI, .RSE, .Bodenplattenmass_Umfang, .Bodenplattenmass_Flaeche, .Waermedurchlasswiderstand_Randdaemmung, .Waermedurchlasswiderstand_erdberuehrter_Waende)

				' Zone text: 1 gives "zone / A", 2 gives "zone1 / zone2" and 3 gives "zone / U".
				' Other values keep the previous text.
				Select Case .Zone_Bauteillage
					Case 1 : .Zone_Bauteillage_Lang = .Zone1 & " / A"
					Case 2 : .Zone_Bauteillage_Lang = .Zone1 & " / " & .Zone2
					Case 3 : .Zone_Bauteillage_Lang = .Zone1 & " / U"
				End Select

				' Fixed export tags for every active slab, whatever its inputs.
				.Himmelsrichtung_XML = "HOR"
				.Medium_XML = "Erdreich"
				.Lichtkuppel_XML = "false"
				.Vorhangfassade_XML = "false"

				' All sums use the net area Flaeche minus Abzugsflaeche. Example: net 100, UWert
				' 0.3, DLL_UWB 0.05 and FX 0.5 give UA 30, UWB 5, UA_UWB 35, FXUA 15 and FXUA_UWB
				' 20. The surcharge part is added unweighted by FX.
				.UA = (.Flaeche - .Abzugsflaeche) * .UWert
				.UA_UWB = .UA + (.Flaeche - .Abzugsflaeche) * DLL_UWB
				.UWB = (.Flaeche - .Abzugsflaeche) * DLL_UWB
				.FXUA = .UA * .FX
				.FXUA_UWB = .FXUA + (.Flaeche - .Abzugsflaeche) * DLL_UWB
				' Select Case on a Single matches only exact values 0, 1 or 2. Otherwise
				' UWert_Referenz keeps the 0 from the reset.
				Select Case DLL_Gebaeude_Solltemperatur
					Case 0, 2
						.UWert_Referenz = 0.35
						UWB_Referenz = 0.05
					Case 1
						.UWert_Referenz = 0.35
						UWB_Referenz = 0.1
				End Select
				' Runs after the table, so it overrides the surcharge chosen there.
				If DLL_Anbau = True Then UWB_Referenz = DLL_UWB
				' Reference sums mirror the actual ones with the same FX. Example: net 100,
				' Solltemperatur 1, DLL_Anbau False and FX 0.5 give UA_Referenz 35, UWB_Referenz
				' 10, UA_UWB_Referenz 45, FXUA_Referenz 17.5 and FXUA_UWB_Referenz 27.5.
				.UA_Referenz = (.Flaeche - .Abzugsflaeche) * .UWert_Referenz
				.UA_UWB_Referenz = .UA_Referenz + (.Flaeche - .Abzugsflaeche) * UWB_Referenz
				.UWB_Referenz = (.Flaeche - .Abzugsflaeche) * UWB_Referenz
				.FXUA_Referenz = .UA_Referenz * .FX
				.FXUA_UWB_Referenz = .FXUA_Referenz + (.Flaeche - .Abzugsflaeche) * UWB_Referenz

				' Component-method check. Code 0 shows only the actual value. Codes 51, 52 and 54
				' test against 0.3 and code 53 against 0.5, passing when UWert is at or below the
				' limit. Other codes leave the texts from earlier runs. FormatNumber uses the
				' current culture, so the decimal separator follows system settings.
				Select Case .Bauteilverfahren
					Case 0
						.Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
						.Bauteilverfahren_UWert_Soll = "-"
						.Bauteilverfahren_Bewertung = "-"
					Case 51, 52, 54
						Dim UWert_Soll As Single
						UWert_Soll = 0.3
						.Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
						.Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Soll, 2).ToString
						If .UWert <= UWert_Soll Then
							.Bauteilverfahren_Bewertung = "erfüllt"
						Else
							.Bauteilverfahren_Bewertung = "nicht erfüllt"
						End If
					Case 53
						Dim UWert_Soll As Single
						UWert_Soll = 0.5
						.Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
						.Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Soll, 2).ToString
						If .UWert <= UWert_Soll Then
							.Bauteilverfahren_Bewertung = "erfüllt"
						Else
							.Bauteilverfahren_Bewertung = "nicht erfüllt"
						End If
				End Select

				'R_Wert Punkt 4.5.1 (7)
				If .UWert > 0 Then
					' Reached only with a positive U-value, so the division below cannot fail.
					Dim R_Wert_Ist As Single
					Dim R_Wert_Soll As Single
					' Example: UWert 0.3, RSI 0.17 and RSE 0 give 3.33 minus 0.17, which is 3.16.
					' That meets the 0.9 requirement and reads "erfüllt".
					R_Wert_Ist = 1 / .UWert - .RSI - .RSE
					' Usages 0 to 5 and 7 require 0.9. Usage 6 has no requirement. Any other usage
					' leaves the three texts unchanged.
					Select Case .Nutzungsart
						Case 0, 1, 2, 3, 4, 5, 7
							R_Wert_Soll = 0.9
							.Mindestwaermeschutz_RWert_Ist = FormatNumber(R_Wert_Ist, 2).ToString
							.Mindestwaermeschutz_RWert_Soll = FormatNumber(R_Wert_Soll, 2).ToString
							If R_Wert_Ist >= R_Wert_Soll Then
								.Mindestwaermeschutz_Bewertung = "erfüllt"
							Else
								.Mindestwaermeschutz_Bewertung = "nicht erfüllt"
							End If
						Case 6
							.Mindestwaermeschutz_RWert_Ist = "-"
							.Mindestwaermeschutz_RWert_Soll = "-"
							.Mindestwaermeschutz_Bewertung = "Keine Anforderung"
					End Select
				Else
					' A zero or negative U-value gives no R-value, so all three texts show dashes.
					.Mindestwaermeschutz_RWert_Ist = "-"
					.Mindestwaermeschutz_RWert_Soll = "-"
					.Mindestwaermeschutz_Bewertung = "-"
				End If

				'Zonentemperatur Kühlung
				Select Case .Nutzungsart
					' 1/UWert at or below 1 means UWert is at least 1, which gives 21. Otherwise
					' the result is 18. Example: UWert 0.5 gives 2 and so 18, while UWert 1.2
					' gives 0.83 and so 21. A zero UWert gives infinity under Single division and
					' lands on 18.
					Case 0, 1, 2, 3, 4, 7
						If 1 / .UWert <= 1 Then
							.Zone_Temp_Kuehlung = 21
						Else
							.Zone_Temp_Kuehlung = 18
						End If
					' Usage 5 is fixed at 30 and usage 6 at 0. Any other usage keeps 0 from the
					' reset.
					Case 5
						.Zone_Temp_Kuehlung = 30
					Case 6
						.Zone_Temp_Kuehlung = 0
				End Select
			End If
		End With
	End Sub

	''' <summary>
	''' Returns the correction factor for a slab. It returns 0 when the guard below fails or when
	''' the combination of regulation code, usage or edge-insulation class has no table entry.
	''' Widerstand_erdberuehrte_Wand is accepted but not read.
	''' </summary>
	Public Function Berechnung_Fx(ByVal Energiegesetz As Integer, ByVal Nutzungsart As Integer, ByVal UWert As Single, ByVal RSI As Single, ByVal RSE As Single, ByVal Bodenplattenmass_Umfang As Single, ByVal Bodenplattenmass_Flaeche As Single, ByVal Widerstand_Randdaemmung As Integer, ByVal Widerstand_erdberuehrte_Wand As Integer) As Single
		Dim Fx As Single
		' The guard prevents division by zero in eb and Rf. eb is the slab area divided by half
		' the perimeter, and Rf is 1/U minus RSI and RSE. Example: area 100, perimeter 40, U 0.3,
		' RSI 0.17 and RSE 0 give eb 5 and Rf about 3.16.
		If Bodenplattenmass_Umfang > 0 And UWert > 0 And Bodenplattenmass_Flaeche > 0 Then
			'EN ISO 13370:2017 6.3 bestimmung des Korrekturfaktors fx
			'eb identisch zu ISO 13370:2007 Abs. 6 Schritt 2)
			Dim eb As Single = Bodenplattenmass_Flaeche / (0.5 * Bodenplattenmass_Umfang)
			'DIN V 4108-6:2003-06
			Dim Rf As Single = 1 / UWert - RSI - RSE
			Fx = 0
			' Returned as Fx only for code 14, usage 1, with eb below 4.
			Dim Holzanteil As Single = 0.8
			' Three table families: codes 4 to 6, codes 8/10/12, and code 14. Any other code
			' leaves Fx at 0.
			Select Case Energiegesetz
				Case 4, 5, 6 'DIN V 4108-6:2003-06
					'Anhang A Fx Tabelle
					Select Case Nutzungsart
						Case 0 '...Wohngebäude
							' VB takes the first matching Case, and "5 To 10" includes both ends.
							' So eb 5 and eb 10 both use the middle row. The ranges together cover
							' every eb, and Rf is split only at 1.
							Select Case eb
								Case Is < 5
									Select Case Rf
										Case Is <= 1 : Fx = 0.45
										Case Is > 1 : Fx = 0.6
									End Select
								Case 5 To 10
									Select Case Rf
										Case Is <= 1 : Fx = 0.4
										Case Is > 1 : Fx = 0.5
									End Select
								Case Is > 10
									Select Case Rf
										Case Is <= 1 : Fx = 0.25
										Case Is > 1 : Fx = 0.35
									End Select
							End Select
						' Usages 1 and 2 in this family depend on eb alone and ignore Rf.
						Case 1 '... Gebäudeteile ohne Wärmedämmung mit Außentüren und Torc'
							Select Case eb
								Case Is < 5 : Fx = 0.3
								Case 5 To 10 : Fx = 0.25
								Case Is > 10 : Fx = 0.2
							End Select
						Case 2 '... Gebäudeteile ohne Wärmedämmung ohne Außentüren und Tore von Wohngebäuden
							Select Case eb
								Case Is < 5 : Fx = 0.25
								Case 5 To 10 : Fx = 0.2
								Case Is > 10 : Fx = 0.15
							End Select
						Case 3 '... Gebäudeteile wärmegedämmt
							Select Case eb
								Case Is < 5
									Select Case Rf
										Case Is <= 1 : Fx = 0.3 : Case Is > 1 : Fx = 0.45
									End Select
								Case 5 To 10
									Select Case Rf
										Case Is <= 1 : Fx = 0.25
										Case Is > 1 : Fx = 0.4
									End Select
								Case Is > 10
									Select Case Rf
										Case Is <= 1 : Fx = 0.2
										Case Is > 1 : Fx = 0.35
									End Select
							End Select
						' Usage 4 is a fixed 0.9 regardless of eb and Rf, and usage 6 is a fixed
						' 0.
						Case 4 '... beheizter Wintergarten
							Fx = 0.9
						Case 5 '... unbeheizter Wintergarten 
							Select Case eb
								Case Is < 5
									Select Case Rf	'für eb<5
										Case Is <= 1 : Fx = 0.2
										Case Is > 1 : Fx = 0.55
									End Select
								Case 5 To 10
									Select Case Rf
										Case Is <= 1 : Fx = 0.15
										Case Is > 1 : Fx = 0.5
									End Select
								Case Is > 10
									Select Case Rf
										Case Is <= 1 : Fx = 0.1
										Case Is > 1 : Fx = 0.35
									End Select
							End Select
						Case 6 ' !! Nicht definiert Über unbeheizte Außenräume an Außenluft angrenzende Gebäudeteile / Untergeschoss
							Fx = 0
					End Select
				' The bands overlap at their ends, and the first match wins. eb 7.5 falls in "5 To
				' 7.5", Rf 0.3 falls in "<= 0.3", Rf 1 in "0.3 To 1" and Rf 3 in "1 To 3".
				' Example: eb 5 and Rf 3.16 for usage 0 give 0.75.
				Case 8, 10, 12 'EnEV2013
					Select Case Nutzungsart
						Case 0 '...Wohngebäude
							Select Case eb
								Case Is < 5
									Select Case Rf
										Case Is <= 0.3 : Fx = 0.3 : Case 0.3 To 1 : Fx = 0.55 : Case 1 To 3 : Fx = 0.7 : Case Is > 3 : Fx = 0.8
									End Select
								Case 5 To 7.5
									Select Case Rf
										Case Is <= 0.3 : Fx = 0.25 : Case 0.3 To 1 : Fx = 0.5 : Case 1 To 3 : Fx = 0.6 : Case Is > 3 : Fx = 0.75
									End Select
								Case 7.5 To 10
									Select Case Rf
										Case Is <= 0.3 : Fx = 0.2 : Case 0.3 To 1 : Fx = 0.4 : Case 1 To 3 : Fx = 0.55 : Case Is > 3 : Fx = 0.65
									End Select
								Case Is > 10
									Select Case Rf
										Case Is <= 0.3 : Fx = 0.15 : Case 0.3 To 1 : Fx = 0.35 : Case 1 To 3 : Fx = 0.45 : Case Is > 3 : Fx = 0.6
									End Select
							End Select
						Case 1 '... Gebäudeteile ohne Wärmedämmung mit Außentüren und Torc'
							Select Case eb
								Case Is < 5
									Select Case Rf
										' Every Rf band here gives 0, so with eb below 5 all
										' FX-weighted sums of the slab become 0.
										Case Is <= 0.3 : Fx = 0 : Case 0.3 To 1 : Fx = 0 : Case 1 To 3 : Fx = 0 : Case Is > 3 : Fx = 0
									End Select
								Case 5 To 7.5
									Select Case Rf
										Case Is <= 0.3 : Fx = 0.15 : Case 0.3 To 1 : Fx = 0.35 : Case 1 To 3 : Fx = 0.45 : Case Is > 3 : Fx = 0.6
									End Select
								Case 7.5 To 10
									Select Case Rf
										Case Is <= 0.3 : Fx = 0.1 : Case 0.3 To 1 : Fx = 0.3 : Case 1 To 3 : Fx = 0.45 : Case Is > 3 : Fx = 0.55
									End Select
								Case Is > 10
									Select Case Rf
										Case Is <= 0.3 : Fx = 0.1 : Case 0.3 To 1 : Fx = 0.25 : Case 1 To 3 : Fx = 0.4 : Case Is > 3 : Fx = 0.5
									End Select
							End Select
						Case 2 '... Gebäudeteile ohne Wärmedämmung ohne Außentüren und Tore von Wohngebäuden
							Select Case eb
								Case Is < 5
									Select Case Rf
										Case Is <= 0.3 : Fx = 0.2 : Case 0.3 To 1 : Fx = 0.4 : Case 1 To 3 : Fx = 0.5 : Case Is > 3 : Fx = 0.65
									End Select
								Case 5 To 7.5
									Select Case Rf
										Case Is <= 0.3 : Fx = 0.15 : Case 0.3 To 1 : Fx = 0.35 : Case 1 To 3 : Fx = 0.5 : Case Is > 3 : Fx = 0.6
									End Select
								Case 7.5 To 10
									Select Case Rf
										Case Is <= 0.3 : Fx = 0.15 : Case 0.3 To 1 : Fx = 0.35 : Case 1 To 3 : Fx = 0.45 : Case Is > 3 : Fx = 0.6
									End Select
								Case Is > 10
									Select Case Rf
										Case Is <= 0.3 : Fx = 0.1 : Case 0.3 To 1 : Fx = 0.3 : Case 1 To 3 : Fx = 0.4 : Case Is > 3 : Fx = 0.55
									End Select
							End Select
						Case 3 '... Gebäudeteile wärmegedämmt
							Select Case eb
								Case Is < 5
									Select Case Rf
										Case Is <= 0.3 : Fx = 0.2 : Case 0.3 To 1 : Fx = 0.45 : Case 1 To 3 : Fx = 0.55 : Case Is > 3 : Fx = 0.7
									End Select
								Case 5 To 7.5
									Select Case Rf
										Case Is <= 0.3 : Fx = 0.2 : Case 0.3 To 1 : Fx = 0.4 : Case 1 To 3 : Fx = 0.5 : Case Is > 3 : Fx = 0.65
									End Select
								Case 7.5 To 10
									Select Case Rf
										Case Is <= 0.3 : Fx = 0.15 : Case 0.3 To 1 : Fx = 0.35 : Case 1 To 3 : Fx = 0.45 : Case Is > 3 : Fx = 0.6
									End Select
								Case Is > 10
									Select Case Rf
										Case Is <= 0.3 : Fx = 0.15 : Case 0.3 To 1 : Fx = 0.3 : Case 1 To 3 : Fx = 0.4 : Case Is > 3 : Fx = 0.55
									End Select
							End Select
						Case 4 '... beheizter Wintergarten
							Fx = 0.9
						Case 5 '... Unbeheizter Wintergarten
							' Code 8/10/12 treats usage 5 as a fixed 0.35 with no eb or Rf split,
							' unlike codes 4 to 6.
							Fx = 0.35
						Case 6 '... Über unbeheizte Außenräume an Außenluft angrenzende Gebäudeteile / Untergeschoss
							Fx = 0
					End Select
				' eb bands are below 4, 4 to 8, 8 to 16, 16 to 32 and above 32. Rf bands are up to
				' 0.5, 0.5 to 1.5, 1.5 to 2.5 and above 2.5. A boundary value goes to the lower
				' band. Example: usage 0 with eb 5 and Rf 3.16 gives 0.55.
				Case 14
					Select Case Nutzungsart
						Case 0 '... Wohngebäude
							Select Case eb
								Case Is < 4
									Select Case Rf
										Case Is <= 0.5 : Fx = 0.25 : Case 0.5 To 1.5 : Fx = 0.5 : Case 1.5 To 2.5 : Fx = 0.6 : Case Is > 2.5 : Fx = 0.65
									End Select
								Case 4 To 8
									Select Case Rf
										Case Is <= 0.5 : Fx = 0.15 : Case 0.5 To 1.5 : Fx = 0.4 : Case 1.5 To 2.5 : Fx = 0.45 : Case Is > 2.5 : Fx = 0.55
									End Select
								Case 8 To 16
									Select Case Rf
										Case Is <= 0.5 : Fx = 0.1 : Case 0.5 To 1.5 : Fx = 0.25 : Case 1.5 To 2.5 : Fx = 0.35 : Case Is > 2.5 : Fx = 0.4
									End Select
								Case 16 To 32
									Select Case Rf
										Case Is <= 0.5 : Fx = 0.05 : Case 0.5 To 1.5 : Fx = 0.15 : Case 1.5 To 2.5 : Fx = 0.25 : Case Is > 2.5 : Fx = 0.3
									End Select
								Case Is > 32
									Select Case Rf
										Case Is <= 0.5 : Fx = 0.05 : Case 0.5 To 1.5 : Fx = 0.1 : Case 1.5 To 2.5 : Fx = 0.15 : Case Is > 2.5 : Fx = 0.2
									End Select
							End Select
						' Usage 1 with eb below 4 returns Holzanteil without looking at Rf. Larger
						' eb also split by Widerstand_Randdaemmung 0, 1 or 2, and any other value
						' leaves Fx at 0.
						Case 1 '... Gebäudeteile ohne Wärmedämmung mit Außentüren und Torc'
							Select Case eb
								Case Is < 4 : Fx = Holzanteil
								Case 4 To 8
									Select Case Widerstand_Randdaemmung
										Case 0 'Ohne
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.05 : Case 0.5 To 1.5 : Fx = 0.25 : Case 1.5 To 2.5 : Fx = 0.35 : Case Is > 2.5 : Fx = 0.42
											End Select
										Case 1 'Mit {Wdl>=1,25}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.03 : Case 0.5 To 1.5 : Fx = 0.2 : Case 1.5 To 2.5 : Fx = 0.3 : Case Is > 2.5 : Fx = 0.34
											End Select
										Case 2 'Mit {Wdl>=2,5}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.03 : Case 0.5 To 1.5 : Fx = 0.16 : Case 1.5 To 2.5 : Fx = 0.25 : Case Is > 2.5 : Fx = 0.3
											End Select
									End Select
								Case 8 To 16
									Select Case Widerstand_Randdaemmung
										Case 0 'Ohne
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.04 : Case 0.5 To 1.5 : Fx = 0.19 : Case 1.5 To 2.5 : Fx = 0.28 : Case Is > 2.5 : Fx = 0.34
											End Select
										Case 1 'Mit {Wdl>=1,25}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.03 : Case 0.5 To 1.5 : Fx = 0.16 : Case 1.5 To 2.5 : Fx = 0.24 : Case Is > 2.5 : Fx = 0.31
											End Select
										Case 2 'Mit {Wdl>=2,5}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.02 : Case 0.5 To 1.5 : Fx = 0.13 : Case 1.5 To 2.5 : Fx = 0.22 : Case Is > 2.5 : Fx = 0.29
											End Select
									End Select
								Case 16 To 32
									Select Case Widerstand_Randdaemmung
										Case 0 'Ohne
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.03 : Case 0.5 To 1.5 : Fx = 0.14 : Case 1.5 To 2.5 : Fx = 0.21 : Case Is > 2.5 : Fx = 0.26
											End Select
										Case 1 'Mit {Wdl>=1,25}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.02 : Case 0.5 To 1.5 : Fx = 0.12 : Case 1.5 To 2.5 : Fx = 0.19 : Case Is > 2.5 : Fx = 0.25
											End Select
										Case 2 'Mit {Wdl>=2,5}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.02 : Case 0.5 To 1.5 : Fx = 0.11 : Case 1.5 To 2.5 : Fx = 0.17 : Case Is > 2.5 : Fx = 0.23
											End Select
									End Select
								Case Is > 32
									Select Case Widerstand_Randdaemmung
										Case 0 'Ohne
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.02 : Case 0.5 To 1.5 : Fx = 0.09 : Case 1.5 To 2.5 : Fx = 0.14 : Case Is > 2.5 : Fx = 0.19
											End Select
										Case 1 'Mit {Wdl>=1,25}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.02 : Case 0.5 To 1.5 : Fx = 0.08 : Case 1.5 To 2.5 : Fx = 0.13 : Case Is > 2.5 : Fx = 0.18
											End Select
										Case 2 'Mit {Wdl>=2,5}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.02 : Case 0.5 To 1.5 : Fx = 0.07 : Case 1.5 To 2.5 : Fx = 0.12 : Case Is > 2.5 : Fx = 0.17
											End Select
									End Select
							End Select
						' Usage 7 exists only in this family. Berechnung maps it to 0 for earlier
						' codes, but a direct call with 7 under those codes returns 0.
						Case 7 '... Wohngebäude kleiner 3 Nutzungseinheiten
							Select Case eb
								Case Is < 4
									Select Case Widerstand_Randdaemmung
										Case 0 'Ohne
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.09 : Case 0.5 To 1.5 : Fx = 0.3 : Case 1.5 To 2.5 : Fx = 0.39 : Case Is > 2.5 : Fx = 0.44
											End Select
										Case 1 'Mit {Wdl>=1,25}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.09 : Case 0.5 To 1.5 : Fx = 0.25 : Case 1.5 To 2.5 : Fx = 0.34 : Case Is > 2.5 : Fx = 0.38
											End Select
										Case 2 'Mit {Wdl>=2,5}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.09 : Case 0.5 To 1.5 : Fx = 0.23 : Case 1.5 To 2.5 : Fx = 0.32 : Case Is > 2.5 : Fx = 0.36
											End Select
									End Select
								Case 4 To 8
									Select Case Widerstand_Randdaemmung
										Case 0 'Ohne
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.06 : Case 0.5 To 1.5 : Fx = 0.23 : Case 1.5 To 2.5 : Fx = 0.32 : Case Is > 2.5 : Fx = 0.37
											End Select
										Case 1 'Mit {Wdl>=1,25}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.06 : Case 0.5 To 1.5 : Fx = 0.22 : Case 1.5 To 2.5 : Fx = 0.31 : Case Is > 2.5 : Fx = 0.35
											End Select
										Case 2 'Mit {Wdl>=2,5}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.06 : Case 0.5 To 1.5 : Fx = 0.21 : Case 1.5 To 2.5 : Fx = 0.29 : Case Is > 2.5 : Fx = 0.34
											End Select
									End Select
								Case 8 To 16
									Select Case Widerstand_Randdaemmung
										Case 0 'Ohne
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.04 : Case 0.5 To 1.5 : Fx = 0.17 : Case 1.5 To 2.5 : Fx = 0.27 : Case Is > 2.5 : Fx = 0.3
											End Select
										Case 1 'Mit {Wdl>=1,25}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.04 : Case 0.5 To 1.5 : Fx = 0.17 : Case 1.5 To 2.5 : Fx = 0.26 : Case Is > 2.5 : Fx = 0.29
											End Select
										Case 2 'Mit {Wdl>=2,5}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.04 : Case 0.5 To 1.5 : Fx = 0.17 : Case 1.5 To 2.5 : Fx = 0.24 : Case Is > 2.5 : Fx = 0.28
											End Select
									End Select
								' For eb from 16 up, all three edge-insulation classes carry the
								' same values.
								Case 16 To 32
									Select Case Widerstand_Randdaemmung
										Case 0 'Ohne
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.02 : Case 0.5 To 1.5 : Fx = 0.12 : Case 1.5 To 2.5 : Fx = 0.18 : Case Is > 2.5 : Fx = 0.22
											End Select
										Case 1 'Mit {Wdl>=1,25}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.02 : Case 0.5 To 1.5 : Fx = 0.12 : Case 1.5 To 2.5 : Fx = 0.18 : Case Is > 2.5 : Fx = 0.22
											End Select
										Case 2 'Mit {Wdl>=2,5}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.02 : Case 0.5 To 1.5 : Fx = 0.12 : Case 1.5 To 2.5 : Fx = 0.18 : Case Is > 2.5 : Fx = 0.22
											End Select
									End Select
								Case Is > 32
									Select Case Widerstand_Randdaemmung
										Case 0 'Ohne
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.02 : Case 0.5 To 1.5 : Fx = 0.08 : Case 1.5 To 2.5 : Fx = 0.13 : Case Is > 2.5 : Fx = 0.16
											End Select
										Case 1 'Mit {Wdl>=1,25}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.02 : Case 0.5 To 1.5 : Fx = 0.08 : Case 1.5 To 2.5 : Fx = 0.13 : Case Is > 2.5 : Fx = 0.16
											End Select
										Case 2 'Mit {Wdl>=2,5}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.02 : Case 0.5 To 1.5 : Fx = 0.08 : Case 1.5 To 2.5 : Fx = 0.13 : Case Is > 2.5 : Fx = 0.16
											End Select
									End Select
							End Select
						' Same three-way split by Widerstand_Randdaemmung as usage 7, over all
						' five eb bands.
						Case 2 '... Gebäudeteile ohne Wärmedämmung ohne Außentüren und Tore von Wohngebäuden
							Select Case eb
								Case Is < 4
									Select Case Widerstand_Randdaemmung
										Case 0 'Ohne
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.04 : Case 0.5 To 1.5 : Fx = 0.2 : Case 1.5 To 2.5 : Fx = 0.3 : Case Is > 2.5 : Fx = 0.36
											End Select
										Case 1 'Mit {Wdl>=1,25}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.02 : Case 0.5 To 1.5 : Fx = 0.15 : Case 1.5 To 2.5 : Fx = 0.22 : Case Is > 2.5 : Fx = 0.28
											End Select
										Case 2 'Mit {Wdl>=2,5}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.01 : Case 0.5 To 1.5 : Fx = 0.1 : Case 1.5 To 2.5 : Fx = 0.17 : Case Is > 2.5 : Fx = 0.24
											End Select
									End Select
								Case 4 To 8
									Select Case Widerstand_Randdaemmung
										Case 0 'Ohne
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.05 : Case 0.5 To 1.5 : Fx = 0.2 : Case 1.5 To 2.5 : Fx = 0.28 : Case Is > 2.5 : Fx = 0.34
											End Select
										Case 1 'Mit {Wdl>=1,25}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.03 : Case 0.5 To 1.5 : Fx = 0.17 : Case 1.5 To 2.5 : Fx = 0.25 : Case Is > 2.5 : Fx = 0.3
											End Select
										Case 2 'Mit {Wdl>=2,5}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.02 : Case 0.5 To 1.5 : Fx = 0.14 : Case 1.5 To 2.5 : Fx = 0.22 : Case Is > 2.5 : Fx = 0.27
											End Select
									End Select
								Case 8 To 16
									Select Case Widerstand_Randdaemmung
										Case 0 'Ohne
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.03 : Case 0.5 To 1.5 : Fx = 0.15 : Case 1.5 To 2.5 : Fx = 0.24 : Case Is > 2.5 : Fx = 0.29
											End Select
										Case 1 'Mit {Wdl>=1,25}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.03 : Case 0.5 To 1.5 : Fx = 0.14 : Case 1.5 To 2.5 : Fx = 0.22 : Case Is > 2.5 : Fx = 0.27
											End Select
										Case 2 'Mit {Wdl>=2,5}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.03 : Case 0.5 To 1.5 : Fx = 0.11 : Case 1.5 To 2.5 : Fx = 0.2 : Case Is > 2.5 : Fx = 0.26
											End Select
									End Select
								Case 16 To 32
									Select Case Widerstand_Randdaemmung
										Case 0 'Ohne
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.02 : Case 0.5 To 1.5 : Fx = 0.09 : Case 1.5 To 2.5 : Fx = 0.18 : Case Is > 2.5 : Fx = 0.22
											End Select
										Case 1 'Mit {Wdl>=1,25}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.02 : Case 0.5 To 1.5 : Fx = 0.09 : Case 1.5 To 2.5 : Fx = 0.16 : Case Is > 2.5 : Fx = 0.22
											End Select
										Case 2 'Mit {Wdl>=2,5}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.02 : Case 0.5 To 1.5 : Fx = 0.09 : Case 1.5 To 2.5 : Fx = 0.15 : Case Is > 2.5 : Fx = 0.22
											End Select
									End Select
								Case Is > 32
									Select Case Widerstand_Randdaemmung
										Case 0 'Ohne
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.01 : Case 0.5 To 1.5 : Fx = 0.07 : Case 1.5 To 2.5 : Fx = 0.14 : Case Is > 2.5 : Fx = 0.16
											End Select
										Case 1 'Mit {Wdl>=1,25}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.01 : Case 0.5 To 1.5 : Fx = 0.07 : Case 1.5 To 2.5 : Fx = 0.13 : Case Is > 2.5 : Fx = 0.15
											End Select
										Case 2 'Mit {Wdl>=2,5}
											Select Case Rf
												Case Is <= 0.5 : Fx = 0.01 : Case 0.5 To 1.5 : Fx = 0.07 : Case 1.5 To 2.5 : Fx = 0.12 : Case Is > 2.5 : Fx = 0.15
											End Select
									End Select
							End Select
						' Usage 3 ignores Widerstand_Randdaemmung. The two lowest Rf bands give
						' equal values in every eb row.
						Case 3 'wärmegedämmt
							Select Case eb
								Case Is < 4
									Select Case Rf
										Case Is <= 0.5 : Fx = 0.45 : Case 0.5 To 1.5 : Fx = 0.45 : Case 1.5 To 2.5 : Fx = 0.5 : Case Is > 2.5 : Fx = 0.55
									End Select
								Case 4 To 8
									Select Case Rf
										Case Is <= 0.5 : Fx = 0.35 : Case 0.5 To 1.5 : Fx = 0.35 : Case 1.5 To 2.5 : Fx = 0.45 : Case Is > 2.5 : Fx = 0.5
									End Select
								Case 8 To 16
									Select Case Rf
										Case Is <= 0.5 : Fx = 0.25 : Case 0.5 To 1.5 : Fx = 0.25 : Case 1.5 To 2.5 : Fx = 0.35 : Case Is > 2.5 : Fx = 0.45
									End Select
								Case 16 To 32
									Select Case Rf
										Case Is <= 0.5 : Fx = 0.15 : Case 0.5 To 1.5 : Fx = 0.15 : Case 1.5 To 2.5 : Fx = 0.25 : Case Is > 2.5 : Fx = 0.3
									End Select
								Case Is > 32
									Select Case Rf
										Case Is <= 0.5 : Fx = 0.15 : Case 0.5 To 1.5 : Fx = 0.15 : Case 1.5 To 2.5 : Fx = 0.2 : Case Is > 2.5 : Fx = 0.25
									End Select
							End Select
						' Fixed values with no eb or Rf split: usage 4 gives 0.9, usage 5 gives
						' 0.35 and usage 6 gives 0.
						Case 4 '... beheizter Wintergarten
							Fx = 0.9
						Case 5 '... unbeheizter Wintergarten
							Fx = 0.35
						Case 6 '... Über unbeheizte Außenräume an Außenluft angrenzende Gebäudeteile / Untergeschoss
							Fx = 0
					End Select
			End Select
		Else
			' A missing or non-positive dimension or U-value yields 0, which in Berechnung zeroes
			' FXUA and FXUA_Referenz.
			Fx = 0
		End If
		Return Fx
	End Function
End Class
