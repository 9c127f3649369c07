Imports DLL_Structure.Class_Structure
Imports Steuerelement_Grafik_Anlage.Steuerelement_Grafik.Types
Imports Infragistics.Win.UltraWinGrid
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Reflection


Partial Public Module Modul_Variablen

#Region "Definition Variablen"

#Region "Heizung"

#End Region

#End Region

#Region "Neu"

    ''' <summary>
    ''' Writes the defaults of all four templates. Every listed field is assigned on each call, so
    ''' calling it again resets the templates to these values. Indexes 0 and 1 follow the 2020–2024
    ''' rules and indexes 2 and 3 the 2026 rules. Each single-family and multi-family pair shares
    ''' most values and differs only where noted below.
    ''' </summary>
    Public Sub Variablen_WB_18599_Heizung_Neu()

#Region "Heizung"
        '####################################################################################################################
        '#                                                HEIZUNG                                                           #
        '####################################################################################################################

#Region "Nutzeinheit 1"
        '#######################################################
        '#                       EinFamilienHaus 18599         #
        '#######################################################

        With VB_Heizung_Nutzung_Wohnbau_18599(0)

            ' The With block addresses the array slot itself, so the assignments land in the
            ' stored element.
            .Bezeichnung = "Einfamilienhaus GEG 2020-2024"
            ' Each template starts active with emission and distribution on. Nothing in this
            ' routine switches a template off, so Aktiv only changes outside it, and any later
            ' call sets it back to True.
            .Aktiv = True
            .Uebergabe_vorhanden = True
            .Verteilung_vorhanden = True
            ' Storage and solar are switched off here, yet their detail fields further down are
            ' still filled.
            .Speicher_vorhanden = False
            .Solaranlage_vorhanden = False

            ' With emission type 0, the group ending in _1 is the only one with non-zero choices.
            ' Groups _2 to _5 are still written, so every field of the element has a defined value
            ' whichever type is picked later.
            .Uebergabe_Typ = 0
            ' Arrangement 1 and control type 3 are the same in all four templates. No block copies
            ' another, so changing this default means editing each of the four With blocks.
            .Heizkreisanordnung_1 = 1
            .Uebertemperatur_1 = 0
            .Regelung_Art_1 = 3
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
            ' Insulation type 1 is the only non-zero value in the _2 group, and every template
            ' keeps it.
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

            ' The _3 and _4 groups hold only 0 and False, in every template.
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
            ' Room height 6 is the only non-zero number in the _5 group. Every other field there
            ' is 0 or False in all four templates.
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

            .Verteilung_Art_Berechnung = 0
            ' Group mode and network form stay 0 in every template. Only the calculation mode and
            ' the riser and branch line values move between the rule sets.
            .Verteilung_Gruppe_Berechnung = 0
            .Netzform = 0
            ' Balancing selection 2 and a one-pipe value of 0 are shared by all four templates.
            ' Only the two-pipe value differs between the rule sets.
            .hydraulischer_Abgleich_Auswahl = 2
            .hydraulischer_Abgleich_Ein_Rohr_System = 0
            .hydraulischer_Abgleich_Zwei_Rohr_System = 2
            .hydraulischer_Anzahl_Heizkoerper = 0
            .Verteilleitungen = 0
            .Verteilleitungen_Zone = 0
            .Strangleitungen = 0
            .Anbindeleitungen = 0
            .Auslegung_Heizungspumpe = 0
            ' Pump control 1 and pump management 0 are identical in every template, so the EEI
            ' pair is the only pump setting that separates the rule sets.
            .Pumpenregelung = 1
            .Pumpenmanagement = 0
            .Energieeffizienzindex_Pumpe_EEI = False
            ' This value is stored even though the EEI flag above is False. The 2026 templates set
            ' the flag and lower the value to 0.23.
            .Energieeffizienzindex_Pumpe_EEI_Wert = 0.25
            ' True only in this template. The other three, including the single-family 2026 one,
            ' set overflow valves to False.
            .Ueberstromventiele_vorhanden = True
            .intermittierende_Betriebsweise = False
            .intermittierende_Betriebsweise_Art = 0
            .Wasserinhalt_kleiner_150 = True
            ' Heat meter and riser fittings are off here and in both 2026 templates. Only the
            ' multi-family 2020–2024 template turns them on.
            .Waermemengenzaehler_vorhanden = False
            .Strangamaturen_vorhanden = False
            ' Same room, type 0 and zone 0 are identical in every template, so enabling storage
            ' later starts from these values.
            .Speicher_selber_Raum = True
            .Speicher_Typ = 0
            .Speicher_Zone = 0
            .Solar_Anlagengroesse = 0
            .Solar_Kollektortyp = 0
            .Solar_Anlagenart = 0
            ' Collector age 2, tilt 30 and orientation -20 are stored unchanged in all four
            ' templates. Because the orientation is negative, the field that holds it must be
            ' signed.
            .Solar_Baujahr = 2
            .Solar_Neigung = 30
            .Solar_Ausrichtung = -20

            ' Both 2020–2024 templates use generator type 4 with energy carrier 1. The 2026
            ' templates use 100 and 6 instead.
            .Erzeuger_Typ = 4
            .Erzeuger_Energietraeger = 1
            ' The single-family templates use zone 1 and the multi-family templates use zone 0.
            .Erzeuger_Zone = 1
            ' Selection 1 goes with the explicit 55/45 pair below in every template.
            .Auswahl_Auslegungstemperaturen = 1
            ' A flow of 55 and a return of 45 give a design spread of 10 K. All four templates
            ' keep this pair.
            .Vorlauftemperatur = 55
            .Ruecklauftemperatur = 45
            ' This is assigned the integer 1, not True, while the neighbouring flags use Boolean
            ' literals. Keep the numeric form when editing it.
            .gleicher_Erzeuger_wie_Trinkwarmwasser = 1
            ' Fan-assisted firing off and boiler regulation on are kept in every template,
            ' including the 2026 ones that change the generator type.
            .Geblaeseunterstuetzte_Feuerung = False
            .Kesselregulierung = True
            ' All four district-heating fields are 0 here. The 2026 templates raise the insulation
            ' class to 3, and only the multi-family 2026 template also sets the transfer station.
            .Erzeuger_Fernwaerme_Hausstation = 0
            .Erzeuger_Fernwaerme_Daemmklasse = 0
            .Erzeuger_Fernwaerme_Hausuebergabestation = 0
            .Erzeuger_Fernwaerme_Vorlauftemperaturregelung = 0

            ' Every heat-pump field from here to the end of this group has the same value in all
            ' four templates. A change to one heat-pump default must be copied into each block.
            .WP_Berechnungsart = 0
            .WP_Regelung = 1
            .WP_Art_Beheizung = 0
            ' The heating limit of 15 lies 17 K above the bivalence point, since 15 - (-2) = 17.
            ' That point in turn lies 8 K above the cutoff, giving 25 K from the cutoff up to the
            ' heating limit.
            .WP_Heizgrenztemperatur = 15
            .WP_Baujahr = 2
            ' Both 2026 heat-pump age fields are filled in every template, including the 2020–2024
            ' ones.
            .WP_Baujahr_2026_Luft_Wasser = 3
            .WP_Baujahr_2026_alle_anderen = 1
            .WP_Warmeverteilsystem = 0
            .WP_Eigenschaften_Flaechenheizung = 0
            ' Laying distance 20 and water content 10 are filled even though the distribution
            ' system and the underfloor properties stay at 0.
            .WP_Verlegeabstand = 20
            .WP_Wassergehalt = 10
            .WP_Betriebsmodus = 0
            ' The bivalence point of -2 lies 8 K above the cutoff of -10. This pair is identical
            ' in all four templates.
            .WP_Bivalenztemperatur = -2
            .WP_Abschalttemperatur = -10
            ' A shutdown time of 4 is written in every template.
            .WP_EVU_Abschaltzeit = 4
            ' The output value stays 0 while its flag is off. All four templates keep this flag
            ' and value as one pair.
            .WP_Heizleistung_Aktiv = False
            .WP_Heizleistung = 0

            ' Both EE2024 sections stay inactive in all four templates, with the same values in
            ' each.
            .EE2024_Aktiv_Solaranlage = False
            .EE2024_Heizwaermeerzeuger_Solaranlage = 0
            .EE2024_Energietraeger_Solaranlage = 0
            .EE2024_Zuordnung_Solaranlage = 0
            .EE2024_Aktiv_Waermeerzeuger = False
            .EE2024_Heizwaermeerzeuger_Waermeerzeuger = 0
            .EE2024_Energietraeger_Waermeerzeuger = 0
            ' Although the section is inactive, assignment 2 and a share of 100 are stored.
            ' Switching the section on therefore starts from a full share.
            .EE2024_Zuordnung_Waermeerzeuger = 2
            .EE2024_Energietraeger_Anteil_Waermeerzeuger = 100
            ' Reference system 1 and area 0 are the same in all templates. The area is assigned 0
            ' on every run, so any area entered before a call is overwritten.
            .Referenzanlage = 1
            .Flaeche = 0

        End With

