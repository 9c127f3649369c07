' Sets the module-level building, window, construction and building-element records back to their
' starting values before new input is entered. Each zone routine works on one module-level record
' through a With block. It first recreates its five-slot arrays with ReDim and then writes fixed
' values, so the arrays exist before any slot is assigned. The routines for windows,
' constructions, walls, floors and ceilings reset only the elements from von to bis, and the
' element routines can first rebuild the whole array when Erststart is True. Nothing is returned:
' callers see the results only through the shared module variables.
Imports DLL_Structure.Class_Structure

Partial Public Module Modul_Variablen

#Region "Modul_Variablen_Reset"
    ''' <summary>
    ''' Resets the single-zone reference record. ReDim with upper bound 4 gives each of the six
    ''' arrays five slots, indexes 0 to 4. Without Preserve, any earlier contents are discarded, so
    ''' calling this on a filled record drops its former Warmwasser and Heizung assignments.
    ''' </summary>
    Public Sub Variablen_Einzonengebaeude_Referenzgebaeude_Neu()
        With VB_Einzonengebaeude_Referenzgebaeude
            ReDim .Warmwasser_Nr(4)
            ReDim .Heizung_Nr(4)
            ReDim .Warmwasser_Anteil(4)
            ReDim .Heizung_Anteil(4)
            ReDim .Warmwasser(4)
            ReDim .Heizung(4)

            ' The label is taken through MySprache from a setting, whereas the two Anbau routines
            ' write a fixed German text.
            .Bezeichnung = MySprache(My.Settings.Beschriftung_Ein_Zonen_Modell)
            .Aktiv = True

            .Bruttoflaeche = 0
            .Nettoflaeche = 0
            .Nutzflaeche = 0
            .Bruttovolumen = 0
            .Lueftungsvolumen = 0
            ' Anzahl_Wohneinheiten and Geschosse start at 1 rather than 0, so a fresh record
            ' already has one unit and one storey while all areas and dimensions are still 0.
            .Anzahl_Wohneinheiten = 1
            .Nettoflaeche_je_Wohneinheit = 0
            .Flaeche_Volumen_durch_Raum = False
            .Flaechen_Volumen_nach_EnEV = True
            .Nutzungsprofil_Normal_Nr = 0
            .Nutzungsprofil_Ein_Zonen_Modell = 1
            .Max_2WE_beh_Keller = False
            .Bauart = 0
            ' Bauart stays at index 0 while Bauart_Wert is written as 50 directly; this routine
            ' does not derive one from the other, so changing the default Bauart means changing
            ' Bauart_Wert with it.
            .Bauart_Wert = 50
            .Laenge = 0
            .Breite = 0
            .Hoehe = 0
            .Geschosse = 1
            .Nachtabschaltung_Nutzungstage = 0
            .Nachtabschaltung_Nicht_Nutzungstage = 0
            .Konditonierung = 1
            .Wochenendnutzung = False
            .Beleuchtung_WE_eingeschaltet = False
            .Heizung_WE_eingeschaltet = False
            .Warmwasser_WE_eingeschaltet = False

            ' Every system number starts at 0, including all five Warmwasser_Nr and Heizung_Nr
            ' slots, so no system is assigned after a reset.
            .Beleuchtung_Nr = 0
            .Warmwasser_Nr(0) = 0
            .Warmwasser_Nr(1) = 0
            .Warmwasser_Nr(2) = 0
            .Warmwasser_Nr(3) = 0
            .Warmwasser_Nr(4) = 0
            .Heizung_Nr(0) = 0
            .Heizung_Nr(1) = 0
            .Heizung_Nr(2) = 0
            .Heizung_Nr(3) = 0
            .Heizung_Nr(4) = 0
            .Luftaufbereitung_Nr = 0
            .Klima_Nr = 0
            .KWK_Nr = 0
            .Wohnungslueftung_Nr = 0
            .Beleuchtung_Anteil = 100
            ' Only slot 0 carries a share: 100 in slot 0 and 0 in slots 1 to 4 makes the five
            ' Warmwasser shares total 100, all on the first entry. The Heizung shares below follow
            ' the same pattern, and the single-valued Beleuchtung, Luftaufbereitung and Klima
            ' shares also start at 100.
            .Warmwasser_Anteil(0) = 100
            .Warmwasser_Anteil(1) = 0
            .Warmwasser_Anteil(2) = 0
            .Warmwasser_Anteil(3) = 0
            .Warmwasser_Anteil(4) = 0
            .Heizung_Anteil(0) = 100
            .Heizung_Anteil(1) = 0
            .Heizung_Anteil(2) = 0
            .Heizung_Anteil(3) = 0
            .Heizung_Anteil(4) = 0
            .Luftaufbereitung_Anteil = 100
            .Klima_Anteil = 100
            .Bemerkung = ""
            .Aussenluftdurchlaesse_vorhanden = 0
            .Nutzungsbedingter_Mindestaußenluftwechsel = 1
            .Mindestaussenluftvolumenstrom = 0
            .Personenbelegung = 1
            .Anzahl_Personen = 1
            .Waermezufuhr = 1
            .Fensterlueftung_Art = 0
            .Fassaden_Wind = True
            .Windabschirmungsklasse = 1
            .Dichtheitspruefung_erfolgt = False
            ' The Dichtheit index 1 and its value 4 are set side by side, not looked up from each
            ' other, so both need changing as a pair.
            .Einstufung_der_Dichtheit = 1
            .Einstufung_der_Dichtheit_Wert = 4
            .Luftaustausch_vorhanden = False
            .Luftaustausch_Zone = 0
            .Luftaustausch_Zuluftvolumen_Wert = 0
            .Luftaustausch_Abluftvolumen_Wert = 0
            .RichtwerteWW_Nutzung = 1
            .RichtwerteWW_Bezug = 1
            .RichtwerteWW_Menge_Nutzungsbezug = 0
            .RichtwerteWW_Bezugsflaeche_Aktiv = False
            .RichtwerteWW_Bezugsflaeche = 0
            .Nettoflaeche_San = 0
            .Laenge_San = 0
            .Hoehe_San = 0
            .Geschosse_San = 0
            .Sohlenumfang = 0
            .Raum_Solltemperatur = 0
            .Berechnung_Aktiv_Personen_Normal = True
            .Berechnung_Aktiv_Personen_WE = True
            ' Each _WE_Wert starts at 100 next to True switches, for persons, devices and
            ' Stofftransport alike.
            .Berechnung_Aktiv_Personen_WE_Wert = 100
            .Berechnung_Aktiv_Geraete_Normal = True
            .Berechnung_Aktiv_Geraete_WE = True
            .Berechnung_Aktiv_Geraete_WE_Wert = 100
            .Berechnung_Aktiv_Stofftransport_Normal = True
            .Berechnung_Aktiv_Stofftransport_WE = True
            .Berechnung_Aktiv_Stofftransport_WE_Wert = 100
            .Berechnung_Aktiv_Mindestaussenluftvolumenstrom_WE = True

            ' Every Heizung detail length and U-value starts at 0 with its _Aktiv flag False, so a
            ' reset record has zeroed figures paired with switched-off flags.
            .Heizung_Detailwerte.Laenge_Steigleitung = 0
            .Heizung_Detailwerte.Laenge_Strangleitung = 0
            .Heizung_Detailwerte.Laenge_Anbindeleitung = 0
            .Heizung_Detailwerte.Laenge_Steigleitung_Aktiv = False
            .Heizung_Detailwerte.Laenge_Strangleitung_Aktiv = False
            .Heizung_Detailwerte.Laenge_Anbindeleitung_Aktiv = False
            .Heizung_Detailwerte.UWert_Steigleitung = 0
            .Heizung_Detailwerte.UWert_Strangleitung = 0
            .Heizung_Detailwerte.UWert_Anbindeleitung = 0
            .Heizung_Detailwerte.UWert_Steigleitung_Aktiv = False
            .Heizung_Detailwerte.UWert_Strangleitung_Aktiv = False
            .Heizung_Detailwerte.UWert_Anbindeleitung_Aktiv = False
            .Heizung_Detailwerte.Uebergabe_nicht_vorhanden_Aktiv = False

            ' The Klima and Beleuchtung detail values, the Serverraum and Gewerberaum entries and
            ' Nutzungsbezogen_Wert are reset only in this single-zone routine; the two WB_18599
            ' routines leave those members of their records unchanged.
            .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis = 0
            .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis_Aktiv = False

            .Beleuchtung_Detailwerte.Tageslichtbereich_Aktiv = False
            .Beleuchtung_Detailwerte.Tageslichtbereich_ATL = 0
            .Beleuchtung_Detailwerte.Tageslichtbereich_AKTL = 0
            .Beleuchtung_Detailwerte.Tageslichtversorgungsfaktor_Aktiv = False
            .Beleuchtung_Detailwerte.Tageslichtversorgungsfaktor = 0
            .Beleuchtung_Detailwerte.Beleuchtungskontrollsystemfaktor = 0
            .Beleuchtung_Detailwerte.Nutzenergiebedarf_Aktiv = False
            ' All twelve monthly Nutzenergiebedarf values are zeroed, matching
            ' Nutzenergiebedarf_Aktiv set to False above.
            .Beleuchtung_Detailwerte.Nutzenergiebedarf.Januar = 0
            .Beleuchtung_Detailwerte.Nutzenergiebedarf.Februar = 0
            .Beleuchtung_Detailwerte.Nutzenergiebedarf.Maerz = 0
            .Beleuchtung_Detailwerte.Nutzenergiebedarf.April = 0
            .Beleuchtung_Detailwerte.Nutzenergiebedarf.Mai = 0
            .Beleuchtung_Detailwerte.Nutzenergiebedarf.Juni = 0
            .Beleuchtung_Detailwerte.Nutzenergiebedarf.Juli = 0
            .Beleuchtung_Detailwerte.Nutzenergiebedarf.August = 0
            .Beleuchtung_Detailwerte.Nutzenergiebedarf.September = 0
            .Beleuchtung_Detailwerte.Nutzenergiebedarf.Oktober = 0
            .Beleuchtung_Detailwerte.Nutzenergiebedarf.November = 0
            .Beleuchtung_Detailwerte.Nutzenergiebedarf.Dezember = 0

            .Serverraum_vorhanden = False
            .Serverraum_Flaeche = 0
            .Gewerberaum_vorhanden = False
            .Gewerberaum_Flaeche = 0

            .Nutzungsbezogen_Wert = 0
            .Flaeche_Anteil = 0
            .Umfassungsflaeche = 0
            .Fensterflaechenanteil = 0
            .HT_vorh = 0
        End With

    End Sub
    ''' <summary>
    ''' Resets the extension record with a small field set: label, Aktiv, areas, volumes,
    ''' Sohlenumfang, Flaeche_Volumen_durch_Raum and Raum_Solltemperatur. No arrays are touched
    ''' here.
    ''' </summary>
    Public Sub Variablen_Anbau_Neu()
        With VB_Anbau

            .Bezeichnung = "Erweiterung und Ausbau"
            .Aktiv = True

            .Bruttoflaeche = 0
            .Nettoflaeche = 0
            .Nutzflaeche = 0
            .Bruttovolumen = 0
            .Lueftungsvolumen = 0
            .Sohlenumfang = 0
            .Flaeche_Volumen_durch_Raum = False
            .Raum_Solltemperatur = 0
        End With

    End Sub
    ''' <summary>
    ''' Writes the same fields and values as Variablen_Anbau_Neu, but to VB_Anbau_Referenzgebaeude;
    ''' a changed default in one should be mirrored in the other so both records match after a
    ''' reset.
    ''' </summary>
    Public Sub Variablen_Anbau_Referenzgebaeude_Neu()
        With VB_Anbau_Referenzgebaeude

            .Bezeichnung = "Erweiterung und Ausbau"
            .Aktiv = True

            .Bruttoflaeche = 0
            .Nettoflaeche = 0
            .Nutzflaeche = 0
            .Bruttovolumen = 0
            .Lueftungsvolumen = 0
            .Sohlenumfang = 0
            .Flaeche_Volumen_durch_Raum = False
            .Raum_Solltemperatur = 0
        End With

    End Sub
    ''' <summary>
    ''' Resets the residential 18599 record. It mirrors the single-zone reference reset field by
    ''' field. It adds Anteil_mitbenutzte_Flaeche_aktiv and Gebaeudeautomation, and it omits the
    ''' Klima and Beleuchtung details, Serverraum, Gewerberaum and Nutzungsbezogen_Wert.
    ''' </summary>
    Public Sub Variablen_WB_18599_Neu()
        With VB_Wohnbau_18599
            ' The arrays are recreated before their slots are written; if an array had not been
            ' created yet, the slot assignments below would fail without these ReDims.
            ReDim .Warmwasser_Nr(4)
            ReDim .Heizung_Nr(4)
            ReDim .Warmwasser_Anteil(4)
            ReDim .Heizung_Anteil(4)
            ReDim .Warmwasser(4)
            ReDim .Heizung(4)

            ' Both WB_18599 records take their label from the same setting, so the record and its
            ' reference show the same text.
            .Bezeichnung = MySprache(My.Settings.Beschriftung_Wohnbau_18599)
            .Aktiv = True

            .Bruttoflaeche = 0
            .Nettoflaeche = 0
            .Nutzflaeche = 0
            .Bruttovolumen = 0
            .Lueftungsvolumen = 0
            .Anzahl_Wohneinheiten = 1
            .Nettoflaeche_je_Wohneinheit = 0
            .Flaeche_Volumen_durch_Raum = False
            .Flaechen_Volumen_nach_EnEV = True
            .Nutzungsprofil_Normal_Nr = 0
            .Nutzungsprofil_Ein_Zonen_Modell = 1
            .Max_2WE_beh_Keller = False
            ' These two members are set only in the WB_18599 routines:
            ' Anteil_mitbenutzte_Flaeche_aktiv starts True and Gebaeudeautomation starts at 1.
            .Anteil_mitbenutzte_Flaeche_aktiv = True
            .Gebaeudeautomation = 1
            .Bauart = 0
            .Bauart_Wert = 50
            .Laenge = 0
            .Breite = 0
            .Hoehe = 0
            .Geschosse = 1
            .Nachtabschaltung_Nutzungstage = 0
            .Nachtabschaltung_Nicht_Nutzungstage = 0
            .Konditonierung = 1
            .Wochenendnutzung = False
            .Beleuchtung_WE_eingeschaltet = False
            .Heizung_WE_eingeschaltet = False
            .Warmwasser_WE_eingeschaltet = False

            .Beleuchtung_Nr = 0
            .Warmwasser_Nr(0) = 0
            .Warmwasser_Nr(1) = 0
            .Warmwasser_Nr(2) = 0
            .Warmwasser_Nr(3) = 0
            .Warmwasser_Nr(4) = 0
            .Heizung_Nr(0) = 0
            .Heizung_Nr(1) = 0
            .Heizung_Nr(2) = 0
            .Heizung_Nr(3) = 0
            .Heizung_Nr(4) = 0
            .Luftaufbereitung_Nr = 0
            .Klima_Nr = 0
            .KWK_Nr = 0
            .Wohnungslueftung_Nr = 0
            .Beleuchtung_Anteil = 100
            ' Same share layout as the single-zone record: 100 in slot 0 and 0 in slots 1 to 4, so
            ' each array totals 100.
            .Warmwasser_Anteil(0) = 100
            .Warmwasser_Anteil(1) = 0
            .Warmwasser_Anteil(2) = 0
            .Warmwasser_Anteil(3) = 0
            .Warmwasser_Anteil(4) = 0
            .Heizung_Anteil(0) = 100
            .Heizung_Anteil(1) = 0
            .Heizung_Anteil(2) = 0
            .Heizung_Anteil(3) = 0
            .Heizung_Anteil(4) = 0
            .Luftaufbereitung_Anteil = 100
            .Klima_Anteil = 100
            .Bemerkung = ""
            .Aussenluftdurchlaesse_vorhanden = 0
            .Nutzungsbedingter_Mindestaußenluftwechsel = 1
            .Mindestaussenluftvolumenstrom = 0
            .Personenbelegung = 1
            .Anzahl_Personen = 1
            .Waermezufuhr = 1
            .Fensterlueftung_Art = 0
            .Fassaden_Wind = True
            .Windabschirmungsklasse = 1
            .Dichtheitspruefung_erfolgt = False
            .Einstufung_der_Dichtheit = 1
            .Einstufung_der_Dichtheit_Wert = 4
            .Luftaustausch_vorhanden = False
            .Luftaustausch_Zone = 0
            .Luftaustausch_Zuluftvolumen_Wert = 0
            .Luftaustausch_Abluftvolumen_Wert = 0
            .RichtwerteWW_Nutzung = 1
            .RichtwerteWW_Bezug = 1
            .RichtwerteWW_Menge_Nutzungsbezug = 0
            .RichtwerteWW_Bezugsflaeche_Aktiv = False
            .RichtwerteWW_Bezugsflaeche = 0
            .Nettoflaeche_San = 0
            .Laenge_San = 0
            .Hoehe_San = 0
            .Geschosse_San = 0
            .Sohlenumfang = 0
            .Raum_Solltemperatur = 0
            .Berechnung_Aktiv_Personen_Normal = True
            .Berechnung_Aktiv_Personen_WE = True
            .Berechnung_Aktiv_Personen_WE_Wert = 100
            .Berechnung_Aktiv_Geraete_Normal = True
            .Berechnung_Aktiv_Geraete_WE = True
            .Berechnung_Aktiv_Geraete_WE_Wert = 100
            .Berechnung_Aktiv_Stofftransport_Normal = True
            .Berechnung_Aktiv_Stofftransport_WE = True
            .Berechnung_Aktiv_Stofftransport_WE_Wert = 100
            .Berechnung_Aktiv_Mindestaussenluftvolumenstrom_WE = True

            ' Heizung detail lengths and U-values are zeroed with their _Aktiv flags False,
            ' exactly as in the single-zone routine.
            .Heizung_Detailwerte.Laenge_Steigleitung = 0
            .Heizung_Detailwerte.Laenge_Strangleitung = 0
            .Heizung_Detailwerte.Laenge_Anbindeleitung = 0
            .Heizung_Detailwerte.Laenge_Steigleitung_Aktiv = False
            .Heizung_Detailwerte.Laenge_Strangleitung_Aktiv = False
            .Heizung_Detailwerte.Laenge_Anbindeleitung_Aktiv = False
            .Heizung_Detailwerte.UWert_Steigleitung = 0
            .Heizung_Detailwerte.UWert_Strangleitung = 0
            .Heizung_Detailwerte.UWert_Anbindeleitung = 0
            .Heizung_Detailwerte.UWert_Steigleitung_Aktiv = False
            .Heizung_Detailwerte.UWert_Strangleitung_Aktiv = False
            .Heizung_Detailwerte.UWert_Anbindeleitung_Aktiv = False
            .Heizung_Detailwerte.Uebergabe_nicht_vorhanden_Aktiv = False

            ' The routine ends with HT_vorh as the single-zone routine does, but without
            ' Nutzungsbezogen_Wert before Flaeche_Anteil.
            .Flaeche_Anteil = 0
            .Umfassungsflaeche = 0
            .Fensterflaechenanteil = 0
            .HT_vorh = 0
        End With

    End Sub
    ''' <summary>
    ''' Writes the same defaults as Variablen_WB_18599_Neu to VB_Wohnbau_18599_Referenzgebaeude. The
    ''' two routines hold identical value lists, so a changed default belongs in both.
    ''' </summary>
    Public Sub Variablen_WB_18599_Referenzgebaeude_Neu()
        With VB_Wohnbau_18599_Referenzgebaeude
            ' Five slots each, recreated empty before the explicit writes below.
            ReDim .Warmwasser_Nr(4)
            ReDim .Heizung_Nr(4)
            ReDim .Warmwasser_Anteil(4)
            ReDim .Heizung_Anteil(4)
            ReDim .Warmwasser(4)
            ReDim .Heizung(4)

            .Bezeichnung = MySprache(My.Settings.Beschriftung_Wohnbau_18599)
            .Aktiv = True

            .Bruttoflaeche = 0
            .Nettoflaeche = 0
            .Nutzflaeche = 0
            .Bruttovolumen = 0
            .Lueftungsvolumen = 0
            .Anzahl_Wohneinheiten = 1
            .Nettoflaeche_je_Wohneinheit = 0
            .Flaeche_Volumen_durch_Raum = False
            .Flaechen_Volumen_nach_EnEV = True
            .Nutzungsprofil_Normal_Nr = 0
            .Nutzungsprofil_Ein_Zonen_Modell = 1
            .Max_2WE_beh_Keller = False
            .Anteil_mitbenutzte_Flaeche_aktiv = True
            .Gebaeudeautomation = 1
            .Bauart = 0
            .Bauart_Wert = 50
            .Laenge = 0
            .Breite = 0
            .Hoehe = 0
            .Geschosse = 1
            .Nachtabschaltung_Nutzungstage = 0
            .Nachtabschaltung_Nicht_Nutzungstage = 0
            .Konditonierung = 1
            .Wochenendnutzung = False
            .Beleuchtung_WE_eingeschaltet = False
            .Heizung_WE_eingeschaltet = False
            .Warmwasser_WE_eingeschaltet = False

            .Beleuchtung_Nr = 0
            .Warmwasser_Nr(0) = 0
            .Warmwasser_Nr(1) = 0
            .Warmwasser_Nr(2) = 0
            .Warmwasser_Nr(3) = 0
            .Warmwasser_Nr(4) = 0
            .Heizung_Nr(0) = 0
            .Heizung_Nr(1) = 0
            .Heizung_Nr(2) = 0
            .Heizung_Nr(3) = 0
            .Heizung_Nr(4) = 0
            .Luftaufbereitung_Nr = 0
            .Klima_Nr = 0
            .KWK_Nr = 0
            .Wohnungslueftung_Nr = 0
            .Beleuchtung_Anteil = 100
            .Warmwasser_Anteil(0) = 100
            .Warmwasser_Anteil(1) = 0
            .Warmwasser_Anteil(2) = 0
            .Warmwasser_Anteil(3) = 0
            .Warmwasser_Anteil(4) = 0
            .Heizung_Anteil(0) = 100
            .Heizung_Anteil(1) = 0
            .Heizung_Anteil(2) = 0
            .Heizung_Anteil(3) = 0
            .Heizung_Anteil(4) = 0
            .Luftaufbereitung_Anteil = 100
            .Klima_Anteil = 100
            .Bemerkung = ""
            .Aussenluftdurchlaesse_vorhanden = 0
            .Nutzungsbedingter_Mindestaußenluftwechsel = 1
            .Mindestaussenluftvolumenstrom = 0
            .Personenbelegung = 1
            .Anzahl_Personen = 1
            .Waermezufuhr = 1
            .Fensterlueftung_Art = 0
            .Fassaden_Wind = True
            .Windabschirmungsklasse = 1
            .Dichtheitspruefung_erfolgt = False
            .Einstufung_der_Dichtheit = 1
            .Einstufung_der_Dichtheit_Wert = 4
            .Luftaustausch_vorhanden = False
            .Luftaustausch_Zone = 0
            .Luftaustausch_Zuluftvolumen_Wert = 0
            .Luftaustausch_Abluftvolumen_Wert = 0
            .RichtwerteWW_Nutzung = 1
            .RichtwerteWW_Bezug = 1
            .RichtwerteWW_Menge_Nutzungsbezug = 0
            .RichtwerteWW_Bezugsflaeche_Aktiv = False
            .RichtwerteWW_Bezugsflaeche = 0
            .Nettoflaeche_San = 0
            .Laenge_San = 0
            .Hoehe_San = 0
            .Geschosse_San = 0
            .Sohlenumfang = 0
            .Raum_Solltemperatur = 0
            .Berechnung_Aktiv_Personen_Normal = True
            .Berechnung_Aktiv_Personen_WE = True
            .Berechnung_Aktiv_Personen_WE_Wert = 100
            .Berechnung_Aktiv_Geraete_Normal = True
            .Berechnung_Aktiv_Geraete_WE = True
            .Berechnung_Aktiv_Geraete_WE_Wert = 100
            .Berechnung_Aktiv_Stofftransport_Normal = True
            .Berechnung_Aktiv_Stofftransport_WE = True
            .Berechnung_Aktiv_Stofftransport_WE_Wert = 100
            .Berechnung_Aktiv_Mindestaussenluftvolumenstrom_WE = True

            .Heizung_Detailwerte.Laenge_Steigleitung = 0
            .Heizung_Detailwerte.Laenge_Strangleitung = 0
            .Heizung_Detailwerte.Laenge_Anbindeleitung = 0
            .Heizung_Detailwerte.Laenge_Steigleitung_Aktiv = False
            .Heizung_Detailwerte.Laenge_Strangleitung_Aktiv = False
            .Heizung_Detailwerte.Laenge_Anbindeleitung_Aktiv = False
            .Heizung_Detailwerte.UWert_Steigleitung = 0
            .Heizung_Detailwerte.UWert_Strangleitung = 0
            .Heizung_Detailwerte.UWert_Anbindeleitung = 0
            .Heizung_Detailwerte.UWert_Steigleitung_Aktiv = False
            .Heizung_Detailwerte.UWert_Strangleitung_Aktiv = False
            .Heizung_Detailwerte.UWert_Anbindeleitung_Aktiv = False
            .Heizung_Detailwerte.Uebergabe_nicht_vorhanden_Aktiv = False

            .Flaeche_Anteil = 0
            .Umfassungsflaeche = 0
            .Fensterflaechenanteil = 0
            .HT_vorh = 0
        End With

    End Sub

    ''' <summary>
    ''' Resets reference windows von through bis. The Single counter is converted to an integer
    ''' index on VB_Referenzfenster, so bounds 1 and 3 reset elements 1, 2 and 3. If von is greater
    ''' than bis, the loop does not run. The array is not resized here, so both bounds must lie
    ''' inside its current range.
    ''' </summary>
    Public Sub Variablen_Referenzfenster_Neu(von As Single, bis As Single)
        Dim i As Single

        For i = von To bis
            With VB_Referenzfenster(i)
                .Bezeichnung = ""
                ' A reset window is active but has UWert, GWert and TD65 all at 0, and empty
                ' texts.
                .Aktiv = True
                .UWert = 0
                .GWert = 0
                .TD65 = 0
                .Bemerkung = ""
            End With
        Next

    End Sub
    ''' <summary>
    ''' Resets constructions von through bis. The layer, share and assignment arrays are created
    ''' anew, with the sizes the construction dialog uses, and both climate sets get the DIN values
    ''' of that dialog.
    ''' </summary>
    Public Sub Variablen_Bauteilaufbauten_Neu(von As Single, bis As Single)
        ' Same Single-counter loop as for the windows: each element in the range is reset, and
        ' elements outside it are left as they are.
        For i As Single = von To bis
            With VB_Bauteilaufbauten(i)
                .Bezeichnung = ""
                .Aktiv = True
                .UWert = 0
                .UWert_Zuschlag = 0
                .Typ = 0
                .RSIWert = 0
                .RSEWert = 0
                .Check_ohne_Glaserdiagram = False
                .DIN_Norm_4108_3 = 0
                .Bemerkung = ""
                ' Prozent gets 5 slots (0 to 4), Schichtaufbau a 5 by 16 grid of 80 cells, and
                ' Zuweisung VB_Anzahl_Zuweisungen plus one slots. Without Preserve, any earlier
                ' layers and assignments of a reset construction are dropped.
                ReDim .Prozent(4)
                ReDim .Schichtaufbau(4, 15)
                ReDim .Zuweisung(VB_Anzahl_Zuweisungen)
                ' The nested With refers to the Klima member of the current element, so these
                ' values land on VB_Bauteilaufbauten(i) itself.
                With .Klima
                    .Tau_Temp_Innen = 20
                    .Tau_Temp_Aussen = -10
                    .Tau_Feucht_Innen = 50
                    .Tau_Feucht_Aussen = 80
                    ' 60 * 24 evaluates to 1440 for Tau_Dauer, and Dunst_Dauer below is 90 * 24,
                    ' that is 2160.
                    .Tau_Dauer = 60 * 24
                    .Dunst_Temp_Innen = 12
                    .Dunst_Temp_Aussen = 12
                    .Dunst_Feucht_Innen = 70
                    .Dunst_Feucht_Aussen = 70
                    .Dunst_Dauer = 90 * 24
                End With
                ' Klima_2010 differs from Klima in three ways. Tau_Temp_Aussen is -5 instead of
                ' -10 and Tau_Dauer is 2160 instead of 1440. The Dunst part holds
                ' Wasserdampfteildruck and Saettigungsdampfdruck values, with separate Wand and
                ' Dach entries, instead of Dunst temperatures and humidities.
                With .Klima_2010
                    .Tau_Temp_Innen = 20
                    .Tau_Temp_Aussen = -5
                    .Tau_Feucht_Innen = 50
                    .Tau_Feucht_Aussen = 80
                    .Tau_Dauer = 90 * 24
                    .Dunst_Dauer = 90 * 24
                    .Dunst_Wasserdampfteildruck_Innen = 1200
                    .Dunst_Wasserdampfteildruck_Aussen = 1200
                    .Dunst_Saettigungsdampfdruck_Taubereich_Wand = 1700
                    .Dunst_Saettigungsdampfdruck_Taubereich_Dach = 2000
                End With
            End With
        Next
    End Sub
    ''' <summary>
    ''' Resets wall elements von through bis. When Erststart is True, VB_BT_Wand is first recreated
    ''' with upper bound VB_Anzahl_BT_Wand, that is VB_Anzahl_BT_Wand plus one elements, and all
    ''' earlier walls are discarded. With False the array keeps its size and only the range is
    ''' rewritten.
    ''' </summary>
    Public Sub Variablen_BT_Wand_Neu(von As Single, bis As Single, Erststart As Boolean)
        Dim i As Single
        ' The ReDim runs before the loop, so the reset values are written into the new array
        ' rather than the one it replaces.
        If Erststart = True Then ReDim VB_BT_Wand(VB_Anzahl_BT_Wand)

        For i = von To bis
            With VB_BT_Wand(i)
                .Bezeichnung = ""
                .Aktiv = True
                .Flaeche = 0
                .Flaeche_Formel = ""
                .UWert = 0
                ' Himmelsrichtung -7 and Opak_Material 10 are the same starting values in the
                ' wall, floor and ceiling resets.
                .Himmelsrichtung = -7
                .Nutzungsart = 0
                .Opak = 0
                .Opak_Material = 10
                ' Walls start with Neigung 90 and Berechnung_Fensterflaechenanteil True; the floor
                ' and ceiling resets use Neigung 0 and False instead.
                .Neigung = 90
                ' Every element starts with Zone_Bauteillage 1, Zone1 = 1 and Zone2 = 0; floors
                ' and ceilings use the same zone defaults.
                .Zone_Bauteillage = 1
                .Zone1 = 1
                .Zone2 = 0
                .Bauteilaufbauten = 0
                .Wintergarten = 0
                .Berechnung_Fensterflaechenanteil = True
                .Bauteilverfahren = 0
                ' FX, UA, FXUA, RSI, RSE and the text fields from here on are cleared too, so a
                ' reset element keeps no figures or labels from its earlier use.
                .FX = 0
                .Bezeichnungszusatz = ""
                .UA = 0
                .FXUA = 0
                .RSI = 0
                .RSE = 0
                .FX_Ausgabe = 0
                .Opak_Lang = ""
                .Nutzungsart_Lang = ""
                .Himmelsrichtung_Kurz = ""
                .Himmelsrichtung_Lang = ""
                .Himmelsrichtung_Offset = 0
                ' Abzugsflaeche and Nettoflaeche are zeroed together with Flaeche, so a reset
                ' element has no area of any kind left.
                .Abzugsflaeche = 0
                .Nettoflaeche = 0
            End With
        Next

    End Sub
    ''' <summary>
    ''' Floor elements follow the wall pattern: ReDim VB_BT_Sohle to VB_Anzahl_BT_Sohle on
    ''' Erststart, then reset von through bis. Besides the fields shared with walls, they carry
    ''' correction values, the Bodenplattenmass area and perimeter with their formula texts, and two
    ''' Waermedurchlasswiderstand entries.
    ''' </summary>
    Public Sub Variablen_BT_Sohle_Neu(von As Single, bis As Single, Erststart As Boolean)
        Dim i As Single
        If Erststart = True Then ReDim VB_BT_Sohle(VB_Anzahl_BT_Sohle)

        For i = von To bis
            With VB_BT_Sohle(i)
                .Bezeichnung = ""
                .Aktiv = True
                .Flaeche = 0
                .Flaeche_Formel = ""
                ' Korrekturwerte_anwenden starts False, with Korrekturflaeche and Korrektur_UWert
                ' at 0.
                .Korrekturwerte_anwenden = False
                .Korrekturflaeche = 0
                .Korrektur_UWert = 0
                .UWert = 0
                .FX = 0
                .Himmelsrichtung = -7
                .Nutzungsart = 0
                .Opak = 0
                .Opak_Material = 10
                .Neigung = 0
                .Zone_Bauteillage = 1
                .Zone1 = 1
                .Zone2 = 0
                .Bauteilaufbauten = 0
                .Wintergarten = 0
                .Berechnung_Fensterflaechenanteil = False
                .Bauteilverfahren = 0
                ' Each Bodenplattenmass value is paired with a _Formel string, and both are
                ' cleared, so no formula text is left behind for a zeroed value.
                .Bodenplattenmass_Flaeche = 0
                .Bodenplattenmass_Flaeche_Formel = ""
                .Bodenplattenmass_Umfang = 0
                .Bodenplattenmass_Umfang_Formel = ""
                ' Both Waermedurchlasswiderstand entries start at 0.
                .Waermedurchlasswiderstand_Randdaemmung = 0
                .Waermedurchlasswiderstand_erdberuehrter_Waende = 0
                .FX = 0
                .Bezeichnungszusatz = ""
                .UA = 0
                .FXUA = 0
                .RSI = 0
                .RSE = 0
                .FX_Ausgabe = 0
                .Opak_Lang = ""
                .Nutzungsart_Lang = ""
                .Himmelsrichtung_Kurz = ""
                .Himmelsrichtung_Lang = ""
                .Himmelsrichtung_Offset = 0
                .Abzugsflaeche = 0
                .Nettoflaeche = 0
            End With
        Next

    End Sub
    ''' <summary>
    ''' Ceiling elements follow the same scheme, with VB_Anzahl_BT_Decke as the upper bound on
    ''' Erststart. Unlike the wall and floor resets, no Wintergarten value is written here.
    ''' </summary>
    Public Sub Variablen_BT_Decke_Neu(von As Single, bis As Single, Erststart As Boolean)
        Dim i As Single
        If Erststart = True Then ReDim VB_BT_Decke(VB_Anzahl_BT_Decke)

        For i = von To bis
            With VB_BT_Decke(i)
                .Bezeichnung = ""
                .Aktiv = True
                .Flaeche = 0
                .Flaeche_Formel = ""
                .UWert = 0
                .FX = 0
                .Himmelsrichtung = -7
                .Nutzungsart = 0
                .Opak = 0
                .Opak_Material = 10
                ' Ceilings start flat with Neigung 0 and with Berechnung_Fensterflaechenanteil
                ' False, like floors.
                .Neigung = 0
                .Zone_Bauteillage = 1
                .Zone1 = 1
                .Zone2 = 0
                .Bauteilaufbauten = 0
                .Berechnung_Fensterflaechenanteil = False
                .Bauteilverfahren = 0
                .FX = 0
                .Bezeichnungszusatz = ""
                .UA = 0
                .FXUA = 0
                .RSI = 0
                .RSE = 0
                .FX_Ausgabe = 0
                .Opak_Lang = ""
                .Nutzungsart_Lang = ""
                .Himmelsrichtung_Kurz = ""
                .Himmelsrichtung_Lang = ""
                .Himmelsrichtung_Offset = 0
                ' As for walls and floors, Abzugsflaeche and Nettoflaeche end at 0 together with
                ' Flaeche.
                .Abzugsflaeche = 0
                .Nettoflaeche = 0
            End With
        Next

    End Sub
#End Region

End Module
