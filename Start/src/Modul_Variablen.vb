' Holds the program's shared calculation state as public module fields. These fields include
' single records for building variants and their systems, fixed-size arrays for zones, components,
' systems and lookup tables, and the capacity values those arrays are sized from.
' Variablen_Alle_Neu resets the whole state in one pass. It clears and then loads the XML-backed
' tables, and after that resets the building, reference-building, component and system records.
' The arrays are allocated when the module is first used, so their sizes come from the capacity
' values at that moment.
Imports System.Math
Imports DLL_Structure.Class_Structure
Imports Start.Modul_Punkte_Kanten
Imports Start.Modul_Allgemein_Berechnungen
Imports Start.Modul_Programmgeraete
Imports Start.Modul_Zuweisungen
Imports DLL_Structure
Imports DLL_4108
Imports DLL_6946
Imports DLL_18599

Partial Public Module Modul_Variablen

	Public VB_Bilddatei As String

	Public VB_Konstante As VarKonstante

	''' <summary>
	''' Single zone records, one per building variant (single-zone, extension, residential under
	''' 18599). Each has a twin suffixed Referenzgebaeude, so reference-building values are kept
	''' apart from those of the actual building.
	''' </summary>
	Public VB_Einzonengebaeude As VarZonen
	Public VB_Einzonengebaeude_Referenzgebaeude As VarZonen
	Public VB_Anbau As VarZonen
	Public VB_Anbau_Referenzgebaeude As VarZonen
	Public VB_Wohnbau_18599 As VarZonen
	Public VB_Wohnbau_18599_Referenzgebaeude As VarZonen
	Public VB_RichtwerteWW_Einzonengebaeude As VarZonenRichtwerteWW
	Public VB_Warmwasser_Einzonengebaeude As VarWarmwasser
	Public VB_Heizung_Einzonengebaeude As VarHeizung
	Public VB_Luftaufbereitung_Einzonengebaeude As VarLuftaufbereitung
	Public VB_Beleuchtung_Einzonengebaeude As VarBeleuchtung
	Public VB_Klima_Einzonengebaeude As VarKlima
	Public VB_KWK_Einzonengebaeude As VarKWK
	Public VB_Wohnungslueftung_Einzonengebaeude As VarWohnungslueftung
	Public VB_Warmwasser_Einzonengebaeude_Referenzgebaeude As VarWarmwasser
	Public VB_Heizung_Einzonengebaeude_Referenzgebaeude As VarHeizung
	Public VB_Luftaufbereitung_Einzonengebaeude_Referenzgebaeude As VarLuftaufbereitung
	Public VB_Beleuchtung_Einzonengebaeude_Referenzgebaeude As VarBeleuchtung
	Public VB_Klima_Einzonengebaeude_Referenzgebaeude As VarKlima
	Public VB_KWK_Einzonengebaeude_Referenzgebaeude As VarKWK
	Public VB_Wohnungslueftung_Einzonengebaeude_Referenzgebaeude As VarWohnungslueftung
	Public VB_Heizung_Wohnbau_18599 As VarHeizung
	Public VB_Wohnungslueftung_Wohnbau_18599 As VarWohnungslueftung
	Public VB_Warmwasser_Wohnbau_18599 As VarWarmwasser
	Public VB_Klima_Wohnbau_18599 As VarKlima
	Public VB_Heizung_Wohnbau_18599_Referenzgebaeude As VarHeizung
	Public VB_Wohnungslueftung_Wohnbau_18599_Referenzgebaeude As VarWohnungslueftung
	Public VB_Warmwasser_Wohnbau_18599_Referenzgebaeude As VarWarmwasser
	Public VB_Klima_Wohnbau_18599_Referenzgebaeude As VarKlima


	''' <summary>
	''' These values act as upper bounds, not element counts: VB dimensions an array declared X(n)
	''' with indices 0 to n, so a bound of 150 gives 151 zone slots. They are declared Single but
	''' become whole numbers where used as array bounds. They must stay above the arrays, because
	''' module fields are initialized in textual order; an array declared before its bound would see
	''' 0 and get a single slot.
	''' </summary>
	Public VB_Anzahl_Iteration As Single = 10
	Public VB_Anzahl_Zonen As Single = 150
	Public VB_Anzahl_Nutzungsprofil As Single = 100
	Public VB_Anzahl_RichtwerteWW As Single = 50
	Public VB_Anzahl_Bauteilaufbauten As Single = 300
	Public VB_Anzahl_Referenzfenster As Single = 300
	Public VB_Anzahl_Zuweisungen As Single = 1000
	Public VB_Anzahl_BT_Wand As Single = 300
	Public VB_Anzahl_Flaechenwerte As Single = 15
	Public VB_Anzahl_BT_Fenster As Single = 300
	Public VB_Anzahl_BT_Sohle As Single = 50
	Public VB_Anzahl_BT_Decke As Single = 50
	Public VB_Anzahl_BT_Dach As Single = 50
	Public VB_Anzahl_BT_Dachfenster As Single = 50
	Public VB_Anzahl_BT_Keller As Single = 50
	Public VB_Anzahl_BT_Abseite As Single = 50
	Public VB_Anzahl_BT_Raum As Single = 500
	Public VB_Anzahl_BT_Wintergarten As Single = 5
	Public VB_Anzahl_BT_TWD As Single = 50
	Public VB_Anzahl_Anlage_Warmwasser As Single = 30
	Public VB_Anzahl_Anlage_Heizung As Single = 30
	Public VB_Anzahl_Anlage_Luftaufbereitung As Single = 30
	Public VB_Anzahl_Anlage_Beleuchtung As Single = 30
	Public VB_Anzahl_Anlage_Klima As Single = 30
	Public VB_Anzahl_Anlage_KWK As Single = 30
	Public VB_Anzahl_Anlage_Wohnungslueftung As Single = 30

	''' <summary>
	''' Integer bounds passed as the upper end of the 4701 reset ranges in Variablen_Alle_Neu; the
	''' value 0 for ventilation makes that range start and end at 0.
	''' </summary>
	Public VB_Anzahl_Anlage_Heizung_4701 As Integer = 20
	Public VB_Anzahl_Anlage_Warmwasser_4701 As Integer = 1
	Public VB_Anzahl_Anlage_Lueftung_4701 As Integer = 0

	''' <summary>
	''' Per-year system counts for the reference building, kept separately for 2007, 2009 and 2020.
	''' Across the three years only the heating count differs: 4 in 2007 and 5 in 2009 and 2020.
	''' </summary>
	Public VB_Anzahl_Anlage_Warmwasser_Referenzgebaeude_2007 As Single = 2
	Public VB_Anzahl_Anlage_Heizung_Referenzgebaeude_2007 As Single = 4
	Public VB_Anzahl_Anlage_Beleuchtung_Referenzgebaeude_2007 As Single = 1
	Public VB_Anzahl_Anlage_Luftaufbereitung_Referenzgebaeude_2007 As Single = 4
	Public VB_Anzahl_Anlage_Klima_Referenzgebaeude_2007 As Single = 1
	Public VB_Anzahl_Anlage_KWK_Referenzgebaeude_2007 As Single = 1
	Public VB_Anzahl_Anlage_Wohnungslueftung_Referenzgebaeude_2007 As Single = 1

	Public VB_Anzahl_Anlage_Warmwasser_Referenzgebaeude_2009 As Single = 2
	Public VB_Anzahl_Anlage_Heizung_Referenzgebaeude_2009 As Single = 5
	Public VB_Anzahl_Anlage_Beleuchtung_Referenzgebaeude_2009 As Single = 1
	Public VB_Anzahl_Anlage_Luftaufbereitung_Referenzgebaeude_2009 As Single = 4
	Public VB_Anzahl_Anlage_Klima_Referenzgebaeude_2009 As Single = 1
	Public VB_Anzahl_Anlage_KWK_Referenzgebaeude_2009 As Single = 1
	Public VB_Anzahl_Anlage_Wohnungslueftung_Referenzgebaeude_2009 As Single = 1

	Public VB_Anzahl_Anlage_Warmwasser_Referenzgebaeude_2020 As Single = 2
	Public VB_Anzahl_Anlage_Heizung_Referenzgebaeude_2020 As Single = 5
	Public VB_Anzahl_Anlage_Beleuchtung_Referenzgebaeude_2020 As Single = 1
	Public VB_Anzahl_Anlage_Luftaufbereitung_Referenzgebaeude_2020 As Single = 4
	Public VB_Anzahl_Anlage_Klima_Referenzgebaeude_2020 As Single = 1
	Public VB_Anzahl_Anlage_KWK_Referenzgebaeude_2020 As Single = 1
	Public VB_Anzahl_Anlage_Wohnungslueftung_Referenzgebaeude_2020 As Single = 1


	''' <summary>
	''' Bounds for summer heat protection. Only the room bound is passed to the reset in
	''' Variablen_Alle_Neu.
	''' </summary>
	Public VB_Anzahl_Sommerlicher_Waermeschutz_Raum As Single = 300
	Public VB_Anzahl_Sommerlicher_Waermeschutz_Fenster As Single = 4
	Public VB_Anzahl_Sommerlicher_Waermeschutz_Bauteil As Single = 9

	''' <summary>
	''' Read from the application settings once, when the module's fields are initialized; a later
	''' change to the setting does not reach this field unless it is assigned again.
	''' </summary>
	Public VB_Sprachnummer As Single = My.Settings.Sprache

	Public VB_Anzahl_Verglasung As Single = 25
	Public VB_Anzahl_Rahmen As Single = 15
	Public VB_Anzahl_Abstandshalter As Single = 6
	Public VB_Anzahl_Verschattung As Single = 17
	Public VB_Anzahl_Primaerenergiefaktoren As Single = 17

	Public VB_Anzahl_EE_Regel As Single = 100
	Public VB_Anzahl_EB_Investitionskosten As Single = 200

	Public VB_Anzahl_EE2024_Erzeuger As Integer = 51
	Public VB_Anzahl_EE2024_Energietraeger As Integer = 14

	''' <summary>
	''' Zone arrays are indexed by zone number from 0 to VB_Anzahl_Zonen. The actual and reference
	''' building use parallel arrays with the same index, and each input array has a matching
	''' results array of the same shape.
	''' </summary>
	Public VB_Zonen(VB_Anzahl_Zonen) As VarZonen
	Public VB_Zonen_Referenzgebaeude(VB_Anzahl_Zonen) As VarZonen
	''' <summary>
	''' Hot water and heating carry a second dimension with bound 4, so each zone has five entries
	''' (0 to 4) of these. The other systems hold one record per zone.
	''' </summary>
	Public VB_Zonen_Eingaben_Warmwasser(VB_Anzahl_Zonen, 4) As VarWarmwasser
	Public VB_Zonen_Referenzgebaeude_Eingaben_Warmwasser(VB_Anzahl_Zonen, 4) As VarWarmwasser
	Public VB_Zonen_Ergebnisse_Warmwasser(VB_Anzahl_Zonen, 4) As VarWarmwasserErgebnisse
	Public VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(VB_Anzahl_Zonen, 4) As VarWarmwasserErgebnisse
	Public VB_Zonen_Eingaben_Heizung(VB_Anzahl_Zonen, 4) As VarHeizung
	Public VB_Zonen_Referenzgebaeude_Eingaben_Heizung(VB_Anzahl_Zonen, 4) As VarHeizung
	Public VB_Zonen_Ergebnisse_Heizung(VB_Anzahl_Zonen, 4) As VarHeizungErgebnisse
	Public VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(VB_Anzahl_Zonen, 4) As VarHeizungErgebnisse
	Public VB_Zonen_Eingaben_Klima(VB_Anzahl_Zonen) As VarKlima
	Public VB_Zonen_Referenzgebaeude_Eingaben_Klima(VB_Anzahl_Zonen) As VarKlima
	Public VB_Zonen_Ergebnisse_Klima(VB_Anzahl_Zonen) As VarKlimaErgebnisse
	Public VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(VB_Anzahl_Zonen) As VarKlimaErgebnisse
	Public VB_Zonen_Eingaben_Wohnungslueftung(VB_Anzahl_Zonen) As VarWohnungslueftung
	Public VB_Zonen_Referenzgebaeude_Eingaben_Wohnungslueftung(VB_Anzahl_Zonen) As VarWohnungslueftung
	Public VB_Zonen_Ergebnisse_Wohnungslueftung(VB_Anzahl_Zonen) As VarWohnungslueftungErgebnisse
	Public VB_Zonen_Referenzgebaeude_Ergebnisse_Wohnungslueftung(VB_Anzahl_Zonen) As VarWohnungslueftungErgebnisse
	Public VB_Zonen_Eingaben_Beleuchtung(VB_Anzahl_Zonen) As VarBeleuchtung
	Public VB_Zonen_Referenzgebaeude_Eingaben_Beleuchtung(VB_Anzahl_Zonen) As VarBeleuchtung
	Public VB_Zonen_Ergebnisse_Beleuchtung(VB_Anzahl_Zonen) As VarBeleuchtungErgebnisse
	Public VB_Zonen_Referenzgebaeude_Ergebnisse_Beleuchtung(VB_Anzahl_Zonen) As VarBeleuchtungErgebnisse
	Public VB_Zonen_Eingaben_Luftaufbereitung(VB_Anzahl_Zonen) As VarLuftaufbereitung
	Public VB_Zonen_Referenzgebaeude_Eingaben_Luftaufbereitung(VB_Anzahl_Zonen) As VarLuftaufbereitung
	Public VB_Zonen_Ergebnisse_Luftaufbereitung(VB_Anzahl_Zonen) As VarLuftaufbereitungErgebnisse
	Public VB_Zonen_Referenzgebaeude_Ergebnisse_Luftaufbereitung(VB_Anzahl_Zonen) As VarLuftaufbereitungErgebnisse
	Public VB_Zonen_Nutzungsprofil(VB_Anzahl_Nutzungsprofil) As VarZonenNutzungsprofil


	''' <summary>
	''' Two hot-water reference tables of identical shape, one per year label, each with 51 slots (0
	''' to 50).
	''' </summary>
	Public VB_Richtwerte_WW_2018(VB_Anzahl_RichtwerteWW) As VarZonenRichtwerteWW
	Public VB_Richtwerte_WW_2023(VB_Anzahl_RichtwerteWW) As VarZonenRichtwerteWW

	Public VB_Bauteilaufbauten(VB_Anzahl_Bauteilaufbauten) As VarBauteilaufbauten
	Public VB_Referenzfenster(VB_Anzahl_Referenzfenster) As VarReferenzfenster

	''' <summary>
	''' Fixed bound of 3, giving four slots 0 to 3 regardless of the capacity values above.
	''' </summary>
	Public VB_Nutzungsprofil_Wohnbau_18599(3) As VarZonenNutzungsprofil
	Public VB_RichtwerteWW_Wohnbau_18599(3) As VarZonenRichtwerteWW

	''' <summary>
	''' Component arrays, one per component type. Windows and roof windows use the window record
	''' type, while walls, floors, ceilings, roofs, basements and Abseite share VarBT.
	''' </summary>
	Public VB_BT_Wand(VB_Anzahl_BT_Wand) As VarBT
	Public VB_BT_Fenster(VB_Anzahl_BT_Fenster) As VarBTFenster
	Public VB_BT_Sohle(VB_Anzahl_BT_Sohle) As VarBT
	Public VB_BT_Decke(VB_Anzahl_BT_Decke) As VarBT
	Public VB_BT_Dach(VB_Anzahl_BT_Dach) As VarBT
	Public VB_BT_Dachfenster(VB_Anzahl_BT_Dachfenster) As VarBTFenster
	Public VB_BT_Keller(VB_Anzahl_BT_Keller) As VarBT
	Public VB_BT_Abseite(VB_Anzahl_BT_Abseite) As VarBT
	Public VB_BT_Raum(VB_Anzahl_BT_Raum) As VarBTRaum
	Public VB_BT_Wintergarten(VB_Anzahl_BT_Wintergarten) As VarBTWintergarten
	Public VB_BT_TWD(VB_Anzahl_BT_TWD) As VarBTTWD
	Public VB_Warmwasser(VB_Anzahl_Anlage_Warmwasser) As VarWarmwasser
	Public VB_Heizung(VB_Anzahl_Anlage_Heizung) As VarHeizung
	Public VB_Luftaufbereitung(VB_Anzahl_Anlage_Luftaufbereitung) As VarLuftaufbereitung
	Public VB_Beleuchtung(VB_Anzahl_Anlage_Beleuchtung) As VarBeleuchtung
	Public VB_Klima(VB_Anzahl_Anlage_Klima) As VarKlima
	Public VB_KWK(VB_Anzahl_Anlage_KWK) As VarKWK
	Public VB_Wohnungslueftung(VB_Anzahl_Anlage_Wohnungslueftung) As VarWohnungslueftung


	''' <summary>
	''' Reference-building system arrays use the same bounds as the actual building's system arrays,
	''' so an index valid in one is valid in its counterpart.
	''' </summary>
	Public VB_Warmwasser_Referenzgebaeude(VB_Anzahl_Anlage_Warmwasser) As VarWarmwasser
	Public VB_Heizung_Referenzgebaeude(VB_Anzahl_Anlage_Heizung) As VarHeizung
	Public VB_Luftaufbereitung_Referenzgebaeude(VB_Anzahl_Anlage_Luftaufbereitung) As VarLuftaufbereitung
	Public VB_Beleuchtung_Referenzgebaeude(VB_Anzahl_Anlage_Beleuchtung) As VarBeleuchtung
	Public VB_Klima_Referenzgebaeude(VB_Anzahl_Anlage_Klima) As VarKlima
	Public VB_KWK_Referenzgebaeude(VB_Anzahl_Anlage_KWK) As VarKWK
	Public VB_Wohnungslueftung_Referenzgebaeude(VB_Anzahl_Anlage_Wohnungslueftung) As VarWohnungslueftung


	''' <summary>
	''' Per-use system records for residential buildings under 18599, with the same fixed bound of 3
	''' as the usage profiles they pair with.
	''' </summary>
	Public VB_Warmwasser_Nutzung_Wohnbau_18599(3) As VarWarmwasser
	Public VB_Heizung_Nutzung_Wohnbau_18599(3) As VarHeizung
	Public VB_Wohnungslueftung_Nutzung_Wohnbau_18599(3) As VarWohnungslueftung

	Public VB_EB_Investitionskosten(VB_Anzahl_EB_Investitionskosten) As VarEBInvestitionskosten


	Public VB_Sommerlicher_Waermeschutz As VarSommerlicherWaermeschutz

	''' <summary>
	''' Resets the whole shared state in a fixed order. Usage profiles and hot-water reference
	''' values are cleared before their XML tables are loaded, so the loads fill freshly reset
	''' records. The building variants and zones follow, then components and systems, each over the
	''' full range its array was dimensioned with.
	''' </summary>
	Public Sub Variablen_Alle_Neu()
		' Starts the range at 1, unlike the zone, component and system resets below, which start
		' at 0.
		Variablen_Nutzungsprofil_Neu(1, VB_Anzahl_Nutzungsprofil)
		Nutzungsprofile_XML_Laden()
		Variablen_RichtwerteWW_Neu(1, VB_Anzahl_RichtwerteWW)
		RichtwerteWW_XML_Laden()
		Variablen_Konstante_Neu()
		PE_Faktoren_XML_Laden()
		Verglasung_XML_Laden()
		Rahmen_XML_Laden()
		Abstandshalter_XML_Laden()

		' General settings are reset in groups, for 18599, 4108 and the energy certificate, after
		' the lookup tables are loaded and before any building record is reset.
		Variablen_Allgemein_Neu()
		Variablen_Allgemein_18599_Neu()
		Variablen_Allgemein_4108_Neu()
		Variablen_Allgemein_Energieausweis_Neu()

		Variablen_Referenzanlagen_Neu()

		' Actual and reference zones are reset over the full range 0 to VB_Anzahl_Zonen, matching
		' their declared bounds.
		Variablen_Zonen_Neu(0, VB_Anzahl_Zonen)

		Variablen_Zonen_Referenzgebaeude_Neu(0, VB_Anzahl_Zonen)

		' Each building variant is reset for the actual building first and then for its reference
		' counterpart.
		Variablen_Einzonengebaeude_Neu()

		Variablen_Einzonengebaeude_Referenzgebaeude_Neu()

		Variablen_Anbau_Neu()

		Variablen_Anbau_Referenzgebaeude_Neu()

		' For residential buildings under 18599, the usage profile and hot-water reference values
		' are reset before the building records and per-use systems that sit alongside them.
		Variablen_WB_18599_Nutzungsprofil_Neu()
		Variablen_WB_18599_RichtwerteWW_Neu()
		Variablen_WB_18599_Neu()
		Variablen_WB_18599_Referenzgebaeude_Neu()
		Variablen_WB_18599_Warmwasser_Neu()
		Variablen_WB_18599_Heizung_Neu()
		Variablen_WB_18599_Wohnungslueftung_Neu()

		Variablen_Bauteilaufbauten_Neu(0, VB_Anzahl_Bauteilaufbauten)
		Variablen_Referenzfenster_Neu(0, VB_Anzahl_Referenzfenster)

		' Each component type is reset from 0 up to the same capacity value that dimensioned its
		' array, always with True as the third argument.
		Variablen_BT_Wand_Neu(0, VB_Anzahl_BT_Wand, True)
		Variablen_BT_Fenster_Neu(0, VB_Anzahl_BT_Fenster, True)
		Variablen_BT_Sohle_Neu(0, VB_Anzahl_BT_Sohle, True)
		Variablen_BT_Decke_Neu(0, VB_Anzahl_BT_Decke, True)
		Variablen_BT_Dach_Neu(0, VB_Anzahl_BT_Dach, True)
		Variablen_BT_Dachfenster_Neu(0, VB_Anzahl_BT_Dachfenster, True)
		Variablen_BT_Keller_Neu(0, VB_Anzahl_BT_Keller, True)
		Variablen_BT_Abseite_Neu(0, VB_Anzahl_BT_Abseite, True)
		Variablen_BT_Raum_Neu(0, VB_Anzahl_BT_Raum, True)
		Variablen_BT_Wintergarten_Neu(0, VB_Anzahl_BT_Wintergarten, True)
		Variablen_BT_TWD_Neu(0, VB_Anzahl_BT_TWD, True)

		' System ranges end at the same capacities used for both the actual and reference system
		' arrays.
		Variablen_Anlage_Warmwasser_Neu(0, VB_Anzahl_Anlage_Warmwasser)
		Variablen_Anlage_Heizung_Neu(0, VB_Anzahl_Anlage_Heizung)
		Variablen_Anlage_Luftaufbereitung_Neu(0, VB_Anzahl_Anlage_Luftaufbereitung)
		Variablen_Anlage_Beleuchtung_Neu(0, VB_Anzahl_Anlage_Beleuchtung)
		Variablen_Anlage_Klima_Neu(0, VB_Anzahl_Anlage_Klima)
		Variablen_Anlage_KWK_Neu(0, VB_Anzahl_Anlage_KWK)
		Variablen_Anlage_Wohnungslueftung_Neu(0, VB_Anzahl_Anlage_Wohnungslueftung)

		' The 4701 ranges use the Integer bounds above, while the climate entry is fixed to the
		' range 0 to 0 rather than a capacity value.
		Variablen_Anlage_Heizung_4701_Neu(0, VB_Anzahl_Anlage_Heizung_4701, True)
		Variablen_Anlage_Warmwasser_4701_Neu(0, VB_Anzahl_Anlage_Warmwasser_4701, True)
		Variablen_Anlage_Lueftung_4701_Neu(0, VB_Anzahl_Anlage_Lueftung_4701, True)
		Variablen_Anlage_Klima_4701_Neu(0, 0, True)

		' Summer heat protection is reset over the room bound only; the window and component
		' bounds are not passed here.
		Variablen_Sommerlicher_Waermeschutz_Neu(0, VB_Anzahl_Sommerlicher_Waermeschutz_Raum, True)
		Return
	End Sub

End Module