#End Region

#Region "Nutzeinheit 2"
        '##########################################################
        '#                       MehrFamilienHaus 18599           #
        '##########################################################

        With VB_Heizung_Nutzung_Wohnbau_18599(1)

            ' Apart from the name, this block matches index 0 field for field except in five
            ' fields: overflow valves, water content, heat meter, riser fittings and generator
            ' zone.
            .Bezeichnung = "Mehrfamilienhaus GEG 2020-2024"
            .Aktiv = True
            .Uebergabe_vorhanden = True
            .Verteilung_vorhanden = True
            .Speicher_vorhanden = False
            .Solaranlage_vorhanden = False

            .Uebergabe_Typ = 0
            ' The whole emission part, groups _1 to _5, is a line-for-line copy of index 0. Edits
            ' to it must be made in both blocks.
            .Heizkreisanordnung_1 = 1
            .Uebertemperatur_1 = 0
            .Regelung_Art_1 = 3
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

            ' The distribution calculation settings and the pump fields up to the EEI pair repeat
            ' index 0 unchanged.
            .Verteilung_Art_Berechnung = 0
            .Verteilung_Gruppe_Berechnung = 0
            .Netzform = 0
            .hydraulischer_Abgleich_Auswahl = 2
            .hydraulischer_Abgleich_Ein_Rohr_System = 0
            .hydraulischer_Abgleich_Zwei_Rohr_System = 2
            .hydraulischer_Anzahl_Heizkoerper = 0
            .Verteilleitungen = 0
            .Verteilleitungen_Zone = 0
            .Strangleitungen = 0
            .Anbindeleitungen = 0
            .Auslegung_Heizungspumpe = 0
            .Pumpenregelung = 1
            .Pumpenmanagement = 0
            .Energieeffizienzindex_Pumpe_EEI = False
            .Energieeffizienzindex_Pumpe_EEI_Wert = 0.25
            ' Unlike the single-family template, this one has no overflow valves and a water
            ' content not below 150. It also has both a heat meter and riser fittings.
            .Ueberstromventiele_vorhanden = False

            .intermittierende_Betriebsweise = False
            .intermittierende_Betriebsweise_Art = 0
            .Wasserinhalt_kleiner_150 = False
            .Waermemengenzaehler_vorhanden = True
            .Strangamaturen_vorhanden = True
            ' Storage and solar detail fields are filled with the same values as in index 0,
            ' although both systems are switched off above.
            .Speicher_selber_Raum = True
            .Speicher_Typ = 0
            .Speicher_Zone = 0
            .Solar_Anlagengroesse = 0
            .Solar_Kollektortyp = 0
            .Solar_Anlagenart = 0
            .Solar_Baujahr = 2
            .Solar_Neigung = 30
            .Solar_Ausrichtung = -20

            ' Type 4 with carrier 1, the 55/45 pair and the boiler flags all repeat index 0. Only
            ' the zone below breaks the pattern.
            .Erzeuger_Typ = 4
            .Erzeuger_Energietraeger = 1
            ' Zone 0 here, against zone 1 in the single-family template.
            .Erzeuger_Zone = 0
            .Auswahl_Auslegungstemperaturen = 1
            .Vorlauftemperatur = 55
            .Ruecklauftemperatur = 45
            .gleicher_Erzeuger_wie_Trinkwarmwasser = 1
            .Geblaeseunterstuetzte_Feuerung = False
            .Kesselregulierung = True
            .Erzeuger_Fernwaerme_Hausstation = 0
            .Erzeuger_Fernwaerme_Daemmklasse = 0
            .Erzeuger_Fernwaerme_Hausuebergabestation = 0
            .Erzeuger_Fernwaerme_Vorlauftemperaturregelung = 0

            ' The heat-pump group is identical to the other three templates.
            .WP_Berechnungsart = 0
            .WP_Regelung = 1
            .WP_Art_Beheizung = 0
            .WP_Heizgrenztemperatur = 15
            .WP_Baujahr = 2
            .WP_Baujahr_2026_Luft_Wasser = 3
            .WP_Baujahr_2026_alle_anderen = 1
            .WP_Warmeverteilsystem = 0
            .WP_Eigenschaften_Flaechenheizung = 0
            .WP_Verlegeabstand = 20
            .WP_Wassergehalt = 10
            .WP_Betriebsmodus = 0
            .WP_Bivalenztemperatur = -2
            .WP_Abschalttemperatur = -10
            .WP_EVU_Abschaltzeit = 4
            .WP_Heizleistung_Aktiv = False
            .WP_Heizleistung = 0

            ' The EE2024 block and the trailing reference system and area repeat index 0 exactly.
            .EE2024_Aktiv_Solaranlage = False
            .EE2024_Heizwaermeerzeuger_Solaranlage = 0
            .EE2024_Energietraeger_Solaranlage = 0
            .EE2024_Zuordnung_Solaranlage = 0
            .EE2024_Aktiv_Waermeerzeuger = False
            .EE2024_Heizwaermeerzeuger_Waermeerzeuger = 0
            .EE2024_Energietraeger_Waermeerzeuger = 0
            .EE2024_Zuordnung_Waermeerzeuger = 2
            .EE2024_Energietraeger_Anteil_Waermeerzeuger = 100
            .Referenzanlage = 1
            .Flaeche = 0

        End With

