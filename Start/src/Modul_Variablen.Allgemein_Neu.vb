''' <summary>
''' Holds two pieces of shared program state, VB_Version and VB_Allgemein, and four routines that
''' write starting values into VB_Allgemein for a new project. Each routine resets a different group
''' of members: the project header and contacts, the Wohnbau calculation with its photovoltaic
''' block, the Nichtwohnbau and Wohnbau_18599 blocks, and the certificate-related blocks. Only the
''' routines for the two calculation blocks read VB_Version.fuer_welche_GEG, so VB_Version has to
''' hold its final value before either of them runs. A routine overwrites only the members it names.
''' Any member a call does not touch keeps the value it held before, such as data from a project
''' that was open earlier. The routines share no other state, so they can be called in any order.
''' </summary>
Public Module Modul_Variablen
    'Versionsverwaltung
    Public VB_Version As VarVersion

    ''' <summary>
    ''' The single shared record that every routine here writes into, reached through nested With
    ''' blocks. Each routine resets only its own groups, so a partial reset leaves the remaining
    ''' groups unchanged.
    ''' </summary>
    Public VB_Allgemein As DLL_Structure.Class_Structure.VarAllgemein

    ''' <summary>
    ''' Resets the save name, the preliminary remark and the whole Projektadressen group. It touches
    ''' no calculation or certificate settings, so it works with the other three routines in any
    ''' order. The remark is stored as an RTF document holding one empty paragraph, not as plain
    ''' text, so an RTF control that loads it starts with no text but with formatting already
    ''' defined.
    ''' </summary>
    Public Sub Variablen_Allgemein_Neu()
        With VB_Allgemein
            'Speichername
            .Dateiname = ""

            'Vorbemerkung
            .Vorbemerkung = "{\rtf1\ansi\ansicpg1252\deff0\deflang1031{\fonttbl{\f0\fnil\fcharset0 Arial;}}\viewkind4\uc1\pard\fs24\par}"
            ' The print flag for the remark starts False, so the empty RTF remark is not marked
            ' for output.
            .Vorbemerkung_Ausdruck = False


            'Projektangaben
            With .Projektadressen
                ' Text fields start as empty strings rather than Nothing, so length checks and
                ' concatenation work on them without a null guard.
                .Bezeichnung = ""
                .Bauvorhaben = ""
                .Kurzbezeichnung = ""
                .Bearbeiter = ""
                .ProjektNr = ""
                ' The creation and edit dates are stored as strings and start empty. This routine
                ' does not stamp them with the current time, unlike the certificate routine, which
                ' uses Now.
                .Datum_Erstellt = ""
                .Datum_Bearbeitet = ""
                'Objekt
                .Objekt_Strasse = ""
                .Objekt_Hausnummer = ""
                .Objekt_PLZ = ""
                .Objekt_Ort = ""
                ' The federal-state index and its display text are stored as two separate fields
                ' and are set together here. To change the default you must edit both lines, or
                ' the index and the text will disagree.
                .Objekt_Bundesland = 0
                .Objekt_Bundesland_Text = "Baden-Württemberg"
                .Objekt_Gemarkung = ""
                .Objekt_Flurstueck = ""
                .Objekt_Gebaeudeteil = ""
                .Objekt_Bemerkung = ""
                ' The flag for the object remark starts False, alongside the empty remark text.
                .Objekt_Bemerkung_Start = False
                ' The photo path and its caption both start empty, so a new project carries no
                ' image reference.
                .Objekt_Foto = ""
                .Bild_Unterschrift = ""
                'Eigentümer
                .Eigentuemer_Name_1 = ""
                .Eigentuemer_Name_2 = ""
                .Eigentuemer_Strasse = ""
                .Eigentuemer_PLZ = ""
                .Eigentuemer_Ort = ""
                .Eigentuemer_Telefon = ""
                .Eigentuemer_Fax = ""
                .Eigentuemer_Handy = ""
                .Eigentuemer_Email = ""
                'Architekt
                .Architekt_Name_1 = ""
                .Architekt_Name_2 = ""
                .Architekt_Strasse = ""
                .Architekt_PLZ = ""
                .Architekt_Ort = ""
                .Architekt_Telefon = ""
                .Architekt_Fax = ""
                .Architekt_Handy = ""
                .Architekt_Email = ""

                'Fachplaner 1
                .Fachplaner_1_Bezeichnung = ""
                .Fachplaner_1_Name_1 = ""
                .Fachplaner_1_Name_2 = ""
                .Fachplaner_1_Strasse = ""
                .Fachplaner_1_PLZ = ""
                .Fachplaner_1_Ort = ""
                .Fachplaner_1_Telefon = ""
                .Fachplaner_1_Fax = ""
                .Fachplaner_1_Handy = ""
                .Fachplaner_1_Email = ""

                'Fachplaner 2
                .Fachplaner_2_Bezeichnung = ""
                .Fachplaner_2_Name_1 = ""
                .Fachplaner_2_Name_2 = ""
                .Fachplaner_2_Strasse = ""
                .Fachplaner_2_PLZ = ""
                .Fachplaner_2_Ort = ""
                .Fachplaner_2_Telefon = ""
                .Fachplaner_2_Fax = ""
                .Fachplaner_2_Handy = ""
                .Fachplaner_2_Email = ""
            End With
        End With
    End Sub

    ''' <summary>
    ''' Sets the Wohnbau calculation defaults and then the photovoltaic block. It reads
    ''' VB_Version.fuer_welche_GEG in two Select Case statements, so both Energiegesetz and
    ''' Foerderbedingungen depend on the version being set correctly beforehand.
    ''' </summary>
    Public Sub Variablen_Allgemein_4108_Neu()
        With VB_Allgemein
            ' Berechnungsgrundlage
            With .Wohnbau
                .Berechnungsverfahren = 0

                ' Energiegesetz belongs to Wohnbau_Allgemein, which sits beside Wohnbau rather
                ' than inside it, so the full VB_Allgemein path is needed within this With. There
                ' is no Case Else. A version value outside the four listed members therefore
                ' leaves Energiegesetz at whatever it held before the call.
                Select Case VB_Version.fuer_welche_GEG
                    Case VarVersion.Datum.Versionsdatum_2020
                        VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 8
                    Case VarVersion.Datum.Versionsdatum_2023
                        VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 10
                    Case VarVersion.Datum.Versionsdatum_2024
                        VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 12
                    Case VarVersion.Datum.Versionsdatum_2026
                        VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 14
                End Select

                'Gebäudetyp
                .Gebaeudetyp = 0

                'Wärmebrückenfaktor
                .Waermebrueckenfaktor = 2                 '1 = pauschaler Wert, 2 = differenzierter Wert
                ' The 0.1 belongs to the mode-2 setting on the line above. The same pair of
                ' defaults is written again in the Nichtwohnbau and Wohnbau_18599 blocks, so
                ' changing it means editing all three places.
                .Waermebrueckenfaktor_Wert = 0.1          'differenzierter Wert

                ' Zwischensummen
                .Bruttovolumen = 0
                ' Each quantity in this block follows one pattern: a main value, numbered
                ' sub-values, and a formula string for each sub-value. Here Bruttovolumen and its
                ' five slots all start at zero.
                .Bruttovolumen_1 = 0
                .Bruttovolumen_2 = 0
                .Bruttovolumen_3 = 0
                .Bruttovolumen_4 = 0
                .Bruttovolumen_5 = 0

                'Hinterlegte Formelberechnung
                .Bruttovolumen_Formel_1 = "0"
                .Bruttovolumen_Formel_2 = "0"
                .Bruttovolumen_Formel_3 = "0"
                .Bruttovolumen_Formel_4 = "0"
                .Bruttovolumen_Formel_5 = "0"

                'Nettovolumen
                .Nettovolumen = 0
                ' The Formelberechnung flags start False for every quantity that sets one. In this
                ' block those are Nettovolumen, Wohnflaeche, Sohlenumfang and Geschosshoehe.
                .Nettovolumen_Formelberechnung = False
                .Nettovolumen_1 = 0
                .Nettovolumen_2 = 0
                .Nettovolumen_3 = 0
                .Nettovolumen_4 = 0
                .Nettovolumen_5 = 0

                'Hinterlegte Formelberechnung
                .Nettovolumen_Formel_1 = "0"
                .Nettovolumen_Formel_2 = "0"
                .Nettovolumen_Formel_3 = "0"
                .Nettovolumen_Formel_4 = "0"
                .Nettovolumen_Formel_5 = "0"

                'Wohnflaeche
                .Wohnflaeche = 0
                .Wohnflaeche_Formelberechnung = False
                .Wohnflaeche_1 = 0
                .Wohnflaeche_2 = 0
                .Wohnflaeche_3 = 0
                .Wohnflaeche_4 = 0
                .Wohnflaeche_5 = 0

                'Hinterlegte Formelberechnung
                .Wohnflaeche_Formel_1 = "0"
                .Wohnflaeche_Formel_2 = "0"
                .Wohnflaeche_Formel_3 = "0"
                .Wohnflaeche_Formel_4 = "0"
                .Wohnflaeche_Formel_5 = "0"

                'Sohlenumfang
                .Sohlenumfang = 0
                .Sohlenumfang_Formelberechnung = False
                ' Sohlenumfang and Geschosshoehe each have only one numbered slot and one formula,
                ' instead of the five used for the volumes and the area.
                .Sohlenumfang_1 = 0
                .Sohlenumfang_Formel_1 = "0"

                'Geschosshöhe
                .Geschosshoehe = 2.6
                ' The main storey-height value above defaults to 2.6, while its single slot and
                ' formula start at zero. So the main value and the slot already differ in a new
                ' project.
                .Geschosshoehe_Formelberechnung = False
                .Geschosshoehe_1 = 0
                .Geschosshoehe_Formel_1 = "0"

                ' ANutz, the location, the airtightness test and the calculation occasion all
                ' start at index 0.
                .ANutz = 0
                'Standort des Gebäudes
                .GEOLage = 0
                'Dichtheitsprüfung
                .Dichtheitspruefung = 0
                'Anlass der Berechnung
                .Anlass_der_Berechnung = 0
                ' Anlass_der_Berechnung_Typ also starts at 0. The note below names 0 as the
                ' new-build case.
                .Anlass_der_Berechnung_Typ = 0
                '0 Neubau

                Select Case VB_Version.fuer_welche_GEG
                    Case VarVersion.Datum.Versionsdatum_2020
                        ' The Foerderbedingungen defaults are 6, 8, 9 and 10, in the order the
                        ' cases are listed. As with Energiegesetz above, a version that matches no
                        ' case leaves the previous value in place.
                        .Foerderbedingungen = 6
                    Case VarVersion.Datum.Versionsdatum_2023
                        .Foerderbedingungen = 8
                    Case VarVersion.Datum.Versionsdatum_2024
                        .Foerderbedingungen = 9
                    Case VarVersion.Datum.Versionsdatum_2026
                        .Foerderbedingungen = 10
                End Select
                ' All class flags for the funding conditions start False, whatever number
                ' Foerderbedingungen was given above.
                .Foerderbedingungen_EE_Klasse = False
                .Foerderbedingungen_NH_Klasse = False

                .Foerderbedingungen_Plus_Klasse = False

                .Warmwasserbereitung_Strom = False

                .Bauart = 0
                .Nachtabschaltung = False
                ' Night setback is off, but its hours are preset to 7. Switching the flag on
                ' therefore finds a value already in place.
                .Nachtabschaltung_Stunden = 7
                ' The two CWirk options each pair a flag with a value, and both pairs start as
                ' False and zero.
                .CWirk_NA = False
                .CWirk_NA_Wert = 0
                .CWirk = False
                .CWirk_Wert = 0
                .Be_Entlueftung = 0
                .Be_Entlueftung_Anteil = 0
                .Gebaeude_Vollgeschosse = False

                'Manuelle Eingabe
                .Manuell_Heizwaermebedarf_Wert = 0
                .Manuell_Heizwaermebedarf_Check = False
                .Manuell_Trinwasserwaermebedarf_Wert = 12.5
                .Manuell_Trinwasserwaermebedarf_Check = False
                .Manuell_Innentemperatur_Wert = 19
                .Manuell_Innentemperatur_Check = False
                .Manuell_Heizperiode_Neubau_Wert = 185
                .Manuell_Heizperiode_Neubau_Check = False
                .Manuell_Heizperiode_Bestand_Wert = 275
                .Manuell_Heizperiode_Bestand_Check = False

                .Manuell_Trinkwasserperiode_Wert = 350 'Öffentliche Wasserversorgung
                .Manuell_Trinkwasserperiode_Check = False
            End With

            'Photovoltaikanlage oder PV_Module
            VB_Allgemein.Strom_PV_Manuell = Nullnummer(0)

            ' Strom_PV_Manuell above and Strom_PV below are both filled by the same call,
            ' Nullnummer(0), rather than by a literal. They therefore share whatever that function
            ' returns for 0.
            With VB_Allgemein.Photovoltaikanlage
                'Photovoltaikanlage
                .Strom_PV = Nullnummer(0)

                'PV Planungsflächen
                .Aktiv = False
                .Bezeichnung = ""
                ' The planning area starts inactive, with no name and one storey.
                .Anzahl_Geschosse = 1

                ' Module area and peak power per module start at zero. Anything derived from them
                ' stays zero until the user enters values.
                .Flaeche_Modul = 0
                .Peakleistung_Modul = 0

                ' Only surface 1 starts with one module. Surfaces 2 and 3 start with zero modules
                ' but carry the same orientation (-5), tilt (30) and integration (0) as surface 1,
                ' so enabling one only needs a module count.
                .Anzahl_Module_1 = 1
                .Himmelsrichtung_1 = -5
                .Neigung_1 = 30
                .Gebaeudeintegration_1 = 0

                .Anzahl_Module_2 = 0
                .Himmelsrichtung_2 = -5
                .Neigung_2 = 30
                .Gebaeudeintegration_2 = 0

                .Anzahl_Module_3 = 0
                .Himmelsrichtung_3 = -5
                .Neigung_3 = 30
                .Gebaeudeintegration_3 = 0

                ' The cell type starts at 1, while the peak-power method, technology, settlement
                ' type and manual value all start at 0.
                .Zelltyp = 1
                .Berechnung_Peakleistung = 0
                .Technologie = 0
                .Art_Verrechnung = 0
                .Manuell_EE_PE = 0
                ' No storage is present, and the storage capacity starts at zero to match.
                .Speicher_vorhanden = False
                .Speicherleistung = 0
            End With
        End With
    End Sub

    ''' <summary>
    ''' Sets the Nichtwohnbau and Wohnbau_18599 defaults, both of which depend on
    ''' VB_Version.fuer_welche_GEG, and creates their renewable-heat arrays. Each array gets the
    ''' upper bounds VB_Anzahl_EE2024_Erzeuger and VB_Anzahl_EE2024_Energietraeger. VB bounds are
    ''' inclusive and start at 0, so bounds of 5 and 3 give 6 × 4 = 24 cells per array. ReDim
    ''' without Preserve throws away anything the arrays held before.
    ''' </summary>
    Public Sub Variablen_Allgemein_18599_Neu()
        With VB_Allgemein
            With .Nichtwohnbau

                ' One Select statement sets both the law index in Nichtwohnbau_Allgemein and
                ' Foerderbedingungen in Nichtwohnbau. The last two cases share Foerderbedingungen
                ' 6 and differ only in the law index, 12 versus 14. With no Case Else, an
                ' unmatched version leaves both fields unchanged.
                Select Case VB_Version.fuer_welche_GEG
                    Case VarVersion.Datum.Versionsdatum_2020
                        VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung = 8
                        .Foerderbedingungen = 1
                    Case VarVersion.Datum.Versionsdatum_2023
                        VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung = 10
                        .Foerderbedingungen = 3
                    Case VarVersion.Datum.Versionsdatum_2024
                        VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung = 12
                        .Foerderbedingungen = 6
                    Case VarVersion.Datum.Versionsdatum_2026
                        VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung = 14
                        .Foerderbedingungen = 6
                End Select

                'Anlass der Berechnung
                .Anlass_der_Berechnung = 0
                ' The occasion index and its type both start at 0, the same as in the Wohnbau
                ' block.
                .Anlass_der_Berechnung_Typ = 0

                ' The U-average option starts at 0.
                .U_Durchschnitt_Betrachtung = 0

                ' The non-residential block has WPB, KFN and KNN class flags but no Plus flag. All
                ' of its flags start False.
                .Foerderbedingungen_EE_Klasse = False
                .Foerderbedingungen_NH_Klasse = False

                .Foerderbedingungen_WPB_Klasse = False
                .Foerderbedingungen_KFN_Klasse = False
                .Foerderbedingungen_KNN_Klasse = False
                'Randbedingung Berechnungsart
                .Randbedingung_Berechnungsart = 0

                ' Anbau_P9_A4 starts False. The thermal-bridge pair on the next lines repeats the
                ' Wohnbau defaults.
                .Anbau_P9_A4 = False
                .Waermebrueckenfaktor = 2                 '1 = pauschaler Wert, 2 = differenzierter Wert
                .Waermebrueckenfaktor_Wert = 0.1          'differenzierter Wert
                ' The renewable-heat breakdown per generator and carrier that the assessment copies.
                ReDim .EE2024_Q_Solarthermie(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger), .EE2024_Q_w_Solarthermie(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger), _
                      .EE2024_Q_h_Solarthermie(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger), .EE2024_Q_c_Solarthermie(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger), _
                      .EE2024_Q_Waermeerzeuger(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger), .EE2024_Q_w_Waermeerzeuger(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger), _
                      .EE2024_Q_h_Waermeerzeuger(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger), .EE2024_Q_c_Waermeerzeuger(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger), _
                      .EE2024_Anteil_Solarthermie(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger), .EE2024_Anteil_w_Solarthermie(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger), _
                      .EE2024_Anteil_h_Solarthermie(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger), .EE2024_Anteil_Waermeerzeuger(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger), _
                      .EE2024_Anteil_w_Waermeerzeuger(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger), .EE2024_Anteil_h_Waermeerzeuger(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger)
            End With

            '--Gebäudetyp
            With .Wohnbau_18599
                'Anlass der Berechnung
                .Anlass_der_Berechnung = 0
                ' Wohnbau_18599 keeps its own occasion and Foerderbedingungen fields. These are
                ' separate from the Wohnbau fields set by the 4108 routine, so the two calculation
                ' paths do not share these defaults.
                .Anlass_der_Berechnung_Typ = 0

                ' The defaults are 6, 8, 11 and 11, in case order, so the last two versions get
                ' the same value. An unmatched version leaves the previous value in place.
                Select Case VB_Version.fuer_welche_GEG
                    Case VarVersion.Datum.Versionsdatum_2020
                        .Foerderbedingungen = 6
                    Case VarVersion.Datum.Versionsdatum_2023
                        .Foerderbedingungen = 8
                    Case VarVersion.Datum.Versionsdatum_2024
                        .Foerderbedingungen = 11
                    Case VarVersion.Datum.Versionsdatum_2026
                        .Foerderbedingungen = 11
                End Select

                ' This block has the Plus flag as well as the WPB, KFN and KNN flags, and all of
                ' them start False.
                .Foerderbedingungen_EE_Klasse = False
                .Foerderbedingungen_NH_Klasse = False

                .Foerderbedingungen_Plus_Klasse = False
                .Foerderbedingungen_WPB_Klasse = False
                .Foerderbedingungen_KFN_Klasse = False
                .Foerderbedingungen_KNN_Klasse = False
                'Randbedingung Berechnungsart
                '0 = Genauer Wert je Bauteil oder Bauteilgruppe (Anlage 1 zu Anhang 1 Nummer 1.2.1 Satz 4 Buchstabe a oder d GEG),
                '1 = Genauer Standardwert (Anlage 1 zu Anhang 1 Nummer 1.2.1 Satz 3 Buchstabe b und Satz 5 und 7 GEG)
                '2= Genauer Wert nach DIN EN 673 oder DIN EN 12664 (Anlage 1 zu Anhang 1 Nummer 1.2.1 Satz 4 Buchstabe b GEG) (NUR für Fenster und Türen)
                '5= Pauschale Werte bei bestehenden Fenstern und Außentüren (Anlage 10 zu Anlage 1 zu Anhang 1 Nummer 1.2.1 Satz 4 Buchstabe b GEG)Hinweis: Es dürfen höchstens 15 % der thermischen Hüllfläche (Summe der Fenster- und Türflächen) mit pauschalen U-Wert angesetzt werden.
                .Randbedingung_Berechnungsart = 0
                ' This is the third place where the thermal-bridge defaults 2 and 0.1 are written.
                ' Each block keeps its own copy.
                .Waermebrueckenfaktor = 2                 '1 = pauschaler Wert, 2 = differenzierter Wert
                .Waermebrueckenfaktor_Wert = 0.1          'differenzierter Wert
                .Gebaeudetyp = 0                        '0 = Wohngebäude 1 = Nichtwohngebäude
                ' The renewable-heat breakdown per generator and carrier that the assessment copies.
                ReDim .EE2024_Q_Solarthermie(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger), .EE2024_Q_w_Solarthermie(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger), _
                      .EE2024_Q_h_Solarthermie(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger), .EE2024_Q_c_Solarthermie(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger), _
                      .EE2024_Q_Waermeerzeuger(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger), .EE2024_Q_w_Waermeerzeuger(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger), _
                      .EE2024_Q_h_Waermeerzeuger(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger), .EE2024_Q_c_Waermeerzeuger(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger), _
                      .EE2024_Anteil_Solarthermie(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger), .EE2024_Anteil_w_Solarthermie(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger), _
                      .EE2024_Anteil_h_Solarthermie(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger), .EE2024_Anteil_Waermeerzeuger(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger), _
                      .EE2024_Anteil_w_Waermeerzeuger(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger), .EE2024_Anteil_h_Waermeerzeuger(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger)
            End With


        End With
    End Sub
    ''' <summary>
    ''' Fills the certificate block and the cost, requirement, renewable-energy, recommendation and
    ''' KfW blocks. It does not read VB_Version. It does read the system clock and a stored user
    ''' setting, so its result depends on when and where it runs.
    ''' </summary>
    Public Sub Variablen_Allgemein_Energieausweis_Neu()
        With VB_Allgemein
            With .Energieausweis
                .Rechtsstand_Grund = 0                          'Siehe Seite 4 Rechtsstand bis 01 11 2020 bzw. 26.03.2021 oder ab 01.01.2021 Rechtsstand_Grund = 0  1 = Energieausweis vor 01.01.2021 bzw. vor 26.03.2021

                'Externe Neuberechnung Energieausweis
                .Randbedingung_Gebaudeteil = 0                  '0 = Gesamtes Gebäude. Ganzes Gebäude oder Wohnung
                .Randbedingung_Anlass = 0                       '0 Neubau1 Bestand
                .Randbedingung_Gebaeudetyp = 1                  '1 Wohngebäude Abschnitt 4.1.4 Bestand
                .Randbedingung_Gebaeudetyp_freie_Definition = ""
                ' This display text comes from MySprache applied to a stored setting and is read
                ' at call time. The WB text two lines down is a fixed German literal, so the two
                ' texts are produced differently.
                .Randbedingung_Gebaeudetyp_Wert = MySprache(My.Settings.Beschriftung_Gebaeudetyp_2020_1)
                .Randbedingung_Gebaeudetyp_WB = 0
                ' The Gebaeudetyp WB index 0 is set alongside its fixed text. Changing one default
                ' means changing the other as well.
                .Randbedingung_Gebaeudetyp_WB_Wert = "freistehendes Einfamilienhaus"
                .Randbedingung_Datenerhebung = 1
                ' The building and plant construction years start at a fixed literal year, not the
                ' current one. The validity and issue dates below, by contrast, follow the clock.
                .Randbedingung_Baujahr_Gebaeude = 2021
                .Randbedingung_Baujahr_Anlage = 2021
                ' The climate construction year starts at 0, unlike the two construction years
                ' above.
                .Randbedingung_Baujahr_Klima = 0

                'm) Das Baujahr des Gebäudes
                .Randbedingung_Altersklasse_Gebaeude = 10
                'z. B. "bis 1900" , "1901-1914" "1901-1918", "1919-1948", "1949-1957",  "1954-1957
                .Randbedingung_Altersklasse_Gebaeude_Text = "ab 2016"
                'n) Das Baujahr der wesentlichen versorgungstechnischen Anlagen
                .Randbedingung_Altersklasse_Anlage = 10
                'z.B. "bis 1971", "1972-1983", "1984 bis 1994",
                '"1995 bis 1997", "1998 bis 2001", "2002 bis 2008" (gültig bis 31.12.2020)
                'oder
                '"1998 bis 2001",
                '"2002 bis 2008", "2009 bis 2015", "ab 2016" (gültig ab 01.01.2021)
                .Randbedingung_Altersklasse_Anlage_Text = "ab 2016"
                ' One dwelling unit is assumed. The KfW block sets its own dwelling count
                ' separately, also to 1.
                .Randbedingung_Anzahl_Wohneinheiten = 1
                ' Anbaugrad index 0 is paired with the text "freistehend", in the same
                ' index-plus-text pattern as the age classes above.
                .Randbedingung_Anbaugrad = 0
                .Randbedingung_Anbaugrad_Wert = "freistehend"
                ' Validity is calculated with DateAdd and DateInterval.Year as ten years after the
                ' moment of the call, time of day included. Ausstellungsdatum reads Now again on
                ' the next line, so the two values can differ by a few ticks.
                .Gueltig_bis = DateAdd(DateInterval.Year, 10, Now)
                .Ausstellungsdatum = Now
                ' The registration number starts as a fixed literal pattern, and its print flag is
                ' True.
                .Registriernummer = "AA-0000-000000000"
                .Registriernummer_drucken = True

                ' The three energy-carrier texts start empty.
                .Wesentliche_Energietraeger = ""
                .Wesentliche_Energietraeger_Heizung = ""
                .Wesentliche_Energietraeger_Warmwasser = ""

                ' The ventilation concept starts at index 0.
                .Lueftungskonzept = 0

                ' All Check_ flags in this group start False except Check_Weitere_Informationen,
                ' which starts True.
                .Check_alternative_Energien = False
                .Check_Heizung = False
                .Check_Lueftung = False
                .Check_Warmwasser = False
                .Check_Kuehlung = False
                .Check_Beleuchtung = False
                ' The renewable-energy and ventilation texts start empty, matching the False flags
                ' above.
                .Erneuerbare_Energien_Text = ""
                .Erneuerbare_Energien_Anwendung = ""
                .Lueftung_Text = ""
                .Check_Sommerlicher_WS = False
                .Check_Weitere_Informationen = True
                .Check_Vereinfachte_Datenaufnahme = False
                .Check_Innovationsklausel = False
                .Check_Quartierregelung = False

                .Angaben_erhaeltlich = "http://www.bbsr-energieeinsparung.de"
                .Postleitzahl = 80000

                ' The net floor area for Nichtwohnbau starts at zero.
                .Nettogrundflaeche_NWB = 0

                'Kühlung
                .Kuehlungsart_passive_kuehlung = False
                ' All four cooling kinds start False.
                .Kuehlungsart_Strom = False
                .Kuehlungsart_Waerme = False
                .Kuehlungsart_gelieferte_Kaelte = False
                'Klimaanlagen
                .Klimaanlage_keine_inspektionspflichtige_Anlage = True
                ' With the no-inspection flag True, the type starts at 0 and the count at 1. The
                ' inspection due date takes Now at call time.
                .Klimaanlage_Art = 0
                .Klimaanlage_Anzahl = 1
                .Klimaanlage_faelligkeit_Inspektion = Now
            End With

            ' Every component and plant cost starts at zero, including both Umlage entries.
            With .Investitionskosten
                'Bauteile
                .Bauteil_Wand = 0
                .Bauteil_Fenster = 0
                .Bauteil_Sohle = 0
                .Bauteil_Decke = 0
                .Bauteil_Dach = 0
                .Bauteil_Dachfenster = 0
                .Bauteil_Abseite = 0
                .Bauteil_Keller = 0
                .Bauteil_Umlage = 0

                'Anlage
                .Anlage_Warmwasser = 0
                .Anlage_Heizung = 0
                .Anlage_Lueftung = 0
                .Anlage_Klima = 0
                .Anlage_Beleuchtung = 0
                .Anlage_Umlage = 0
            End With

            With .EEWaermeG
                ' Every requirement flag, including each sub-item, starts False.
                .Anforderung_1 = False
                .Anforderung_1_1 = False
                .Anforderung_1_2 = False
                .Anforderung_2 = False
                .Anforderung_2_1 = False
                .Anforderung_2_2 = False
                .Anforderung_2_3 = False
                .Anforderung_3 = False
                .Anforderung_3_1 = False
                .Anforderung_3_1_1 = False
                .Anforderung_3_1_2 = False
                .Anforderung_3_1_3 = False
                .Anforderung_3_2 = False
                .Anforderung_3_3 = False
                .Anforderung_4 = False
                .Anforderung_4_1 = False
                .Anforderung_5 = False
                .Anforderung_6 = False
                .Anforderung_6_1 = False
                .Anforderung_7 = False

                ' The three Art and Anteil pairs start as empty text and zero. In the
                ' ErneuerbareEnergien block below, the Art fields are numeric instead.
                .Energieausweis_Art_1 = ""
                .Energieausweis_Art_2 = ""
                .Energieausweis_Art_3 = ""
                .Energieausweis_Anteil_1 = 0
                .Energieausweis_Anteil_2 = 0
                .Energieausweis_Anteil_3 = 0

                .Energieausweis_verschaerft_nach_7_1_2 = False          'nach GEG 7.1.2
                .Energieausweis_verschaerft_nach_8 = 0                  'nach GEG 8 Prozent
                ' The tightened primary-energy and HT values start at zero, together with the
                ' percentage above.
                .Energieausweis_PE_verschaerft = 0
                .Energieausweis_HT_verschaerft = 0                      'verschärfte
            End With

            'Erneuerbare Energien - Paragraph 49
            With .ErneuerbareEnergien
                ' The calculation type, both Art and Anteil pairs, and both fulfilment shares
                ' start at zero.
                .Berechnungsart = 0
                .Energieausweis_Art_1 = 0
                .Energieausweis_Art_2 = 0
                .Energieausweis_Anteil_1 = 0
                .Energieausweis_Anteil_2 = 0
                .Energieausweis_Pflichterfuellung_1 = 0
                .Energieausweis_Pflichterfuellung_2 = 0

                ' The tightening flags and limits under the different paragraphs all start as
                ' False or zero.
                .Energieausweis_verschaerft_nach_GEG_45_eingehalten = False
                .Energieausweis_verschaerft_nach_GEG_34_nicht_eingehalten = False
                .Energieausweis_verschaerft_nach_GEG_34 = 0
                .Energieausweis_Anforderung_nach_GEG_16_unterschritten = 0
                .Energieausweis_Anforderung_nach_GEG_19_unterschritten = 0
                .Energieausweis_spezifischer_Transmissionswaermeverlust_verschaerft = 0
                .Energieausweis_Anforderung_nach_GEG_52_Renovierung_eingehalten = False
                ' Every paragraph flag from 35 to 45, sub-items included, starts False.
                .Para_35 = False
                .Para_35_1 = False
                .Para_35_2 = False
                .Para_36 = False
                .Para_37 = False
                .Para_38 = False
                .Para_39 = False
                .Para_40 = False
                .Para_41 = False
                .Para_42 = False
                .Para_43 = False
                .Para_44 = False
                .Para_45 = False
                .Para_45_1 = False
            End With

            ' The block for Paragraph 65 sits beside the older ErneuerbareEnergien block, and both
            ' are reset in the same call.
            With .ErneuerbareEnergien_ab_2024
                'Paragraph 65 GEG
                .Art_der_Erfuellung = 0
                ' All fulfilment options start False, so a new project has none selected while
                ' Art_der_Erfuellung is 0.
                .Erfuellung_65_EE_Regel = False
                .Erfuellung_pauschal = False
                .Erfuellung_Berechnung = False
                .Erfuellung_ohne_65_EE_Regel = False

                ' The scope flags for heating, hot water and the transfer station all start False.
                .fuer_Heizung = False
                .fuer_Warmwasser = False
                .Hausuebergabestation = False

                ' Every generator-type flag starts False.
                .Waermepumpe = False
                .Stromdirektheizung = False
                .Solarthermische_Anlage = False
                .Heizungsanlage_Biomasse = False
                .Waermepumpe_Hybrid = False
                .Solarthermie_Hybrid = False
                .dezentrale_elektr_Warmwasser = False
                .weitere_Eintraege_in_der_Anlage = False

                'Textausdruck
                .Ergaenzende_Erlaeuterungen_EE = ""

                ' The Zusatz flags for additional systems all start False.
                .Zusatz_Waermepumpe = False
                .Zusatz_Solaranlage = False
                .Zusatz_Stromdirektheizung = False
                .Zusatz_Solarthermie_Hybridheizung = False
                .Zusatz_Waermepumpen_Hybridheizung = False

                ' ReDim with the upper bound CInt(VB_Anzahl_EE_Regel) creates indices 0 to n and
                ' discards any earlier entries. The loop fills only indices 1 to n, so index 0
                ' keeps the element type's default values. For example, n = 3 gives four slots,
                ' and slots 1, 2 and 3 are set. If n is 0, the loop does not run and only slot 0
                ' exists.
                ReDim .Angaben_erneuerbare_Energien_65EE_Regel(CInt(VB_Anzahl_EE_Regel))

                For i As Integer = 1 To CInt(VB_Anzahl_EE_Regel)
                    ' The Bauweise index and its text are cleared together, and so are the Art
                    ' index and its text on the next pair of lines.
                    .Angaben_erneuerbare_Energien_65EE_Regel(i).Waermeerzeuger_Bauweise_18599 = 0
                    .Angaben_erneuerbare_Energien_65EE_Regel(i).Waermeerzeuger_Bauweise_18599_Text = ""

                    .Angaben_erneuerbare_Energien_65EE_Regel(i).Art_der_Nutzung_erneuerbaren_Energie = 0
                    .Angaben_erneuerbare_Energien_65EE_Regel(i).Art_der_Nutzung_erneuerbaren_Energie_Text = ""

                    ' The coverage share and both fulfilment shares start at zero in every slot
                    ' the loop visits.
                    .Angaben_erneuerbare_Energien_65EE_Regel(i).Deckungsanteil = 0
                    .Angaben_erneuerbare_Energien_65EE_Regel(i).Anteil_der_Pflichterfuellung_Anlage = 0
                    .Angaben_erneuerbare_Energien_65EE_Regel(i).Anteil_der_Pflichterfuellung_Gesamt = 0
                Next
            End With

            'Modernisierungsempfehlungen
            ReDim .Modernisierungsempfehlungen(10)
            '10 Modernisierungsempfehlungen
            For i2 As Integer = 1 To 10
                ' The ReDim above creates eleven slots, 0 to 10, and drops any earlier
                ' recommendations. The loop fills slots 1 to 10, leaving slot 0 at its default
                ' values. Each filled slot starts at index 0 with the text "keine Maßnahme".
                .Modernisierungsempfehlungen(i2).Bauteile = 0
                .Modernisierungsempfehlungen(i2).Bauteile_Text = "keine Maßnahme"
                .Modernisierungsempfehlungen(i2).Beschreibung = ""
                ' The execution index 0 is written together with its text, so every slot shows a
                ' matching pair before the user makes a choice.
                .Modernisierungsempfehlungen(i2).Durchfuehrung = 0
                .Modernisierungsempfehlungen(i2).Durchfuehrung_Text = "größere Modernisierung"
                ' The payback and cost values start at zero for every filled slot.
                .Modernisierungsempfehlungen(i2).Amortisierung = 0
                .Modernisierungsempfehlungen(i2).Kosten = 0
            Next
            'KFW Ausstellung
            With .KfW
                ' The KfW address fields are plain strings of their own. They are not copied from
                ' Projektadressen here.
                .Strasseundhausnummer = ""
                .PLZ = ""
                .Ort = ""
                .Berechnungsart = 0
                .Bauart = 0
                .Gebaeudetyp = 0

                ' All building dimensions start at zero.
                .Gebaeudevolumen = 0
                .Gebaeudenutzflaeche = 0
                .Umfassungsflaeche = 0
                .Fensterflaeche = 0
                .Aussentuerflaeche = 0

                ' Effizienzhausniveau starts at 2, while the other indices in this block start at
                ' 0.
                .Effizienzhausniveau = 2

                ' The object and reference values for primary energy and transmission loss all
                ' start at zero.
                .Jahresprimaerenergiebedarf_Objekt = 0
                .Jahresprimaerenergiebedarf_Referenz = 0
                .Transmissionswaermeverlust_Objekt = 0
                .Transmissionswaermeverlust_Referenz = 0


                ' The three savings figures start at zero.
                .Einsparungen_Endenergie = 0
                .Einsparungen_Primaerenergie = 0
                .Einsparungen_CO2 = 0

                ' The thermal-bridge approach here uses two numeric fields, starting at 1 and 0,
                ' rather than the single mode index used in the calculation blocks.
                .Waermebrueckenansatz_Pauschalerwert = 1
                .Waermebrueckenansatz_Differenzierterwert = 0

                ' Both solar-thermal uses start absent, with zero coverage and no simulation.
                .Solarthermischeanlage_Trinkwasserbereitung_vorhanden = False
                .Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil = 0

                .Solarthermischeanlage_Heizungsunterstuetzung_vorhanden = False
                .Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil = 0
                .Solarthermischeanlage_Heizungsunterstuetzung_Simulation = False

                ' The collector and heat-output details start at zero.
                .Solarthermischeanlage_Kollektoren_Kollektorenart = 0
                .Solarthermischeanlage_Kollektoren_Kollektorengroesse = 0
                .Solarthermischeanlage_Waermeabgabe = 0
                .Solarthermischeanlage_Heizkreistemperatur = 0

                ' PV, wind and CHP generation all start absent, with zero yields. The PV fields
                ' here are separate from the Photovoltaikanlage block.
                .Anlagenstromerzeugung_Photovoltaikanlage_vorhanden = False
                .Anlagenstromerzeugung_Photovoltaikanlage_Simulation = False
                .Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag = 0
                .Anlagenstromerzeugung_Photovoltaikanlage_Flaeche = 0
                .Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung = 0

                .Anlagenstromerzeugung_Windkraftanlage_vorhanden = False
                .Anlagenstromerzeugung_Windkraftanlage_Jahresertrag = 0

                .Anlagenstromerzeugung_KWKanlage_vorhanden = False
                .Anlagenstromerzeugung_KWKanlage_Jahresertrag = 0

                ' Storage capacity starts at zero.
                .Anlagenstromerzeugung_Stromspeicherkapazitaet = 0

                ' Each renewable coverage share starts at zero.
                .EEdeckungsanteile_Solarthermie = 0
                .EEdeckungsanteile_Eigenerzeugungstrom = 0
                .EEdeckungsanteile_Geothermie = 0
                .EEdeckungsanteile_Umweltwaerme = 0
                .EEdeckungsanteile_Abwaermeabwasser = 0
                .EEdeckungsanteile_Verfeuerungfesterbiomasse = 0
                .EEdeckungsanteile_Verfeuerunggasfoermigebiomasse = 0
                .EEdeckungsanteile_Fernwaerme = 0

                ' The applicant's salutation and type start at index 0, and the names start empty.
                .Antragstellerangaben_Anrede = 0
                .Antragstellerangaben_Vorname = ""
                .Antragstellerangaben_Name = ""
                .Antragstellerangaben_Antragstellertyp = 0
                ' The number of dwellings starts at 1, the same as
                ' Randbedingung_Anzahl_Wohneinheiten in the certificate block. The two are
                ' separate fields.
                .Antragstellerangaben_Anzahlwohnungen = 1
                .Antragstellerangaben_Wohnungsbestand = 0
            End With
        End With
    End Sub

End Module
