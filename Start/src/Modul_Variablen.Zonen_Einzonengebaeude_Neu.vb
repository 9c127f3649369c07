' Resets the building-zone records to fixed start values. Variablen_Zonen_Neu walks a range of the
' existing VB_Zonen array. Variablen_Zonen_Referenzgebaeude_Neu first rebuilds
' VB_Zonen_Referenzgebaeude and then walks the same kind of range. Variablen_Einzonengebaeude_Neu
' fills the single VB_Einzonengebaeude record. All three write the same core set of fields with
' mostly identical values, so a change to one default usually has to be repeated in the other two;
' the routines share no state beyond these module-level records.
Imports DLL_Structure

Partial Public Module Modul_Variablen

    ''' <summary>
    ''' Resets entries von through bis of VB_Zonen in place. The array itself is not resized, so bis
    ''' must not exceed its current upper bound, or the first out-of-range access throws
    ''' IndexOutOfRangeException. Entries outside the range keep all their data. If von is greater
    ''' than bis the loop body never runs, but the naming step after the loop still applies when von
    ''' is 1; for example von 1 and bis 0 reset nothing yet still rename entry 1.
    ''' </summary>
    Public Sub Variablen_Zonen_Neu(ByVal von As Single, ByVal bis As Single)
        ' The counter is a Single and is converted to an integer index on each access.
        ' Whole-number bounds give the indices von, von+1 up to bis; for example von 1 and bis 3
        ' reset entries 1, 2 and 3. Fractional bounds would be rounded at each access, so they can
        ' hit the same entry twice or skip one.
        For i As Single = von To bis
            With VB_Zonen(i)
                ' Each ReDim creates new five-element arrays with indices 0 to 4 and drops
                ' whatever slot values the entry had, so the explicit slot writes below always run
                ' on fresh arrays. Warmwasser and Heizung get new arrays too, but no slot values
                ' are written into them here.
                ReDim .Warmwasser_Nr(4), .Heizung_Nr(4), .Warmwasser_Anteil(4), .Heizung_Anteil(4)
                ReDim .Warmwasser(4), .Heizung(4)
                ' The name is cleared for every entry in the range; only entry 1 gets a name
                ' again, after the loop.
                .Bezeichnung = ""
                .Aktiv = True

                ' Every area and volume figure starts at zero, while the dwelling-unit count
                ' starts at 1 rather than 0.
                .Bruttoflaeche = 0
                .Nettoflaeche = 0 ' Gebaeude_bezogene_Werte
                .Nutzflaeche = 0
                .Bruttovolumen = 0
                .Lueftungsvolumen = 0
                .Anzahl_Wohneinheiten = 1
                .Nettoflaeche_je_Wohneinheit = 0

                ' Geometry does not come from room input by default; the EnEV flag on the next
                ' line selects the rounding rule described after it.
                .Flaeche_Volumen_durch_Raum = False
                .Flaechen_Volumen_nach_EnEV = True
                '        True:  Wird Flächen und Bruttovolumen nach EnEV berechnet, sollen die Flächen
                '               (Brutto- oder Nettoflächen) unabhängig vom verwendeten Einheitssystem
                '               immer auf ganze Kubik aufgerundet werden.
                '               'Wird das Bruttovolumen durch die Bruttogrundfläche des darüberliegenden
                '               Geschosses dividiert, soll man immer auf ganze Kubik aufrunden.
                '        False: Unrundung entsprechend der Einheitseingabe
                .Nutzungsprofil_Normal_Nr = 1
                ' Both profile numbers start at 1, not 0. The single-zone routine further down
                ' sets its normal profile number to 0 instead and puts the 1 into a separate
                ' profile field.
                .Nutzungsprofil_WE_Nr = 1
                .Max_2WE_beh_Keller = False ' Speziell fürs EG: Wird im Keller mehr als 2 WE behandelt

                .Bauart = 0 'Normal
                .Bauart_Wert = 50 ' Einheit Stunden

                'Zonen_geometrische Eingabe 
                .Laenge = 0
                .Breite = 0
                .Hoehe = 0
                ' Length, width and height start at zero, but the storey count starts at one, so a
                ' freshly reset zone has one storey and no dimensions.
                .Geschosse = 1

                .Nachtabschaltung_Nutzungstage = 0 '0 = in Benutzer einstellen. Es gibt auch den Wert Nachtabschaltung_nach_Arbeit
                .Nachtabschaltung_Nicht_Nutzungstage = 0 '0 = in Benutzer einstellen

                ' Regular zones start with conditioning code 0, whereas the reference-building and
                ' single-zone routines both use 1. Keep this difference in mind when aligning the
                ' three default sets.
                .Konditonierung = 0
                .Wochenendnutzung = False ' Nutzung auch sonntags aktiv

                ' All seven WE switches for this zone start off, so none of the listed services
                ' begins with its WE variant switched on.
                .Luftaufbereitung_WE_eingeschaltet = False
                .Beleuchtung_WE_eingeschaltet = False
                .Heizung_WE_eingeschaltet = False
                .Wohnungslueftung_WE_eingeschaltet = False
                .Klima_WE_eingeschaltet = False
                .Warmwasser_WE_eingeschaltet = False
                .KWK_WE_eingeschaltet = False

                '        Anteile und WE_EIN werden erst einmal in Variablen eingelesen.
                '        Erst am Schluß werden seen übergeben

                .Beleuchtung_Nr = 0
                ' All five slots of the hot-water and heating system numbers are cleared. Each
                ' slot has a counterpart at the same index in the share arrays that are set
                ' further down.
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

                ' Services with a single system number start with a share of 100.
                .Beleuchtung_Anteil = 100
                ' Slot 0 takes the whole share of 100 and slots 1 to 4 take 0, so the five
                ' hot-water shares already sum to 100. The heating shares below follow the same
                ' pattern: 100 + 0 + 0 + 0 + 0.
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

                '       ----------------------------------------------
                '       | Standartluftvolumenstrom aus ?.?         |
                '       |  Personen [m³/Std] pro Person            |
                '       | [m³/Std] pro Quadratmeter Nutzungsfläche |
                '       | []                                       |
                '       ----------------------------------------------

                '       Zu beachtende Luftwechsel pro Std. durch Nutzungsprofil 

                '       --------------------------------------
                '       | Fensterlüftung                     |
                '       |                                    |
                '       |                                    |
                '       |                                    |
                '       --------------------------------------

                .Aussenluftdurchlaesse_vorhanden = 0 ' Nicht vorhanden
                .Nutzungsbedingter_Mindestaußenluftwechsel = 1 ' Hygienischer Luftwechsel
                .Mindestaussenluftvolumenstrom = 0

                .Personenbelegung = 1 'MAX
                .Anzahl_Personen = 1
                .Waermezufuhr = 1 'Normal

                .Fensterlueftung_Art = 0 'Nicht vorhanden
                .Fassaden_Wind = True
                .Windabschirmungsklasse = 1 'Nicht vorhanden

                '       Zu beachtende Luftwechsel pro Std. durch Undichtheiten

                .Dichtheitspruefung_erfolgt = False ' unwahr
                .Einstufung_der_Dichtheit = 1 'Normal Fester regelung gebaeude bezogen
                .Einstufung_der_Dichtheit_Wert = 4 ' Nicht vorhanden

                ' Air exchange with another zone starts off. Its partner zone number and its
                ' supply and exhaust volumes are zeroed as well, so no value from a previous zone
                ' survives if the flag is later switched on.
                .Luftaustausch_vorhanden = False
                .Luftaustausch_Zone = 0
                .Luftaustausch_Zuluftvolumen_Wert = 0
                .Luftaustausch_Abluftvolumen_Wert = 0

                '       --------------------------------------
                '       | Warmwasser Richtwertverfahren      |
                '       |  Nutzung der Flächen bezogen       |
                '       |  Temperaturdifferenz hier definiert|
                '       |                                    |
                '       --------------------------------------

                .RichtwerteWW_Nutzung = 1 'Bürogebäude
                .RichtwerteWW_Bezug = 1 'Personen
                ' For the hot-water guideline method, the reference quantity and the reference
                ' area start at zero, and the area override starts switched off.
                .RichtwerteWW_Menge_Nutzungsbezug = 0
                .RichtwerteWW_Bezugsflaeche_Aktiv = False
                .RichtwerteWW_Bezugsflaeche = 0
                '       Veränderung der Wasserdifferenz nur im Temperatur-Schreib-Blatt möglich
                '       --------------------------------------
                '       | Sanierungswerte                    |
                '       |                                    |
                '       |                                    |
                '       |                                    |
                '       --------------------------------------

                .Nettoflaeche_San = 0
                .Laenge_San = 0
                .Hoehe_San = 0
                .Geschosse_San = 0
                .Sohlenumfang = 0
                ' The room set temperature also starts at zero rather than at any preset
                ' temperature.
                .Raum_Solltemperatur = 0

                ' The person, equipment and substance-transport groups are set identically: each
                ' gets its Normal flag and its WE flag switched on, and its WE value set to 100.
                .Berechnung_Aktiv_Personen_Normal = True
                .Berechnung_Aktiv_Personen_WE = True
                .Berechnung_Aktiv_Personen_WE_Wert = 100

                .Berechnung_Aktiv_Geraete_Normal = True
                .Berechnung_Aktiv_Geraete_WE = True
                .Berechnung_Aktiv_Geraete_WE_Wert = 100

                .Berechnung_Aktiv_Stofftransport_Normal = True
                .Berechnung_Aktiv_Stofftransport_WE = True
                .Berechnung_Aktiv_Stofftransport_WE_Wert = 100

                ' The WE flag for the minimum outside-air flow starts on as well, but unlike the
                ' three groups above it has no accompanying Normal flag or value.
                .Berechnung_Aktiv_Mindestaussenluftvolumenstrom_WE = True

                ' Each heating pipe length and each U-value is paired with an Aktiv flag. All
                ' values start at zero, and every flag starts off.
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

                ' The cooling distribution length starts at zero, and its Aktiv flag is off,
                ' matching the heating detail pattern.
                .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis = 0
                .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis_Aktiv = False

                ' Daylight area values, supply factor and control-system factor all start at zero,
                ' and every lighting Aktiv flag starts off.
                .Beleuchtung_Detailwerte.Tageslichtbereich_Aktiv = False
                .Beleuchtung_Detailwerte.Tageslichtbereich_ATL = 0
                .Beleuchtung_Detailwerte.Tageslichtbereich_AKTL = 0
                .Beleuchtung_Detailwerte.Tageslichtversorgungsfaktor_Aktiv = False
                .Beleuchtung_Detailwerte.Tageslichtversorgungsfaktor = 0
                .Beleuchtung_Detailwerte.Beleuchtungskontrollsystemfaktor = 0
                .Beleuchtung_Detailwerte.Nutzenergiebedarf_Aktiv = False

                ' The twelve monthly lighting demand values are cleared one by one, January
                ' through December. Nutzenergiebedarf_Aktiv above starts off together with them.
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

                ' The area share and the envelope figures Umfassungsflaeche, Fensterflaechenanteil
                ' and HT_vorh close the per-entry reset at zero.
                .Flaeche_Anteil = 0

                .Umfassungsflaeche = 0
                .Fensterflaechenanteil = 0
                .HT_vorh = 0


            End With
        Next
        ' This step runs once, after the loop. When the range starts at 1, entry 1 gets the fixed
        ' name "Bereich 1" and is marked active. A call with von above 1 leaves every name in the
        ' range empty, and entry 0 is never named by this routine.
        If von = 1 Then
            With VB_Zonen(1)
                .Bezeichnung = "Bereich 1"
                .Aktiv = True
            End With
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the reference-building zone array and resets entries von through bis. It uses the
    ''' same defaults as the regular zones, with two exceptions: Konditonierung starts at 1, and no
    ''' zone is named after the loop.
    ''' </summary>
    Public Sub Variablen_Zonen_Referenzgebaeude_Neu(ByVal von As Single, ByVal bis As Single)
        ' ReDim without Preserve discards every existing entry and sizes the array to bis + 1
        ' elements, indices 0 to bis. Entries below von stay at their default, so their inner
        ' arrays remain Nothing. For example, von 1 and bis 3 give four entries, and entry 0 has
        ' no five-slot arrays. CInt rounds a fractional bis to the nearest integer, with halves
        ' going to even.
        ReDim VB_Zonen_Referenzgebaeude(CInt(bis))
        ' With whole-number bounds, the loop covers exactly the entries that the ReDim just
        ' created, from von upward.
        For i As Single = von To bis
            With VB_Zonen_Referenzgebaeude(i)
                ' The entry has just been created, so without this ReDim its arrays would be
                ' Nothing, and the slot writes below would throw.
                ReDim .Warmwasser_Nr(4), .Heizung_Nr(4), .Warmwasser_Anteil(4), .Heizung_Anteil(4)
                ReDim .Warmwasser(4), .Heizung(4)
                ' Reference zones get no name here; every entry in the range keeps an empty
                ' Bezeichnung.
                .Bezeichnung = ""
                .Aktiv = True

                .Bruttoflaeche = 0
                .Nettoflaeche = 0 ' Gebaeude_bezogene_Werte
                .Nutzflaeche = 0
                .Bruttovolumen = 0
                .Lueftungsvolumen = 0
                .Anzahl_Wohneinheiten = 1
                .Nettoflaeche_je_Wohneinheit = 0

                .Flaeche_Volumen_durch_Raum = False
                .Flaechen_Volumen_nach_EnEV = True
                '        True:  Wird Flächen und Bruttovolumen nach EnEV berechnet, sollen die Flächen
                '               (Brutto- oder Nettoflächen) unabhängig vom verwendeten Einheitssystem
                '               immer auf ganze Kubik aufgerundet werden.
                '               'Wird das Bruttovolumen durch die Bruttogrundfläche des darüberliegenden
                '               Geschosses dividiert, soll man immer auf ganze Kubik aufrunden.
                '        False: Unrundung entsprechend der Einheitseingabe
                .Nutzungsprofil_Normal_Nr = 1
                ' Both profile numbers start at 1, the same as for the regular zones.
                .Nutzungsprofil_WE_Nr = 1
                .Max_2WE_beh_Keller = False ' Speziell fürs EG: Wird im Keller mehr als 2 WE behandelt

                .Bauart = 0 'Normal
                .Bauart_Wert = 50 ' Einheit Stunden

                'Zonen_geometrische Eingabe 
                .Laenge = 0
                .Breite = 0
                .Hoehe = 0
                .Geschosse = 1

                .Nachtabschaltung_Nutzungstage = 0 '0 = in Benutzer einstellen. Es gibt auch den Wert Nachtabschaltung_nach_Arbeit
                .Nachtabschaltung_Nicht_Nutzungstage = 0 '0 = in Benutzer einstellen

                ' Reference zones start with conditioning code 1, unlike the regular zones, which
                ' start at 0.
                .Konditonierung = 1
                .Wochenendnutzung = False ' Nutzung auch sonntags aktiv

                .Luftaufbereitung_WE_eingeschaltet = False
                .Beleuchtung_WE_eingeschaltet = False
                .Heizung_WE_eingeschaltet = False
                .Wohnungslueftung_WE_eingeschaltet = False
                .Klima_WE_eingeschaltet = False
                .Warmwasser_WE_eingeschaltet = False
                .KWK_WE_eingeschaltet = False

                '        Anteile und WE_EIN werden erst einmal in Variablen eingelesen.
                '        Erst am Schluß werden seen übergeben

                .Beleuchtung_Nr = 0
                ' The slot resets from here to the end of the loop body repeat those of the
                ' regular zone routine value for value.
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

                ' The shares again sum to 100, all on slot 0: 100 + 0 + 0 + 0 + 0 for both hot
                ' water and heating.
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

                '       ----------------------------------------------
                '       | Standartluftvolumenstrom aus ?.?         |
                '       |  Personen [m³/Std] pro Person            |
                '       | [m³/Std] pro Quadratmeter Nutzungsfläche |
                '       | []                                       |
                '       ----------------------------------------------

                '       Zu beachtende Luftwechsel pro Std. durch Nutzungsprofil 

                '       --------------------------------------
                '       | Fensterlüftung                     |
                '       |                                    |
                '       |                                    |
                '       |                                    |
                '       --------------------------------------

                .Aussenluftdurchlaesse_vorhanden = 0 ' Nicht vorhanden
                .Nutzungsbedingter_Mindestaußenluftwechsel = 1 ' Hygienischer Luftwechsel
                .Mindestaussenluftvolumenstrom = 0

                .Personenbelegung = 1 'MAX
                .Anzahl_Personen = 1
                .Waermezufuhr = 1 'Normal

                .Fensterlueftung_Art = 0 'Nicht vorhanden
                .Fassaden_Wind = True
                .Windabschirmungsklasse = 1 'Nicht vorhanden

                '       Zu beachtende Luftwechsel pro Std. durch Undichtheiten

                .Dichtheitspruefung_erfolgt = False ' unwahr
                .Einstufung_der_Dichtheit = 1 'Normal Fester regelung gebaeude bezogen
                .Einstufung_der_Dichtheit_Wert = 4 ' Nicht vorhanden

                ' The air-exchange partner zone and the supply and exhaust volumes start at zero,
                ' and the exchange flag starts off.
                .Luftaustausch_vorhanden = False
                .Luftaustausch_Zone = 0
                .Luftaustausch_Zuluftvolumen_Wert = 0
                .Luftaustausch_Abluftvolumen_Wert = 0

                '       --------------------------------------
                '       | Warmwasser Richtwertverfahren      |
                '       |  Nutzung der Flächen bezogen       |
                '       |  Temperaturdifferenz hier definiert|
                '       |                                    |
                '       --------------------------------------

                .RichtwerteWW_Nutzung = 1 'Bürogebäude
                .RichtwerteWW_Bezug = 1 'Personen
                .RichtwerteWW_Menge_Nutzungsbezug = 0
                .RichtwerteWW_Bezugsflaeche_Aktiv = False
                .RichtwerteWW_Bezugsflaeche = 0
                '       Veränderung der Wasserdifferenz nur im Temperatur-Schreib-Blatt möglich
                '       --------------------------------------
                '       | Sanierungswerte                    |
                '       |                                    |
                '       |                                    |
                '       |                                    |
                '       --------------------------------------

                .Nettoflaeche_San = 0
                .Laenge_San = 0
                .Hoehe_San = 0
                .Geschosse_San = 0
                .Sohlenumfang = 0
                .Raum_Solltemperatur = 0

                ' The person, equipment and substance-transport groups start on with a WE value of
                ' 100, just as in the regular zones.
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

                ' The heating and cooling detail values start at zero, and all their Aktiv flags
                ' start off.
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

                .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis = 0
                .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis_Aktiv = False

                .Beleuchtung_Detailwerte.Tageslichtbereich_Aktiv = False
                .Beleuchtung_Detailwerte.Tageslichtbereich_ATL = 0
                .Beleuchtung_Detailwerte.Tageslichtbereich_AKTL = 0
                .Beleuchtung_Detailwerte.Tageslichtversorgungsfaktor_Aktiv = False
                .Beleuchtung_Detailwerte.Tageslichtversorgungsfaktor = 0
                .Beleuchtung_Detailwerte.Beleuchtungskontrollsystemfaktor = 0
                .Beleuchtung_Detailwerte.Nutzenergiebedarf_Aktiv = False

                ' The monthly lighting demand is cleared for all twelve months.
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

                ' The area share and the envelope figures end the reset at zero, the same as for
                ' the regular zones.
                .Flaeche_Anteil = 0

                .Umfassungsflaeche = 0
                .Fensterflaechenanteil = 0
                .HT_vorh = 0


            End With
        Next

    End Sub


    ''' <summary>
    ''' Resets the single-zone building record VB_Einzonengebaeude. There is no range and no outer
    ''' array to rebuild. It writes the same core defaults as the zone routines, takes its name from
    ''' a lookup, and uses a separate profile field. It also clears the server-room and
    ''' commercial-room values and Nutzungsbezogen_Wert.
    ''' </summary>
    Public Sub Variablen_Einzonengebaeude_Neu()
        With VB_Einzonengebaeude
            ' These are fresh five-slot arrays again, so earlier slot values of the single-zone
            ' record are dropped before the defaults below are written.
            ReDim .Warmwasser_Nr(4), .Heizung_Nr(4), .Warmwasser_Anteil(4), .Heizung_Anteil(4)
            ReDim .Warmwasser(4), .Heizung(4)
            ' The name is not fixed text. It comes from MySprache, called with the key held in
            ' My.Settings.Beschriftung_Ein_Zonen_Modell, so it is whatever that lookup returns for
            ' the current setting.
            .Bezeichnung = MySprache(My.Settings.Beschriftung_Ein_Zonen_Modell)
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
            '        True:  Wird Flächen und Bruttovolumen nach EnEV berechnet, sollen die Flächen
            '               (Brutto- oder Nettoflächen) unabhängig vom verwendeten Einheitssystem
            '               immer auf ganze Kubik aufgerundet werden.
            '               'Wird das Bruttovolumen durch die Bruttogrundfläche des darüberliegenden
            '               Geschosses dividiert, soll man immer auf ganze Kubik aufrunden.
            '        False: Unrundung entsprechend der Einheitseingabe
            .Nutzungsprofil_Normal_Nr = 0
            .Nutzungsprofil_Ein_Zonen_Modell = 1
            .Max_2WE_beh_Keller = False ' Speziell fürs EG: Wird im Keller mehr als 2 WE behandelt

            .Bauart = 0 'Normal
            .Bauart_Wert = 50 ' Einheit Stunden

            'Zonen_geometrische Eingabe 
            .Laenge = 0
            .Breite = 0
            .Hoehe = 0
            .Geschosse = 1

            .Nachtabschaltung_Nutzungstage = 0 '0 = in Benutzer einstellen. Es gibt auch den Wert Nachtabschaltung_nach_Arbeit
            .Nachtabschaltung_Nicht_Nutzungstage = 0 '0 = in Benutzer einstellen

            ' Conditioning starts at 1, the same as for the reference zones and unlike the regular
            ' zones.
            .Konditonierung = 1
            .Wochenendnutzung = False ' Nutzung auch sonntags aktiv

            ' Only the lighting, heating and hot-water WE switches are reset in this record; the
            ' zone routines reset seven.
            .Beleuchtung_WE_eingeschaltet = False
            .Heizung_WE_eingeschaltet = False
            .Warmwasser_WE_eingeschaltet = False

            '        Anteile und WE_EIN werden erst einmal in Variablen eingelesen.
            '        Erst am Schluß werden seen übergeben

            .Beleuchtung_Nr = 0
            ' The slot layout matches the zone routines: system number 0 in all five slots, share
            ' 100 in slot 0, and 0 in slots 1 to 4.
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
            ' The air-handling and cooling shares start at 100, the same as the lighting share
            ' above.
            .Luftaufbereitung_Anteil = 100
            .Klima_Anteil = 100

            .Bemerkung = ""

            '       ----------------------------------------------
            '       | Standartluftvolumenstrom aus ?.?         |
            '       |  Personen [m³/Std] pro Person            |
            '       | [m³/Std] pro Quadratmeter Nutzungsfläche |
            '       | []                                       |
            '       ----------------------------------------------

            '       Zu beachtende Luftwechsel pro Std. durch Nutzungsprofil 

            '       --------------------------------------
            '       | Fensterlüftung                     |
            '       |                                    |
            '       |                                    |
            '       |                                    |
            '       --------------------------------------

            .Aussenluftdurchlaesse_vorhanden = 0 ' Nicht vorhanden
            ' The outside-air, occupancy and window-ventilation codes use the same start values as
            ' in the zone routines.
            .Nutzungsbedingter_Mindestaußenluftwechsel = 1 ' Hygienischer Luftwechsel
            .Mindestaussenluftvolumenstrom = 0

            .Personenbelegung = 1 'MAX
            .Anzahl_Personen = 1
            .Waermezufuhr = 1 'Normal

            .Fensterlueftung_Art = 0 'Nicht vorhanden
            .Fassaden_Wind = True
            .Windabschirmungsklasse = 1 'Nicht vorhanden

            '       Zu beachtende Luftwechsel pro Std. durch Undichtheiten

            .Dichtheitspruefung_erfolgt = False ' unwahr
            .Einstufung_der_Dichtheit = 1 'Normal Fester regelung gebaeude bezogen
            .Einstufung_der_Dichtheit_Wert = 4 ' Nicht vorhanden

            ' The air exchange starts off, with its partner zone and volumes zeroed.
            .Luftaustausch_vorhanden = False
            .Luftaustausch_Zone = 0
            .Luftaustausch_Zuluftvolumen_Wert = 0
            .Luftaustausch_Abluftvolumen_Wert = 0

            '       --------------------------------------
            '       | Warmwasser Richtwertverfahren      |
            '       |  Nutzung der Flächen bezogen       |
            '       |  Temperaturdifferenz hier definiert|
            '       |                                    |
            '       --------------------------------------

            .RichtwerteWW_Nutzung = 1 'Bürogebäude
            .RichtwerteWW_Bezug = 1 'Personen
            .RichtwerteWW_Menge_Nutzungsbezug = 0
            .RichtwerteWW_Bezugsflaeche_Aktiv = False
            .RichtwerteWW_Bezugsflaeche = 0
            '       Veränderung der Wasserdifferenz nur im Temperatur-Schreib-Blatt möglich
            '       --------------------------------------
            '       | Sanierungswerte                    |
            '       |                                    |
            '       |                                    |
            '       |                                    |
            '       --------------------------------------

            .Nettoflaeche_San = 0
            .Laenge_San = 0
            .Hoehe_San = 0
            .Geschosse_San = 0
            .Sohlenumfang = 0
            .Raum_Solltemperatur = 0

            ' The person, equipment and substance-transport groups start with both flags on and a
            ' WE value of 100.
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

            ' The heating pipe lengths and U-values start at zero, and each Aktiv flag starts off.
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

            .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis = 0
            .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis_Aktiv = False

            .Beleuchtung_Detailwerte.Tageslichtbereich_Aktiv = False
            .Beleuchtung_Detailwerte.Tageslichtbereich_ATL = 0
            .Beleuchtung_Detailwerte.Tageslichtbereich_AKTL = 0
            .Beleuchtung_Detailwerte.Tageslichtversorgungsfaktor_Aktiv = False
            .Beleuchtung_Detailwerte.Tageslichtversorgungsfaktor = 0
            .Beleuchtung_Detailwerte.Beleuchtungskontrollsystemfaktor = 0
            .Beleuchtung_Detailwerte.Nutzenergiebedarf_Aktiv = False

            ' The twelve monthly lighting demand values are cleared, matching the zone routines.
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

            ' The server-room and commercial-room areas start at zero, with both presence flags
            ' off. Neither zone routine above writes these fields.
            .Serverraum_vorhanden = False
            .Serverraum_Flaeche = 0
            .Gewerberaum_vorhanden = False
            .Gewerberaum_Flaeche = 0

            ' Nutzungsbezogen_Wert is reset to 0 here, and neither zone routine above writes it.
            .Nutzungsbezogen_Wert = 0

            ' The closing values match the zone routines: the area share and the envelope figures
            ' end at zero.
            .Flaeche_Anteil = 0

            .Umfassungsflaeche = 0
            .Fensterflaechenanteil = 0
            .HT_vorh = 0

        End With

    End Sub

End Module