#End Region

#Region "Nutzeinheit 3"
        '#######################################################
        '#                       EinFamilienHaus GModG 2026    #
        '#######################################################

        With VB_Heizung_Nutzung_Wohnbau_18599(2)

            ' This template starts from the single-family 2020–2024 values. It changes certified
            ' products and supply/exhaust air in the emission part, the distribution calculation,
            ' the pump EEI and the generator settings.
            .Bezeichnung = "Einfamilienhaus GModG 2026"
            .Aktiv = True
            .Uebergabe_vorhanden = True
            .Verteilung_vorhanden = True
            .Speicher_vorhanden = False
            .Solaranlage_vorhanden = False

            ' The emission groups match the 2020–2024 templates except for the two _1 flags
            ' changed below.
            .Uebergabe_Typ = 0
            .Heizkreisanordnung_1 = 1
            .Uebertemperatur_1 = 0
            .Regelung_Art_1 = 3
            .Anzahl_Antriebe_1 = 0
            .Antriebe_Art_1 = 0
            .Anzahl_Ventilatoren_1 = 0
            .Anzahl_Pumpen_1 = 0
            .intermittierende_Betriebsweise_1 = False
            .Einzelraumregelsystem_1 = 0
            ' Set to True in both 2026 templates and False in both 2020–2024 templates, together
            ' with Zu_Abluft_vorhanden_1 below.
            .Zertifizierte_Produkte_1 = True
            .erhoehte_Strahlung_1 = False
            .Zu_Abluft_vorhanden_1 = True
            .Induktionsgeraete_vorhanden_1 = False

            .Waermetraegermedium_2 = 0
            .Flaechenheizung_System_2 = 0
            .Regelung_Art_Wasser_2 = 0
            .Regelung_Art_Elektro_2 = 0
            .Daemmung_Art_2 = 1
            .Anzahl_Antriebe_2 = 0
            .Antriebe_Art_2 = 0
            .Anzahl_Ventilatoren_2 = 0
            .Anzahl_Pumpen_2 = 0
            .intermittierende_Betriebsweise_2 = False
            .Einzelraumregelsystem_2 = 0
            ' Certified products stay False in the _2 and _5 groups, even in the 2026 templates.
            ' Only the _1 flag is switched on.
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

            ' Calculation mode 1 comes with risers and branch lines set to 4. Both 2020–2024
            ' templates keep 0, 0 and 0.
            .Verteilung_Art_Berechnung = 1
            ' Group mode, network form, balancing selection and one-pipe value are unchanged from
            ' the 2020–2024 templates.
            .Verteilung_Gruppe_Berechnung = 0
            .Netzform = 0
            .hydraulischer_Abgleich_Auswahl = 2
            .hydraulischer_Abgleich_Ein_Rohr_System = 0
            ' Two-pipe balancing is 1 in the 2026 templates and 2 in the 2020–2024 templates.
            .hydraulischer_Abgleich_Zwei_Rohr_System = 1
            .hydraulischer_Anzahl_Heizkoerper = 0
            .Verteilleitungen = 0
            .Verteilleitungen_Zone = 0
            .Strangleitungen = 4
            .Anbindeleitungen = 4
            .Auslegung_Heizungspumpe = 0
            .Pumpenregelung = 1
            .Pumpenmanagement = 0
            ' Pump EEI is on at 0.23 in both 2026 templates, against off at 0.25 in the 2020–2024
            ' ones.
            .Energieeffizienzindex_Pumpe_EEI = True
            .Energieeffizienzindex_Pumpe_EEI_Wert = 0.23
            ' Overflow valves are off here, whereas the single-family 2020–2024 template has them
            ' on. This change is easy to miss when comparing the two.
            .Ueberstromventiele_vorhanden = False
            .intermittierende_Betriebsweise = False
            .intermittierende_Betriebsweise_Art = 0
            ' Water content below 150 stays True, as in index 0. Heat meter and riser fittings
            ' stay off.
            .Wasserinhalt_kleiner_150 = True
            .Waermemengenzaehler_vorhanden = False
            .Strangamaturen_vorhanden = False
            .Speicher_selber_Raum = True
            .Speicher_Typ = 0
            .Speicher_Zone = 0
            .Solar_Anlagengroesse = 0
            .Solar_Kollektortyp = 0
            .Solar_Anlagenart = 0
            ' Solar age, tilt and orientation repeat the 2020–2024 values even in this template.
            .Solar_Baujahr = 2
            .Solar_Neigung = 30
            .Solar_Ausrichtung = -20

            ' Type 100 and carrier 6 replace 4 and 1. The flow and return temperatures and the
            ' boiler settings stay the same.
            .Erzeuger_Typ = 100
            .Erzeuger_Energietraeger = 6
            .Erzeuger_Zone = 1
            .Auswahl_Auslegungstemperaturen = 1
            .Vorlauftemperatur = 55
            .Ruecklauftemperatur = 45
            .gleicher_Erzeuger_wie_Trinkwarmwasser = 1
            .Geblaeseunterstuetzte_Feuerung = False
            .Kesselregulierung = True
            .Erzeuger_Fernwaerme_Hausstation = 0
            ' Insulation class 3 appears in both 2026 templates. The 2020–2024 templates keep 0.
            .Erzeuger_Fernwaerme_Daemmklasse = 3
            .Erzeuger_Fernwaerme_Hausuebergabestation = 0
            .Erzeuger_Fernwaerme_Vorlauftemperaturregelung = 0

            .WP_Berechnungsart = 0
            .WP_Regelung = 1
            .WP_Art_Beheizung = 0
            .WP_Heizgrenztemperatur = 15
            ' The pre-2026 age code 2 is still written here next to the two 2026 age fields, so
            ' all three fields are filled together.
            .WP_Baujahr = 2
            .WP_Baujahr_2026_Luft_Wasser = 3
            .WP_Baujahr_2026_alle_anderen = 1
            .WP_Warmeverteilsystem = 0
            .WP_Eigenschaften_Flaechenheizung = 0
            .WP_Verlegeabstand = 20
            .WP_Wassergehalt = 10
            .WP_Betriebsmodus = 0
            .WP_Bivalenztemperatur = -2
            .WP_Abschalttemperatur = -10
            .WP_EVU_Abschaltzeit = 4
            .WP_Heizleistung_Aktiv = False
            .WP_Heizleistung = 0

            ' The EE2024 block stays inactive and matches every other template.
            .EE2024_Aktiv_Solaranlage = False
            .EE2024_Heizwaermeerzeuger_Solaranlage = 0
            .EE2024_Energietraeger_Solaranlage = 0
            .EE2024_Zuordnung_Solaranlage = 0
            .EE2024_Aktiv_Waermeerzeuger = False
            .EE2024_Heizwaermeerzeuger_Waermeerzeuger = 0
            .EE2024_Energietraeger_Waermeerzeuger = 0
            .EE2024_Zuordnung_Waermeerzeuger = 2
            .EE2024_Energietraeger_Anteil_Waermeerzeuger = 100
            ' Reference system 1 and area 0 repeat the values of every other template.
            .Referenzanlage = 1
            .Flaeche = 0

        End With

