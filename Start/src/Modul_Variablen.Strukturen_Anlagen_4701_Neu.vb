' Sets default values for residential building data: hot-water, ventilation and air-conditioning
' variants, their reference-building counterparts, and the rooms of the summer heat-protection
' check. It also declares the structures that hold output-section flags, registration flags and
' program and version settings. Each reset routine takes an index range (von to bis) and an
' Erststart flag. When Erststart is True, the routine first re-dimensions the shared arrays in
' VB_Allgemein or VB_Sommerlicher_Waermeschutz and then writes defaults into the requested
' elements. A first call with Erststart True must therefore come before any call with False, and
' bis must stay within the sizes created then.
Option Strict Off
Option Explicit On

Imports Constants

Imports DLL_Structure.Class_Structure


Partial Module Modul_Variablen

    'Anzahl der durchzurechnenden Varianten (Liste)

    'Sommerlicher Waermeschutz Raum

    Public Structure VarAusdruck
        ''' <summary>
        ''' One Boolean per output section. An instance lives inside VarVersion.Ausdruck, so every
        ''' flag starts as False until code sets it, because structure fields take their type's
        ''' default.
        ''' </summary>
        Dim Deckblatt As Boolean
        Dim Vorbemerkung As Boolean
        Dim Projektdaten As Boolean
        Dim Ergebnisse As Boolean
        Dim Ergebnisgrafiken As Boolean
        Dim Strom_P5 As Boolean
        Dim EEWarmeG As Boolean
        Dim Zonen_Uebersicht As Boolean
        Dim Zonen_Detail As Boolean
        Dim Bauteilaufbauten_Uebersicht As Boolean
        Dim Bauteile_Uebersicht As Boolean
        Dim Bauteile_Detail As Boolean
        Dim Beleuchtung As Boolean
        Dim Lueftung As Boolean
        Dim Warmwasser As Boolean
        Dim Heizung As Boolean
        Dim Klima As Boolean
        Dim Nutzungsrandbedingungen As Boolean
        Dim Sommerlicher_Waermeschutz As Boolean
        Dim Uebersicht_der_Normen As Boolean
        Dim Bauteilnachweis As Boolean
        Dim Mindestwaermeschutz As Boolean
        Dim Energieausweis As Boolean
    End Structure

    ''' <summary>
    ''' Boolean flags embedded by value in VarVersion.Registrierung. Like VarAusdruck, all of them
    ''' start as False in a new VarVersion.
    ''' </summary>
    Public Structure VarRegistrierung
        Dim Bauteil_Wintergarten As Boolean
        Dim Bauteil_TWD As Boolean
        Dim Bauteil_CAD As Boolean
        Dim Versorgungsbereich_Warmwasser As Boolean
        Dim Versorgungsbereich_Heizung As Boolean
        Dim Versorgungsbereich_Beleuchtung As Boolean
        Dim Versorgungsbereich_Luftaufbereitung As Boolean
        Dim Versorgungsbereich_Klima As Boolean
        Dim Versorgungsbereich_KWK As Boolean
        Dim Versorgungsbereich_Wohnungslueftung As Boolean
        Dim Sommerlicher_Waermeschutz As Boolean
        Dim Demo As Boolean
        Dim Demo_ISFP As Boolean
        Dim Studentenlizenz As Boolean
        Dim Englisch As Boolean
        Dim Franzoesisch As Boolean
        Dim Spanisch As Boolean
        Dim Polnisch As Boolean
        Dim Russisch As Boolean
    End Structure

    ''' <summary>
    ''' Groups version, licence, display and path settings in one value type. Assigning a VarVersion
    ''' to another variable copies the nested VarRegistrierung and VarAusdruck structures along with
    ''' it. String fields start as Nothing, not as an empty string, until assigned.
    ''' </summary>
    Public Structure VarVersion
        Dim Typ As Single
        Dim Enddatum As Date
        Dim fuer_welche_GEG As Integer
        Dim Entwicklung As Boolean
        Dim Hersteller As Single
        Dim Herstellername As String
        Dim Programmname As String
        Dim Versionsnummer As String
        Dim Schnittstellennummer As Integer
        Dim Light As Boolean
        Dim Style As Single
        Dim Optik As Single
        Dim Kennung As String
        Dim Lizenznummer As String
        Dim Lizenzname As String
        ''' <summary>
        ''' Form is a reference type, so every copy of a VarVersion points to the same form object
        ''' rather than to a copy of it.
        ''' </summary>
        Dim Masterformular As Form
        Dim Masterformular_Nummer As Integer
        Dim MDI_Breite As Single
        Dim Registrierung As VarRegistrierung
        Dim Ausdruck As VarAusdruck
        Dim Onlineberechnung As Boolean
        Dim Bildnummer As Single
        Dim Datendatei As String
        Dim DatendateiBackup As String
        Dim DatendateiBackupPfad As String
        Dim Hilfedatei As String
        Dim DatenPfadVorlagen As String
        Dim DatenPfadTemp As String
        Dim DatenPfadLizenz As String
        Dim DatenPfadEnergieausweis As String
        Dim DatenPfadDruckapplikation2016 As String
        Dim DatenPfadDruckapplikation2020 As String
        Dim DatenPfadDruckapplikation2023 As String
        Dim DatenPfadDruckapplikation2024 As String
        Dim DatenPfadDruckapplikation2025 As String
        Dim DatenPfadDruckapplikation2026 As String
        Dim Charttyp As Single
    End Structure

    ''' <summary>
    ''' Resets hot-water variants von..bis to defaults and rewrites both reference-building
    ''' hot-water variants. Because von, bis and i are Single and Option Strict is Off, i is
    ''' converted implicitly when used as an array index, so whole-number bounds are expected.
    ''' </summary>
    Public Sub Variablen_Anlage_Warmwasser_4701_Neu(ByVal von As Single, ByVal bis As Single, ByVal Erststart As Boolean)

        Dim i As Single

        ' ReDim without Preserve discards any existing contents. VB upper bounds are inclusive, so
        ' the project arrays get VB_Anzahl_Anlage_Warmwasser_4701 + 1 elements. The reference
        ' arrays get exactly two slots (0 and 1), one per reference variant written below. The
        ' result array Q_W is sized in parallel with its variant array.
        If Erststart = True Then
            ReDim VB_Allgemein.Wohnbau.Warmwasser(VB_Anzahl_Anlage_Warmwasser_4701)
            ReDim VB_Allgemein.Wohnbau.Warmwasser_Referenzgebaeude(1)
            ReDim VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_W(VB_Anzahl_Anlage_Warmwasser_4701)
            ReDim VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_W(1)
        End If


        ' Each element in the range is fully overwritten. Example: with von = 0 and bis = 2,
        ' element 0 becomes "Grundvariante" with share 100, while elements 1 and 2 get an empty
        ' name and share 0. A range that starts at 0 therefore leaves the shares summing to 100.
        For i = von To bis
            With VB_Allgemein.Wohnbau.Warmwasser(i)
                If i = 0 Then
                    .Bezeichnung = "Grundvariante"
                    ' The base variant alone carries the whole share; additional variants start at
                    ' zero.
                    .q_tw_Anteil = 100
                Else
                    .Bezeichnung = ""
                    .q_tw_Anteil = 0
                End If
                .q_tw_d_verfahren = 0
                .q_tw_d_system = 0
                .q_tw_d_Zirkulation = 0
                .q_tw_d_thermischer_huelle = 1
                .q_tw_d_Installationswand = True
                .q_tw_d_system_pro_Strang = 0
                .q_tw_d_Bestand_Verteilsysteme_V = 0
                .q_tw_d_Bestand_Verteilsysteme_S = 0
                .q_tw_d_Bestand_Verteilsysteme_SL = 0
                .q_tw_d_Hersteller_Verlust = 0
                .q_tw_d_Hersteller_Gutschrift = 0
                .q_tw_d_Hersteller_Hilfsenergie = 0
                .q_tw_d_Detailwert_Leistungsaufnahme = 0
                .q_tw_d_Detailwert_Laufzeit = 0
                .q_tw_d_Detailwert_Horizontal_Laenge = 0
                .q_tw_d_Detailwert_Horizontal_Waermedurchgangskoeffizient = 0
                .q_tw_d_Detailwert_Horizontal_Umgebungstemperatur = 0
                .q_tw_d_Detailwert_Horizontal_Waermeverlustfaktor = 0
                .q_tw_d_Detailwert_Strangleitung_Laenge = 0
                .q_tw_d_Detailwert_Strangleitung_Waermedurchgangskoeffizient = 0
                .q_tw_d_Detailwert_Strangleitung_Umgebungstemperatur = 0
                .q_tw_d_Detailwert_Strangleitung_Waermeverlustfaktor = 0
                .q_tw_d_Detailwert_Stichleitung_Laenge = 0
                .q_tw_d_Detailwert_Stichleitung_Waermedurchgangskoeffizient = 0
                .q_tw_d_Detailwert_Stichleitung_Umgebungstemperatur = 0
                .q_tw_d_Detailwert_Stichleitung_Waermeverlustfaktor = 0
                ' Each Detailwert value has a matching Check flag. Every Check flag is reset to
                ' False, alongside its value, in this block.
                .q_tw_d_Detailwert_Check_Leistungsaufnahme = False
                .q_tw_d_Detailwert_Check_Laufzeit = False
                .q_tw_d_Detailwert_Check_Horizontal_Laenge = False
                .q_tw_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient = False
                .q_tw_d_Detailwert_Check_Horizontal_Umgebungstemperatur = False
                .q_tw_d_Detailwert_Check_Horizontal_Waermeverlustfaktor = False
                .q_tw_d_Detailwert_Check_Strangleitung_Laenge = False
                .q_tw_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient = False
                .q_tw_d_Detailwert_Check_Strangleitung_Umgebungstemperatur = False
                .q_tw_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor = False
                .q_tw_d_Detailwert_Check_Stichleitung_Laenge = False
                .q_tw_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient = False
                .q_tw_d_Detailwert_Check_Stichleitung_Umgebungstemperatur = False
                .q_tw_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor = False
                ' The no-storage flag starts as True, although the storage type, envelope and
                ' reheating fields below are still given values.
                .q_tw_s_kein_Speicher = True
                .q_tw_s_verfahren = 0
                .q_tw_s_Speicherart = 4
                .q_tw_s_thermischer_huelle = 1
                .q_tw_s_Nachheizung = 0
                .q_tw_s_Hersteller_Verlust = 0
                .q_tw_s_Hersteller_Gutschrift = 0
                .q_tw_s_Hersteller_Hilfsenergie = 0
                .q_tw_s_Detailwert_Bezeichnung = ""
                .q_tw_s_Detailwert_Bereitschaftswaermeverlust = 0
                .q_tw_s_Detailwert_Speicherinhalt_Hauptteil = 0
                .q_tw_s_Detailwert_Speicherinhalt_Solarteil = 0
                .q_tw_s_Detailwert_Nennleistungsaufnahme_Pumpe = 0
                .q_tw_s_Detailwert_Check_Bereitschaftswaermeverlust = False
                .q_tw_s_Detailwert_Check_Speicherinhalt_Hauptteil = False
                .q_tw_s_Detailwert_Check_Speicherinhalt_Solarteil = False
                .q_tw_s_Detailwert_Check_Nennleistungsaufnahme_Pumpe = False
                ' The three generator slots are configured independently: generator code,
                ' energy-carrier code, manufacturer coverage, effort factor, auxiliary energy and
                ' energy carrier are set per slot 1 to 3.
                .q_tw_g_verfahren = 0
                .q_tw_g_Erzeuger_1 = 18
                .q_tw_g_Erzeuger_2 = 1
                .q_tw_g_Erzeuger_3 = 0
                .q_tw_g_Energietraeger_1 = 0
                .q_tw_g_Energietraeger_2 = 11
                .q_tw_g_Energietraeger_3 = 10
                .q_tw_g_Hersteller_Deckungsgrad_1 = 0
                .q_tw_g_Hersteller_Deckungsgrad_2 = 0
                .q_tw_g_Hersteller_Deckungsgrad_3 = 0
                .q_tw_g_Hersteller_Aufwandszahl_1 = 0
                .q_tw_g_Hersteller_Aufwandszahl_2 = 0
                .q_tw_g_Hersteller_Aufwandszahl_3 = 0
                .q_tw_g_Hersteller_Hilfsenergie_1 = 0
                .q_tw_g_Hersteller_Hilfsenergie_2 = 0
                .q_tw_g_Hersteller_Hilfsenergie_3 = 0
                .q_tw_g_Hersteller_Energietraeger_1 = 0
                .q_tw_g_Hersteller_Energietraeger_2 = 0
                .q_tw_g_Hersteller_Energietraeger_3 = 0
                .q_tw_g_Erz_2_Art = 0
                .q_tw_g_Erz_2_Kollektortyp = 0
                .q_tw_g_Erz_2_Neigung = 30
                .q_tw_g_Erz_2_Ausrichtung = -20
                ' Detail values for generator 1 start mostly at 0. A few start non-zero (82,
                ' 4.3478, 3.8, 50), and all of their Check flags are False.
                .q_tw_g_Erz_1_Detailwert_Bezeichnung = ""
                .q_tw_g_Erz_1_Detailwert_Kesselnennwaermeleistung = 0
                .q_tw_g_Erz_1_Detailwert_Kesselwirkungsgrad = 0
                .q_tw_g_Erz_1_Detailwert_Bereitschaftswaermeverlust = 0
                .q_tw_g_Erz_1_Detailwert_Kesselleistungsaufnahme = 0
                .q_tw_g_Erz_1_Detailwert_Erzeugerwirkungsgrad = 82
                .q_tw_g_Erz_1_Detailwert_Jahresarbeitszahl = 4.3478
                .q_tw_g_Erz_1_Detailwert_Leistungszahl = 3.8
                .q_tw_g_Erz_1_Detailwert_Bezugswassertemperatur = 50
                .q_tw_g_Erz_1_Detailwert_Check_Kesselnennwaermeleistung = False
                .q_tw_g_Erz_1_Detailwert_Check_Kesselwirkungsgrad = False
                .q_tw_g_Erz_1_Detailwert_Check_Bereitschaftswaermeverlust = False
                .q_tw_g_Erz_1_Detailwert_Check_Kesselleistungsaufnahme = False
                .q_tw_g_Erz_1_Detailwert_Check_Erzeugerwirkungsgrad = False
                .q_tw_g_Erz_1_Detailwert_Check_Jahresarbeitszahl = False
                .q_tw_g_Erz_1_Detailwert_Check_Leistungszahl = False
                .q_tw_g_Erz_1_Detailwert_Check_Bezugswassertemperatur = False
                ' Generator 2 detail values, with pipe length preset to 40 and the rest zeroed.
                .q_tw_g_Erz_2_Detailwert_Bezeichnung = ""
                .q_tw_g_Erz_2_Detailwert_Kollektorflaeche = 0
                .q_tw_g_Erz_2_Detailwert_Rohrlaenge = 40
                .q_tw_g_Erz_2_Detailwert_Konversionsfaktor = 0
                .q_tw_g_Erz_2_Detailwert_Koeffizient_k1 = 0
                .q_tw_g_Erz_2_Detailwert_Koeffizient_k2 = 0
                .q_tw_g_Erz_2_Detailwert_Waermekapazitaet = 0
                .q_tw_g_Erz_2_Detailwert_Einstrahlk_IAM_50 = 0
                .q_tw_g_Erz_2_Detailwert_Check_Kollektorflaeche = False
                .q_tw_g_Erz_2_Detailwert_Check_Rohrlaenge = False
                .q_tw_g_Erz_2_Detailwert_Check_Konversionsfaktor = False
                .q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k1 = False
                .q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k2 = False
                .q_tw_g_Erz_2_Detailwert_Check_Waermekapazitaet = False
                .q_tw_g_Erz_2_Detailwert_Check_Einstrahlk_IAM_50 = False
                ' Generator 3 has a single detail value with its own Check flag.
                .q_tw_g_Erz_3_Detailwert_Deckungsanteil = 0.05
                .q_tw_g_Erz_3_Detailwert_Check_Deckungsanteil = False
            End With
        Next i
        ' This loop ignores i and rewrites the fixed slots 0 and 1, so repeating it for every i
        ' gives the same result as running it once. If von > bis, neither loop runs, and both the
        ' project and the reference entries keep their previous contents.
        For i = von To bis

            ' Only a subset of fields is set for reference slot 0. Its Hersteller and Detailwert
            ' fields are not touched here and keep whatever they held, which after the ReDim are
            ' type defaults.
            With VB_Allgemein.Wohnbau.Warmwasser_Referenzgebaeude(0)
                .Bezeichnung = "Referenzvariante"
                .q_tw_Anteil = 100
                .q_tw_d_verfahren = 0
                .q_tw_d_system = 0
                .q_tw_d_Zirkulation = 0
                .q_tw_d_thermischer_huelle = 1
                .q_tw_d_Installationswand = True
                .q_tw_d_system_pro_Strang = 0
                .q_tw_s_kein_Speicher = True
                .q_tw_s_verfahren = 0
                .q_tw_s_Speicherart = 4
                .q_tw_s_thermischer_huelle = 1
                .q_tw_s_Nachheizung = 0
                .q_tw_g_verfahren = 0
                .q_tw_g_Erzeuger_1 = 18
                .q_tw_g_Erzeuger_2 = 1
                .q_tw_g_Erzeuger_3 = 0
                ' Differs from the project default in one field: energy carrier 1 is 1 here but 0
                ' in the project variants.
                .q_tw_g_Energietraeger_1 = 1

                .q_tw_g_Energietraeger_2 = 11
                .q_tw_g_Energietraeger_3 = 10
                .q_tw_g_Erz_2_Art = 0
                .q_tw_g_Erz_2_Kollektortyp = 0
                .q_tw_g_Erz_2_Neigung = 30
                .q_tw_g_Erz_2_Ausrichtung = -20

            End With

            ' Slot 1 needs the two-slot reference array created on first start. Compared with slot
            ' 0, it changes the distribution system, envelope, installation-wall, storage,
            ' generator 1 and energy-carrier 1 settings.
            With VB_Allgemein.Wohnbau.Warmwasser_Referenzgebaeude(1)
                .Bezeichnung = "Referenzvariante mit Strom"
                .q_tw_Anteil = 100
                .q_tw_d_verfahren = 0
                .q_tw_d_system = 1
                .q_tw_d_Zirkulation = 0
                .q_tw_d_thermischer_huelle = 0
                .q_tw_d_Installationswand = False
                .q_tw_d_system_pro_Strang = 0
                .q_tw_s_kein_Speicher = False
                .q_tw_s_verfahren = 0
                .q_tw_s_Speicherart = Enum_0_Nein_1_Ja.Nein ' nein
                .q_tw_s_thermischer_huelle = 0
                .q_tw_s_Nachheizung = 0
                .q_tw_g_verfahren = 0
                .q_tw_g_Erzeuger_1 = 16
                .q_tw_g_Erzeuger_2 = Enum_Warmwasser_Erzeuger_4701.keine
                .q_tw_g_Erzeuger_3 = 0
                .q_tw_g_Energietraeger_1 = 10
                .q_tw_g_Energietraeger_2 = 11
                .q_tw_g_Energietraeger_3 = 10
                .q_tw_g_Erz_2_Art = 0
                .q_tw_g_Erz_2_Kollektortyp = 0
                .q_tw_g_Erz_2_Neigung = 30
                .q_tw_g_Erz_2_Ausrichtung = -20

            End With

        Next i

    End Sub

    ''' <summary>
    ''' Resets ventilation variants von..bis and the single reference ventilation variant, following
    ''' the same pattern as the hot-water routine.
    ''' </summary>
    Public Sub Variablen_Anlage_Lueftung_4701_Neu(ByVal von As Single, ByVal bis As Single, ByVal Erststart As Boolean)

        Dim i As Single

        If Erststart = True Then

            ' Unlike the hot-water routine, the reference variant array has one slot (0).
            ' Ergebnisse_Referenzgebaeude.Q_V, however, is sized to the project variant count
            ' rather than to the reference count.
            ReDim VB_Allgemein.Wohnbau.Lueftung(VB_Anzahl_Anlage_Lueftung_4701)
            ReDim VB_Allgemein.Wohnbau.Lueftung_Referenzgebaeude(0)
            ReDim VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_V(VB_Anzahl_Anlage_Lueftung_4701)
            ReDim VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_V(VB_Anzahl_Anlage_Lueftung_4701)
        End If

        ' Element 0 is named "Grundvariante" with share 100; every other element in the range gets
        ' an empty name and share 0.
        For i = von To bis
            With VB_Allgemein.Wohnbau.Lueftung(i)

                If i = 0 Then
                    .Bezeichnung = "Grundvariante"
                    .q_l_Anteil = 100
                Else
                    .Bezeichnung = ""
                    .q_l_Anteil = 0
                End If

                .q_l_verfahren = Enum_Lueftung_Verfahren.Standard_Verfahren
                .q_l_Abluftanlage = False
                .q_l_WRG = False
                .q_l_WP = False
                .q_l_HR = False
                ' Both the selection value and a detailed number are set for the air exchange and
                ' the heat provision, so the detailed fields hold 0.4 and 0.6 rather than zero.
                .q_l_Anlagenluftwechsel = Enum_4701_Anlagenluftwechsel.Ohne_Angabe
                .q_l_Anlagenluftwechsel_Detailliert = 0.4
                .q_l_Waermebereitstellungsgrad = Enum_Bereitstellungsgrad_4701.Ohne_Angabe
                .q_l_Waermebereitstellungsgrad_Detailliert = 0.6
                .q_l_Versorgung = False
                .q_l_Ventilator = False
                .q_l_Auslegungstemperatur = False
                .q_l_Waermeverlust = False
                .q_l_Anordnung = False
                .q_l_Regelung = False
                .q_l_WP_Typ = False
                ' Energy-carrier codes for the two generator types are preset to 10 and 1. The
                ' same pair is repeated below for the Hersteller variants.
                .q_L_g_Energietraeger_WP = 10
                .q_L_g_Energietraeger_HR = 1
                .q_l_Detail_Bezeichnung = ""
                ' Frost handling and the controller power flag start as True, with limit
                ' temperature -10 and fan values 1 and 0.48. Their Check flags start as False.
                .q_l_Detail_Frostbetrieb_beruecksichtigt = True
                .q_l_Detail_Schutz_Einfrieren = 0
                .q_l_Detail_Grenz_Temperatur = -10
                .q_l_Detail_Grenz_Temperatur_Check = False
                .q_l_Detail_Korrekturfaktor_Laufzeit_Ventilator = 1
                .q_l_Detail_Volumenbezogene_Ventilatorleistung = 0.48
                .q_l_Detail_Volumenbezogene_Ventilatorleistung_Check = False

                .q_l_Detail_Leistungsbedarf_Regelung_beruecksichtigt = True

                .q_l_Detail_Leistungsbedarf_Regelung = 0

                ' Manufacturer values under the q_, e_ and HE names are all reset to zero, except
                ' the two energy-carrier codes.
                .q_L_g_Hersteller_WRG = 0
                .q_L_g_Hersteller_WP = 0
                .q_L_g_Hersteller_HR = 0

                .e_L_g_Hersteller_WRG = 0
                .e_L_g_Hersteller_WP = 0
                .e_L_g_Hersteller_HR = 0
                .q_L_g_Hersteller_Energietraeger_WP = 10
                .q_L_g_Hersteller_Energietraeger_HR = 1
                .q_L_d_Hersteller = 0
                .q_L_ce_Hersteller = 0
                .q_h_n_Hersteller = 0


                .q_L_g_Hersteller_HE_WRG = 0
                .q_L_g_Hersteller_HE_WP = 0
                .q_L_g_Hersteller_HE_HR = 0
                .q_L_d_Hersteller_HE = 0
                .q_L_ce_Hersteller_HE = 0

                ' nA_Hersteller starts at 0.4, the same figure as
                ' q_l_Anlagenluftwechsel_Detailliert above.
                .fG_Hersteller = 0
                .nA_Hersteller = 0.4
                .FGT_Hersteller = 69.6

            End With
        Next i

        ' Like the hot-water routine, this loop rewrites the fixed slot 0 once per i, and it does
        ' nothing when von > bis. Apart from name and share, its only difference from the project
        ' default is q_l_Abluftanlage = True. The Hersteller fields of the reference entry are
        ' left untouched.
        For i = von To bis
            With VB_Allgemein.Wohnbau.Lueftung_Referenzgebaeude(0)
                .Bezeichnung = "Referenzvariante"
                .q_l_Anteil = 100
                .q_l_verfahren = Enum_Lueftung_Verfahren.Standard_Verfahren
                .q_l_Abluftanlage = True
                .q_l_WRG = False
                .q_l_WP = False
                .q_l_HR = False

                .q_l_Anlagenluftwechsel = Enum_4701_Anlagenluftwechsel.Ohne_Angabe
                .q_l_Anlagenluftwechsel_Detailliert = 0.4
                .q_l_Waermebereitstellungsgrad = Enum_Bereitstellungsgrad_4701.Ohne_Angabe
                .q_l_Waermebereitstellungsgrad_Detailliert = 0.6
                .q_l_Versorgung = False
                .q_l_Ventilator = False
                .q_l_Auslegungstemperatur = False
                .q_l_Waermeverlust = False
                .q_l_Anordnung = False
                .q_l_Regelung = False
                .q_l_WP_Typ = False
                .q_L_g_Energietraeger_WP = 10
                .q_L_g_Energietraeger_HR = 1

                .q_l_Detail_Bezeichnung = ""
                .q_l_Detail_Frostbetrieb_beruecksichtigt = True
                .q_l_Detail_Schutz_Einfrieren = Enum_0_Nein_1_Ja.Nein
                .q_l_Detail_Grenz_Temperatur = -10
                .q_l_Detail_Grenz_Temperatur_Check = False

                .q_l_Detail_Korrekturfaktor_Laufzeit_Ventilator = 1
                .q_l_Detail_Volumenbezogene_Ventilatorleistung = 0.48
                .q_l_Detail_Volumenbezogene_Ventilatorleistung_Check = False

                .q_l_Detail_Leistungsbedarf_Regelung_beruecksichtigt = True

                .q_l_Detail_Leistungsbedarf_Regelung = 0

            End With
        Next i

    End Sub

    ''' <summary>
    ''' Resets air-conditioning variants and the reference entry. On first start both arrays are
    ''' created with a single slot (index 0), so only von = bis = 0 stays in bounds unless other
    ''' code enlarges Klima.
    ''' </summary>
    Public Sub Variablen_Anlage_Klima_4701_Neu(ByVal von As Single, ByVal bis As Single, ByVal Erststart As Boolean)

        Dim i As Single

        If Erststart = True Then
            ReDim VB_Allgemein.Wohnbau.Klima(0)
            ReDim VB_Allgemein.Wohnbau.Klima_Referenzgebaeude(0)
        End If

        For i = von To bis
            ' Every element in the range is named "Grundvariante". There is no index-0 special
            ' case, unlike the hot-water and ventilation routines.
            With VB_Allgemein.Wohnbau.Klima(i)
                .Bezeichnung = "Grundvariante"
                .Klimaanlage_Art = 0
                .Gekuehlte_Nutzflaeche = 0
            End With
        Next i

        ' Outside the loop, so the reference entry is reset on every call, even when von > bis
        ' leaves the project range untouched.
        With VB_Allgemein.Wohnbau.Klima_Referenzgebaeude(0)
            .Bezeichnung = "Referenzvariante"
            .Klimaanlage_Art = 0
            .Gekuehlte_Nutzflaeche = 0
        End With

    End Sub

    ''' <summary>
    ''' Resets summer heat-protection rooms von..bis. On first start it also switches the feature
    ''' on, sets the climate region to 0 and builds the nested room, window and component arrays.
    ''' </summary>
    Public Sub Variablen_Sommerlicher_Waermeschutz_Neu(ByVal von As Single, ByVal bis As Single, ByVal Erststart As Boolean)

        Dim Raum As Single
        Dim Fenster As Single
        Dim Bauteil As Single

        If Erststart = True Then
            With VB_Sommerlicher_Waermeschutz
                .Aktiv = True
                .Klimaregion = 0
                ' Upper bounds are inclusive, so VB_Anzahl_Sommerlicher_Waermeschutz_Raum + 1
                ' rooms are created. Each room then gets its own window and component arrays,
                ' sized to the full configured counts. Without this inner loop, the per-room
                ' arrays would be Nothing and the reset below would fail.
                ReDim .Raum(VB_Anzahl_Sommerlicher_Waermeschutz_Raum)
                For Raum = 0 To VB_Anzahl_Sommerlicher_Waermeschutz_Raum
                    ReDim .Raum(Raum).Fenster(VB_Anzahl_Sommerlicher_Waermeschutz_Fenster)
                    ReDim .Raum(Raum).Bauteil(VB_Anzahl_Sommerlicher_Waermeschutz_Bauteil)
                Next Raum
            End With
        End If


        ' Only rooms in von..bis are reset. Within each of those rooms, however, every window and
        ' every component is reset across the full configured count, independent of the range.
        For Raum = von To bis
            With VB_Sommerlicher_Waermeschutz.Raum(Raum)
                .Aktiv = False
                .Bezeichnung = ""
                .Bemerkung = ""
                .Nachtlueftung = False
                .Grundflaeche = 0
                ' Each area is stored as a number and as a formula string. Both are reset together
                ' (0 and "0"), so text and value agree.
                .Formel_Grundflaeche = "0"
                .Aussenwandflaeche = 0

                .Formel_Aussenwandflaeche = "0"
                .Boden_Deckenflaeche = 0
                .Formel_Boden_Deckenflaeche = "0"
                .Sonnenschutzverglasung = False
                .Nachtlueftung_Typ_Auswahl = Enum_Nachtlueftung_Typ_Auswahl.Gekipptes_Fenster


                .Passive_Kuehlung_Aktiv = False

                For Fenster = 0 To VB_Anzahl_Sommerlicher_Waermeschutz_Fenster
                    .Fenster(Fenster).Aktiv = False
                    ' Names are one-based while indices are zero-based. Fenster = 0 gives "Fenster
                    ' 1", and Fenster = 2 gives "Fenster 3".
                    .Fenster(Fenster).Bezeichnung = "Fenster " & Fenster + 1
                    .Fenster(Fenster).Flaeche = 0
                    .Fenster(Fenster).Formel_Flaeche = 0
                    ' Each window starts with g-value 0.6 and tilt 90. Orientation and glazing
                    ' start as Ohne_Angabe, and the computed window values below start at 0.
                    .Fenster(Fenster).g_Wert = 0.6
                    .Fenster(Fenster).Himmelsrichtung = Enum_Himmelsrichtung.Ohne_Angabe
                    .Fenster(Fenster).Neigung = 90
                    .Fenster(Fenster).Sonnenschutz = False
                    .Fenster(Fenster).Verglasung = Enum_Verglasung.Ohne_Angabe
                    .Fenster(Fenster).Nutzerunabhaengig = False
                    .Fenster(Fenster).Fenster_g_total = 0
                    .Fenster(Fenster).Fenster_Fc = 0
                    .Fenster(Fenster).Fenster_S = 0
                Next Fenster
                ' The construction type and its selection are reset between the window and
                ' component loops. Both start at 0.
                .Bauart_Typ = 0
                .Bauart_Typ_Auswahl = 0

                ' Each component entry is deactivated with an empty name, zero area and zero
                ' Cwirk.
                For Bauteil = 0 To VB_Anzahl_Sommerlicher_Waermeschutz_Bauteil
                    .Bauteil(Bauteil).Aktiv = False
                    .Bauteil(Bauteil).Bezeichnung = ""
                    .Bauteil(Bauteil).Flaeche = 0
                    .Bauteil(Bauteil).Cwirk = 0
                Next Bauteil
                ' The evaluation results (total storage capacity, characteristic values and texts,
                ' S_vorh, S_zul and the fulfilment texts) are cleared. A reset room therefore
                ' carries no values from an earlier evaluation.
                .Gesamtspeicherfaehigkeit_Cwirk = 0
                .Auswertung_Bauart = ""
                .Kennwert_Bauart_Wert = 0
                .Kennwert_Bauart_Text = ""
                .Kennwert_Nachtlueftung_Wert = 0
                .Kennwert_Nachtlueftung_Text = ""
                .Kennwert_Sonnenschutzverglasung_Wert = 0
                .Kennwert_Sonnenschutzverglasung_Text = ""
                .Kennwert_Neigung_Wert = 0
                .Kennwert_Orientierung_Wert = 0
                .S_vorh = 0
                .S_zul = 0
                .S_Erfuellt = ""
                .S_Erfuellt_Lang = ""

            End With
        Next Raum

    End Sub

End Module
