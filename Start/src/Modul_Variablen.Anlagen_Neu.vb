' Fills the shared records for heating, hot water, air handling, lighting, cooling, combined heat
' and power and dwelling ventilation with fixed default values, and sets up four fixed dwelling
' ventilation presets. Each range routine walks an inclusive index range von to bis and overwrites
' every field it names in each of those elements. When the range starts at 1 it then gives element
' 1 a visible name. Fields a routine does not assign keep whatever they held before, so a reset is
' only as complete as the list of assignments. The arrays must already be large enough to hold
' index bis, or the indexed access fails at run time.
Option Explicit On
Imports DLL_Structure

Partial Public Module Modul_Variablen

    ' Komfortlüftung

#Region "18599"

#Region "Gebäudeautomation"


    ''' <summary>
    ''' Writes four fixed ventilation presets into elements 0 to 3 of the preset array. All four get
    ''' identical technical settings and differ only in their display name, so a preset picked by
    ''' index yields the same system values whichever row is chosen.
    ''' </summary>
    Public Sub Variablen_WB_18599_Wohnungslueftung_Neu()

        ' Element 0 is the first preset. This routine takes no range, so it always writes exactly
        ' these four slots and never touches a higher index.
        With VB_Wohnungslueftung_Nutzung_Wohnbau_18599(0)
            .Bezeichnung = "Einfamilienhaus GEG 2020-2024"
            .Aktiv = True
            .Flaeche = 0
            .WLA_Anlagentyp = 1
            .WLA_1_Ventilatortyp = 2
            .WLA_1_Betriebsart = 1
            .WLA_1_Baujahr = 2
            ' The presets store an air change value of 0, while the per-area default in
            ' Variablen_Anlage_Wohnungslueftung_Neu stores 0.66. Copying a preset therefore does
            ' not give the same air change as a freshly reset area.
            .n_exch_mth = 0
            ' A share of 100 puts the whole volume under this single system.
            .Anteil_Gesamtvolumen = 100
        End With

        ' Same values as preset 0; only the name differs.
        With VB_Wohnungslueftung_Nutzung_Wohnbau_18599(1)
            .Bezeichnung = "Mehrfamilienhaus GEG 2020-2024"
            .Aktiv = True
            .Flaeche = 0
            .WLA_Anlagentyp = 1
            .WLA_1_Ventilatortyp = 2
            .WLA_1_Betriebsart = 1
            .WLA_1_Baujahr = 2
            .n_exch_mth = 0
            .Anteil_Gesamtvolumen = 100
        End With

        ' Elements 2 and 3 repeat the settings of elements 0 and 1 under different names, so
        ' changing a technical default here means editing all four blocks to keep them alike.
        With VB_Wohnungslueftung_Nutzung_Wohnbau_18599(2)
            .Bezeichnung = "Einfamilienhaus GModG 2026"
            .Aktiv = True
            .Flaeche = 0
            .WLA_Anlagentyp = 1
            .WLA_1_Ventilatortyp = 2
            .WLA_1_Betriebsart = 1
            .WLA_1_Baujahr = 2
            .n_exch_mth = 0
            .Anteil_Gesamtvolumen = 100
        End With

        With VB_Wohnungslueftung_Nutzung_Wohnbau_18599(3)
            .Bezeichnung = "Mehrfamilienhaus GModG 2026"
            .Aktiv = True
            .Flaeche = 0
            .WLA_Anlagentyp = 1
            .WLA_1_Ventilatortyp = 2
            .WLA_1_Betriebsart = 1
            .WLA_1_Baujahr = 2
            .n_exch_mth = 0
            .Anteil_Gesamtvolumen = 100
        End With

    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Resets hot water records von through bis to the defaults below, then names record 1 if the
    ''' range starts there. With von = 2 and bis = 4, elements 2, 3 and 4 are reset and keep an
    ''' empty name, and element 1 is left alone.
    ''' </summary>
    Public Sub Variablen_Anlage_Warmwasser_Neu(ByVal von As Single, ByVal bis As Single)
        ' The counter is a Single and is converted to an integer index on each access, so
        ' whole-number bounds are expected. The loop counts up by one; if von is greater than bis,
        ' nothing is written at all.
        For i As Single = von To bis
            With VB_Warmwasser(i)
                ' Allgemeines 
                '*************
                .Bezeichnung = ""
                .Aktiv = True
                .Flaeche = 0
                .Speicher_vorhanden = False
                .Solaranlage_vorhanden = False

                ' Übergabe
                '*********
                .Uebergabe_Korrektur_Waermebedarf = 0

                ' Verteilung
                '***********
                .Verteilung_Art_Berechnung = 0
                .Verteilung_Gruppe_Berechnung = 0
                .Verteilung_Gruppe_Dezentral_Berechnung = 0
                .Verteilung_Dezentral_Typ = 0
                .Verteilung_Dezentral_Regelung = False
                .Verteilung_Zirkulation = 0
                .Verteilung_Zirkulationspumpe = 0
                .Verteilung_Installationswand = 0
                .Verteilung_Dezentral = 0
                .Verteilleitungen_Typ = 0
                .Strangleitungen_Typ = 4
                .Stichleitungen_Typ = 4
                .Leitungsverlegung = 0

                ' Speicherung
                '************
                .Speicher_Typ = 0
                .Speicher_Zone = 0
                .Speicher_Baujahr_1 = 3
                .Speicher_Baujahr_2 = 2
                .Speicher_Baujahr_3 = 2
                .Speicher_Aufstellung = 0
                .Speicher_Elektrospeichertyp = 0
                .Speicher_selber_Raum = True

                ' Solaranlagen
                '*************
                .Solar_Anlagentyp = 0
                .Solar_Kollektortyp = 1
                .Solar_Anlagenart = 0
                .Solar_Baujahr = 2
                .Solar_Neigung = 30
                .Solar_Ausrichtung = 0
                .Solar_Manuell_Kollektorflaeche = 0
                .Solar_Manuell_Speichervolumen_Bereitschaftsteil = 0
                .Solar_Manuell_Speichervolumen_Solarteil = 0
                .Solar_Manuell_Kollektorflaeche_Aktiv = False
                .Solar_Manuell_Speichervolumen_Bereitschaftsteil_Aktiv = False
                .Solar_Manuell_Speichervolumen_Solarteil_Aktiv = False

                ' Wärmeerzeugung
                '***************
                .Erzeuger_Typ = 3
                .Erzeuger_Energietraeger = 1
                .Erzeuger_Zone = 0
                .Erzeuger_Fernwaerme_Art_Hausstation = 0
                .Erzeuger_Fernwaerme_Daemmklasse = 0
                ' A value of 1 is stored here as a number, not as a Boolean, even though the name
                ' reads like a yes/no choice. The heating record keeps a similar field,
                ' gleicher_Erzeuger_wie_Trinkwarmwasser, at 0.
                .Gleicher_Erzeuger_Heizung = 1
                .Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung = True
                .Erzeuger_Fernwaerme_Hausstation_Aufstellung = 0
                .Erzeuger_Fernwaerme_Vorlauftemperaturregelung = 0
                .Erzeuger_WP_Betriebsmodus = 0
                .Erzeuger_WP_Baujahr = 0
                ' Two separate build-year selectors are stored beside Erzeuger_WP_Baujahr, one for
                ' air-to-water units and one for all other types. Each has its own default, 3 and
                ' 1.
                .Erzeuger_WP_Baujahr_2026_alle_anderen = 1
                .Erzeuger_WP_Baujahr_2026_Luft_Wasser = 3
                .Erzeuger_WP_Heizleistung_Aktiv = False
                .Erzeuger_WP_Heizleistung = 0
                .EE2024_Aktiv_Solaranlage = False
                .EE2024_Heizwaermeerzeuger_Solaranlage = 0
                .EE2024_Energietraeger_Solaranlage = 0
                .EE2024_Zuordnung_Solaranlage = 0
                .EE2024_Aktiv_Waermeerzeuger = False
                .EE2024_Heizwaermeerzeuger_Waermeerzeuger = 0
                .EE2024_Energietraeger_Waermeerzeuger = 0
                ' Every other solar and generator entry in this block starts at 0 or False, but
                ' this assignment starts at 2 and the share below starts at 100.
                .EE2024_Zuordnung_Waermeerzeuger = 2
                .EE2024_Energietraeger_Anteil_Waermeerzeuger = 100

                ' Ergebnisse
                '***********
                .Referenzanlage = 1
            End With
        Next

        ' Runs only when the range starts at 1. Element 1 then replaces the empty name written in
        ' the loop. If bis is below 1, the loop skips element 1, so it is named without being
        ' reset.
        If von = 1 Then
            With VB_Warmwasser(1)
                .Bezeichnung = "Warmwasserbereich 1"
                ' Aktiv is already True from the loop, so setting it again changes nothing when
                ' element 1 was inside the range.
                .Aktiv = True
            End With
        End If
    End Sub


    ''' <summary>
    ''' Resets heating records von through bis and names record 1 when the range starts there.
    ''' Calling it with (1, 3), for example, resets 1, 2 and 3 and leaves 1 named "Heizungsbereich
    ''' 1" and the other two unnamed.
    ''' </summary>
    Public Sub Variablen_Anlage_Heizung_Neu(ByVal von As Single, ByVal bis As Single)
        ' Single counter with whole-number bounds, the same as in the hot water routine; an empty
        ' range writes nothing.
        For i As Single = von To bis
            With VB_Heizung(i)
                ' Allgemeines
                '************
                .Bezeichnung = ""
                .Aktiv = True
                .Uebergabe_vorhanden = True
                .Verteilung_vorhanden = True
                .Speicher_vorhanden = False
                .Solaranlage_vorhanden = False

                ' Übergabe
                '*********
                .Uebergabe_Typ = 0
                .Heizkreisanordnung_1 = 0
                .Uebertemperatur_1 = 0
                .Regelung_Art_1 = 0
                .Anzahl_Antriebe_1 = 0
                .Antriebe_Art_1 = 0
                .Anzahl_Ventilatoren_1 = 0
                .Anzahl_Pumpen_1 = 0
                .intermittierende_Betriebsweise_1 = False
                .Einzelraumregelsystem_1 = 0
                .Zertifizierte_Produkte_1 = False
                .erhoehte_Strahlung_1 = False
                .Zu_Abluft_vorhanden_1 = False
                .Induktionsgeraete_vorhanden_1 = False
                .Waermetraegermedium_2 = 0
                .Flaechenheizung_System_2 = 0
                .Regelung_Art_Wasser_2 = 0
                .Regelung_Art_Elektro_2 = 0
                ' The fields are grouped by a numeric suffix from 1 to 5. Almost every field in
                ' these groups starts at 0 or False; the exceptions are this insulation selector,
                ' which starts at 1, and the room height in group 5.
                .Daemmung_Art_2 = 1
                .Anzahl_Antriebe_2 = 0
                .Antriebe_Art_2 = 0
                .Anzahl_Ventilatoren_2 = 0
                .Anzahl_Pumpen_2 = 0
                .intermittierende_Betriebsweise_2 = False
                .Einzelraumregelsystem_2 = 0
                .Zertifizierte_Produkte_2 = False
                .erhoehte_Strahlung_2 = False
                .Zu_Abluft_vorhanden_2 = False
                .Heizkreisanordnung_3 = 0
                .Elektroheizung_Art_3 = 0
                .Regelung_Art_Direktheizung_3 = 0
                .Regelung_Art_Speicherheizung_3 = 0
                .Anzahl_Antriebe_3 = 0
                .Antriebe_Art_3 = 0
                .Anzahl_Ventilatoren_3 = 0
                .Anzahl_Pumpen_3 = 0
                .intermittierende_Betriebsweise_3 = False
                .Luftheizung_Art_4 = 0
                .Regelguete_4 = 0
                .Anzahl_Antriebe_4 = 0
                .Antriebe_Art_4 = 0
                .Anzahl_Ventilatoren_4 = 0
                .Anzahl_Pumpen_4 = 0
                .Hallenheizung_Art_5 = 0
                .Regelung_Art_5 = 0
                ' Room height for group 5 starts at 6, not 0.
                .Raumhoehe_5 = 6
                .Hallenheizung_System_5 = 0
                .Anordnung_Luftauslaesse_5 = 0
                .Luftverteilung_Art_5 = 0
                .indirektes_System_Art_5 = 0
                .direktes_System_Art_5 = 0
                .Waermestrahlers_Art_5 = 0
                .Fussbodenheizung_Art_5 = 0
                .Anzahl_Geraete_5 = 0
                .Zertifizierte_Produkte_5 = False
                .Hilfsenergie_System_5 = 0
                .Hilfsenergie_Art_System_dezentral_5 = 0
                .Hilfsenergie_Art_System_zentral_5 = 0

                ' Verteilung
                '***********
                .Verteilung_Art_Berechnung = 0
                .Verteilung_Gruppe_Berechnung = 0
                .Netzform = 0
                .hydraulischer_Abgleich_Auswahl = 0
                .hydraulischer_Abgleich_Ein_Rohr_System = 0
                .hydraulischer_Abgleich_Zwei_Rohr_System = 0
                .hydraulischer_Anzahl_Heizkoerper = 0
                .Verteilleitungen = 0
                .Verteilleitungen_Zone = 0
                .Strangleitungen = 0
                .Anbindeleitungen = 0
                .Auslegung_Heizungspumpe = 0
                .Pumpenregelung = 0
                .Pumpenmanagement = 0
                .Energieeffizienzindex_Pumpe_EEI = False
                ' The index value is preset to 0.25 while its flag above stays False, so the
                ' record holds a ready value even though the flag is off.
                .Energieeffizienzindex_Pumpe_EEI_Wert = 0.25
                .Ueberstromventiele_vorhanden = False
                .intermittierende_Betriebsweise = False
                .intermittierende_Betriebsweise_Art = 0
                .Wasserinhalt_kleiner_150 = False
                .Waermemengenzaehler_vorhanden = False
                .Strangamaturen_vorhanden = False

                ' Speicherung
                '************
                .Speicher_selber_Raum = True
                .Speicher_Typ = 0
                .Speicher_Zone = 0

                ' Solaranlage
                '************
                .Solar_Anlagengroesse = 0
                .Solar_Kollektortyp = 1
                .Solar_Anlagenart = 0
                .Solar_Baujahr = 2
                .Solar_Neigung = 30
                .Solar_Ausrichtung = -20

                ' Wärmeerzeugung
                '***************
                .Erzeuger_Typ = 3
                .Erzeuger_Energietraeger = 1
                .Erzeuger_Zone = 0
                .Auswahl_Auslegungstemperaturen = 0
                ' Flow and return temperatures default to 70 and 55, a 15 degree spread. The air
                ' handling routine uses the same pair.
                .Vorlauftemperatur = 70
                .Ruecklauftemperatur = 55
                .gleicher_Erzeuger_wie_Trinkwarmwasser = 0
                .Geblaeseunterstuetzte_Feuerung = False
                .Kesselregulierung = False
                .Erzeuger_Fernwaerme_Hausstation = 0
                .Erzeuger_Fernwaerme_Daemmklasse = 0
                .Erzeuger_Fernwaerme_Hausuebergabestation = 0
                .Erzeuger_Fernwaerme_Vorlauftemperaturregelung = 0

                .WP_Berechnungsart = 0
                .WP_Regelung = 1
                .WP_Art_Beheizung = 0
                ' Heat pump defaults, in order: heating limit 15, spacing 20, water content 10,
                ' then bivalence -2, shut-off 2 and a shut-off time of 4. These are plain numbers
                ' stored as given; no unit is checked here.
                .WP_Heizgrenztemperatur = 15
                .WP_Baujahr = 2
                .WP_Baujahr_2026_Luft_Wasser = 3
                .WP_Baujahr_2026_alle_anderen = 1
                .WP_Warmeverteilsystem = 0
                .WP_Eigenschaften_Flaechenheizung = 0
                .WP_Verlegeabstand = 20
                .WP_Wassergehalt = 10
                .WP_Betriebsmodus = 0
                ' The bivalence value is the only negative default in this block. Note that it
                ' lies below the shut-off value of 2.
                .WP_Bivalenztemperatur = -2
                .WP_Abschalttemperatur = 2
                .WP_EVU_Abschaltzeit = 4
                .WP_Heizleistung_Aktiv = False
                .WP_Heizleistung = 0
                .EE2024_Aktiv_Solaranlage = False
                .EE2024_Heizwaermeerzeuger_Solaranlage = 0
                .EE2024_Energietraeger_Solaranlage = 0
                .EE2024_Zuordnung_Solaranlage = 0
                .EE2024_Aktiv_Waermeerzeuger = False
                .EE2024_Heizwaermeerzeuger_Waermeerzeuger = 0
                .EE2024_Energietraeger_Waermeerzeuger = 0
                .EE2024_Zuordnung_Waermeerzeuger = 2
                .EE2024_Energietraeger_Anteil_Waermeerzeuger = 100

                ' Ergebnisse
                '***********
                .Referenzanlage = 1
                .Flaeche = 0
            End With
        Next

        ' Names element 1 only when the range starts at 1; the same rule and the same edge case
        ' apply as in the hot water routine.
        If von = 1 Then
            With VB_Heizung(1)
                .Bezeichnung = "Heizungsbereich 1"
                .Aktiv = True
            End With
        End If
    End Sub


    ''' <summary>
    ''' Resets air handling records von through bis and names record 1 when the range starts at 1.
    ''' </summary>
    Public Sub Variablen_Anlage_Luftaufbereitung_Neu(ByVal von As Single, ByVal bis As Single)
        For i As Single = von To bis
            With VB_Luftaufbereitung(i)
                ' Allgemeines 
                '************
                .Bezeichnung = ""
                .Aktiv = True
                .Flaeche = 0
                .RLT_Anlagentyp = 1

                ' Luftbehandlung (Verteilung + Übergabe)
                '***************************************
                .RLT_Deckung_Kuehlleistung = 0
                ' Supply air temperature 18, heat recovery size 60 and the 70/55 temperature pair
                ' are fixed starting values. With the flags below, heat recovery, heating coil,
                ' cooling coil and humidifier all start out switched on.
                .Anlagenspezifische_Zulufttemperatur = 18
                .Feuchteanforderung = 1
                .Befeuchter_Typ = 1
                .WRG_Typ = 1
                .WRG_Groesse = 60
                .Waermerueckgewinnung_vorhanden = True
                .Heizregister_vorhanden = True
                .Auslegungstemperaturen = 0
                .Vorlauftemperatur = 70
                .Ruecklauftemperatur = 55
                .Kuehlregister_vorhanden = True ' E-Pass alt: EnEV 2014 = False
                .Befeuchter_vorhanden = True

                ' Wärmeerzeugung
                '***************
                .Energietraeger_h = 1 ' Heizung kann 18599 bzw. EnEV 2014 Optionsfeld erweitern
                .Energietraeger_c = 1
                .Energietraeger_m = 1

                ' Hilfsenergie
                '*************
                'Zuluftventilator
                .Zuluftventilator_vorhanden = True
                ' Supply and exhaust fans start with the same figures: 900 for pressure loss and
                ' 0.6 for efficiency.
                .Gesamtdruckverlust_Zuluft = 900
                .Gesamtwirkungsgrad_Zuluft = 0.6

                'Abluftventilatoren
                .Abluftventilator_vorhanden = True
                .Gesamtdruckverlust_Abluft = 900
                .Gesamtwirkungsgrad_Abluft = 0.6
                ' The power draw figures 1.6 and 1.25 are stored while both of their flags are
                ' False. The record therefore holds them alongside the pressure and efficiency
                ' figures, ready to use if a flag is switched on.
                .Leistungsaufnahme_Zuluft_vorhanden = False
                .Leistungsaufnahme_Zuluft = 1.6
                .Leistungsaufnahme_Abluft_vorhanden = False
                .Leistungsaufnahme_Abluft = 1.25

                'Übergabe
                .Nutzungsgrad_Uebergabe_Heizen = 0.9
                .Nutzungsgrad_Uebergabe_Kuehlen = 1

                ' Verteilungsanlagen Kältebereitstellung 
                '***************************************
                .Verteilung_Lage = 0
                .Verteilung_Oberflaeche = 0

                ' Ergebnisse
                '***********
                .Referenzanlage = 1

            End With
        Next

        ' Names element 1 only when the range starts at 1; elements above 1 keep the empty name
        ' set in the loop.
        If von = 1 Then
            With VB_Luftaufbereitung(1)
                .Bezeichnung = "Luftaufbereitungsbereich 1"
                .Aktiv = True
            End With
        End If
    End Sub


    ''' <summary>
    ''' Resets lighting records von through bis and names record 1 when the range starts at 1.
    ''' </summary>
    Public Sub Variablen_Anlage_Beleuchtung_Neu(ByVal von As Single, ByVal bis As Single)
        For i As Single = von To bis
            With VB_Beleuchtung(i)
                ' Allgemeines 
                '*************
                .Bezeichnung = ""
                .Aktiv = True
                .Flaeche = 0

                ' Allgemein
                '**********
                .Berechnungsart = 0
                .Bewertungsleistung = 0
                .Praesenzmelder = False
                .Kontrollsystem = 0

                ' BNDW 1
                '*******
                .Beleuchtungsart_1 = 0
                .Lampenart_1 = 0
                ' The first lighting group starts with a share of 100 and groups 2 and 3 with 0.
                ' The three shares therefore add up to 100 after a reset, with everything in group
                ' 1.
                .Anteil_1 = 100

                ' BNDW 2
                '*******
                .Beleuchtungsart_2 = 0
                .Lampenart_2 = 0
                .Anteil_2 = 0

                ' BNDW 3
                '*******
                .Beleuchtungsart_3 = 0
                .Lampenart_3 = 0
                .Anteil_3 = 0

                ' Ergebnisse
                '***********
                .Referenzanlage = 1
                ' Monthly distribution starts at 0.
                .Monatsverteilung = 0
            End With
        Next

        ' Names element 1 only when the range starts at 1.
        If von = 1 Then
            With VB_Beleuchtung(1)
                .Bezeichnung = "Beleuchtungsbereich 1"
                .Aktiv = True
            End With
        End If
    End Sub


    ''' <summary>
    ''' Resets cooling records von through bis and names record 1 when the range starts at 1. The
    ''' direct and indirect fields are set in pairs, and each pair gets its own default.
    ''' </summary>
    Public Sub Variablen_Anlage_Klima_Neu(ByVal von As Single, ByVal bis As Single)
        For i As Single = von To bis
            With VB_Klima(i)
                ' Allgemeines 
                '************
                .Bezeichnung = ""
                .Aktiv = True
                .Flaeche = 0
                .Kuehlsystem_Art = 0

                ' Kälteerzeugung 
                '***************
                .Kaeltemaschine_Art_Direkt = 3
                .Kaeltemaschine_Art_Indirekt = 7

                ' Kälteverteilung 
                '**************
                .Uebergabe_Verteilung_Kaeltesystem = 5
                .Uebergabe_Art = 2
                ' Part-load control defaults differ the same way: 14 for the direct path and 1 for
                ' the indirect path.
                .Teillastregelung_Direkt = 14
                .Teillastregelung_Indirekt = 1

                ' Hilfsenergie 
                '*************
                .Kuehlwassereintritt_Direkt = 0
                .Kuehlwassereintritt_Indirekt = 0
                .Kaeltemittel_Direkt = 0
                .Kaeltemittel_Indirekt = 0
                .Kuehlwasser_Ein_Austritt_Direkt = 0
                .Kuehlwasser_Ein_Austritt_Indirekt = 0
                .Kaltwasseraustrittstemperatur_Direkt = 0
                .Kaltwasseraustrittstemperatur_Indirekt = 0
                .Heizmedientemperatur_Indirekt = 0

                ' Hydraulische Einbindung 
                '************************
                .Betriebsart_Pumpen = 0
                .Betriebszeit_Pumpen = 0
                .Kreislauf_Direkt = 0
                .Kreislauf_Indirekt = 0
                .Baujahr = 0
                .Erzeuger_Zone = 0
                .Adaption_Pumpen = 0
                .Hydraulischer_Abgleich = 0
                .Ueberstromeinrichtung = 0
                .Hydraulische_Entkopplung = 0
                .Pumpe_Neu_Altbau = 0

                ' Druckverluste
                '**************
                .Druckverluste_Erzeuger = 0
                .Druckverluste_Verbraucher = 0
                .Druckverluste_Uebergabe = 0
                .Druckverluste_Uebergabeart = 0
                .Druckverluste_Kuehlturm = 0
                .Druckverluste_Ventile = 0
                .Druckverluste_Regelventile = 0

                ' Kälteverteilung
                '****************
                .Temperaturspreizung = 4
                .Kaeltetraeger = 0

                ' Wasserbehandlung
                '*****************
                .WB_Kuehlsystem_Art = 0
                .WB_Gebaeudetyp_Waermeschutz = 1
                .WB_Erzeuger_Zone = 0
                .WB_Baujahr = 0
                ' The whole area starts as cooled, so the separate cooled-area value of 0 below is
                ' stored while this flag is True.
                .WB_gesamte_Flaeche_kuehlen = True
                .WB_Gekuehlte_Flaeche = 0
                .WB_Uebergabe_Art = 0
                .WB_Verteilung_Art = 0
                .WB_Lage_Verteilung = 0
                ' Active cooling starts at type code 5, while passive cooling starts at 0.
                .WB_Kaeltemaschine_Art_Aktive_Kuehlung = 5
                .WB_Regelung_Aktive_Kuehlung = 0
                .WB_Kaeltemaschine_Art_Passive_Kuehlung = 0
                .WB_Nennkaelteleistung = 0
                .WB_Verteilung_Pumpe_vorhanden = False
                .WB_Verteilung_Pumpenleistung = 0
                .WB_Verteilung_Ventilator_vorhanden = False
                .WB_Verteilung_Ventilatorleistung = 0
                .WB_Erzeugung_Aktiv_Regelung_vorhanden = False
                .WB_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit = 0
                .WB_Erzeugung_Aktiv_Regelung_Leistung_Standby = 0
                .WB_Erzeuger_Aktiv_Pumpe_vorhanden = False
                .WB_Erzeuger_Aktiv_Pumpenleistung = 0
                .WB_Erzeugung_Passiv_Regelung_vorhanden = False
                .WB_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit = 0
                .WB_Erzeugung_Passiv_Regelung_Leistung_Standby = 0
                .WB_Erzeuger_Passiv_Pumpe_vorhanden = False
                .WB_Erzeuger_Passiv_Pumpenleistung = 0
                .WB_Erzeuger_Passiv_Ventilator_vorhanden = False
                .WB_Erzeuger_Passiv_Ventilatorleistung = 0
                ' Air change for the passive path starts at 60. Every other power and leistung
                ' value in this block starts at 0 with its flag False.
                .WB_Erzeuger_Passiv_Anlagenluftwechsel = 60

                ' Ergebnisse
                '************
                .Referenzanlage = 1

            End With
        Next

        ' Names element 1 only when the range starts at 1.
        If von = 1 Then
            With VB_Klima(1)
                .Bezeichnung = "Klimabereich 1"
                .Aktiv = True
            End With
        End If
    End Sub


    ''' <summary>
    ''' Resets records von through bis, but sets only the name, the active flag and the area. Any
    ''' other fields in these elements keep their previous values across the reset.
    ''' </summary>
    Public Sub Variablen_Anlage_KWK_Neu(ByVal von As Single, ByVal bis As Single)
        For i As Single = von To bis
            With VB_KWK(i)
                ' Allgemeines 
                '************
                .Bezeichnung = ""
                .Aktiv = True
                .Flaeche = 0

            End With
        Next

        ' Names element 1 only when the range starts at 1, as the other routines do.
        If von = 1 Then
            With VB_KWK(1)
                .Bezeichnung = "KWK Bereich 1"
                .Aktiv = True

            End With
        End If
    End Sub


    ''' <summary>
    ''' Resets dwelling ventilation records von through bis and names record 1 when the range starts
    ''' at 1. The values match the four presets except for the air change value.
    ''' </summary>
    Public Sub Variablen_Anlage_Wohnungslueftung_Neu(ByVal von As Single, ByVal bis As Single)
        For i As Single = von To bis
            With VB_Wohnungslueftung(i)
                ' Allgemeines 
                '************
                .Bezeichnung = ""
                .Aktiv = True
                .WLA_Anlagentyp = 1
                .WLA_1_Ventilatortyp = 2
                .WLA_1_Betriebsart = 1
                .WLA_1_Baujahr = 2
                ' The per-area default air change is 0.66, where the presets above store 0.
                .n_exch_mth = 0.66
                .Anteil_Gesamtvolumen = 100
                .Flaeche = 0

            End With
        Next

        ' Names element 1 only when the range starts at 1. As in the other routines, a call with
        ' bis below 1 names element 1 without resetting it.
        If von = 1 Then
            With VB_Wohnungslueftung(1)
                .Bezeichnung = "Wohnungslueftungsbereich 1"
                .Aktiv = True

            End With
        End If
    End Sub


End Module