#End Region

#Region "Nutzeinheit 4"
        '#######################################################
        '#                       MehrFamilienHaus GModG 2026   #
        '#######################################################

        With VB_Heizung_Nutzung_Wohnbau_18599(3)

            ' This matches the single-family 2026 template except for the radiator count,
            ' distribution zone, generator zone and house transfer station. Unlike the
            ' multi-family 2020–2024 template, the heat meter and riser fittings are off here.
            .Bezeichnung = "Mehrfamilienhaus GModG 2026"
            ' Only the name and the four fields noted further down differ from the single-family
            ' 2026 template.
            .Aktiv = True
            .Uebergabe_vorhanden = True
            .Verteilung_vorhanden = True
            .Speicher_vorhanden = False
            .Solaranlage_vorhanden = False

            ' The emission part, including certified products and supply/exhaust air on in group
            ' _1, matches index 2 line for line.
            .Uebergabe_Typ = 0
            .Heizkreisanordnung_1 = 1
            .Uebertemperatur_1 = 0
            .Regelung_Art_1 = 3
            .Anzahl_Antriebe_1 = 0
            .Antriebe_Art_1 = 0
            .Anzahl_Ventilatoren_1 = 0
            .Anzahl_Pumpen_1 = 0
            .intermittierende_Betriebsweise_1 = False
            .Einzelraumregelsystem_1 = 0
            .Zertifizierte_Produkte_1 = True
            .erhoehte_Strahlung_1 = False
            .Zu_Abluft_vorhanden_1 = True
            .Induktionsgeraete_vorhanden_1 = False

            .Waermetraegermedium_2 = 0
            .Flaechenheizung_System_2 = 0
            .Regelung_Art_Wasser_2 = 0
            .Regelung_Art_Elektro_2 = 0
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

            ' Calculation mode 1, two-pipe balancing 1, and risers and branch lines at 4 repeat
            ' index 2.
            .Verteilung_Art_Berechnung = 1
            .Verteilung_Gruppe_Berechnung = 0
            .Netzform = 0
            .hydraulischer_Abgleich_Auswahl = 2
            .hydraulischer_Abgleich_Ein_Rohr_System = 0
            .hydraulischer_Abgleich_Zwei_Rohr_System = 1
            ' 1 here, 0 in every other template.
            .hydraulischer_Anzahl_Heizkoerper = 1
            .Verteilleitungen = 0
            ' Distribution zone 1 here, 0 in every other template.
            .Verteilleitungen_Zone = 1
            .Strangleitungen = 4
            .Anbindeleitungen = 4
            .Auslegung_Heizungspumpe = 0
            .Pumpenregelung = 1
            .Pumpenmanagement = 0
            .Energieeffizienzindex_Pumpe_EEI = True 'Verwendung EL-Pumpe ohne Pumpenregelung EEI <= 0,23

            .Energieeffizienzindex_Pumpe_EEI_Wert = 0.23 'Verwendung EL-Pumpe ohne Pumpenregelung EEI <= 0,23
            ' Overflow valves are off, as in index 1 and index 2.
            .Ueberstromventiele_vorhanden = False
            .intermittierende_Betriebsweise = False
            .intermittierende_Betriebsweise_Art = 0
            ' Water content below 150 is True here, unlike the multi-family 2020–2024 template,
            ' which sets it False.
            .Wasserinhalt_kleiner_150 = True
            .Waermemengenzaehler_vorhanden = False
            .Strangamaturen_vorhanden = False
            .Speicher_selber_Raum = True
            .Speicher_Typ = 0
            .Speicher_Zone = 0
            .Solar_Anlagengroesse = 0
            .Solar_Kollektortyp = 0
            .Solar_Anlagenart = 0
            .Solar_Baujahr = 2
            .Solar_Neigung = 30
            .Solar_Ausrichtung = -20

            ' Type 100 with carrier 6 matches index 2. The 55/45 pair and the boiler flags are
            ' unchanged from all the other templates.
            .Erzeuger_Typ = 100
            .Erzeuger_Energietraeger = 6
            ' Zone 0 here, against zone 1 in the single-family 2026 template.
            .Erzeuger_Zone = 0
            .Auswahl_Auslegungstemperaturen = 1
            .Vorlauftemperatur = 55
            .Ruecklauftemperatur = 45
            .gleicher_Erzeuger_wie_Trinkwarmwasser = 1
            .Geblaeseunterstuetzte_Feuerung = False
            .Kesselregulierung = True
            .Erzeuger_Fernwaerme_Hausstation = 0
            ' Insulation class 3 matches index 2.
            .Erzeuger_Fernwaerme_Daemmklasse = 3
            ' Set to 1 only in this template.
            .Erzeuger_Fernwaerme_Hausuebergabestation = 1
            .Erzeuger_Fernwaerme_Vorlauftemperaturregelung = 0

            ' The heat-pump group repeats the values of all the other templates.
            .WP_Berechnungsart = 0
            .WP_Regelung = 1
            .WP_Art_Beheizung = 0
            .WP_Heizgrenztemperatur = 15
            .WP_Baujahr = 2
            .WP_Baujahr_2026_Luft_Wasser = 3
            .WP_Baujahr_2026_alle_anderen = 1
            .WP_Warmeverteilsystem = 0
            .WP_Eigenschaften_Flaechenheizung = 0
            .WP_Verlegeabstand = 20
            .WP_Wassergehalt = 10
            .WP_Betriebsmodus = 0
            .WP_Bivalenztemperatur = -2
            .WP_Abschalttemperatur = -10
            .WP_EVU_Abschaltzeit = 4
            .WP_Heizleistung_Aktiv = False
            .WP_Heizleistung = 0

            ' The EE2024 block stays inactive with the same values as in every other template.
            .EE2024_Aktiv_Solaranlage = False
            .EE2024_Heizwaermeerzeuger_Solaranlage = 0
            .EE2024_Energietraeger_Solaranlage = 0
            .EE2024_Zuordnung_Solaranlage = 0
            .EE2024_Aktiv_Waermeerzeuger = False
            .EE2024_Heizwaermeerzeuger_Waermeerzeuger = 0
            .EE2024_Energietraeger_Waermeerzeuger = 0
            .EE2024_Zuordnung_Waermeerzeuger = 2
            .EE2024_Energietraeger_Anteil_Waermeerzeuger = 100
            ' Reference system 1 and area 0 close the block, the same as in every other template.
            .Referenzanlage = 1
            .Flaeche = 0

        End With
#End Region


#End Region

    End Sub

#End Region




End Module
