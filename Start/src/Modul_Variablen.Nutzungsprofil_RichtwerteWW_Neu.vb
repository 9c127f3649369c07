' Fills module-level tables with default data: blank user-defined usage profiles, four fixed
' residential usage profiles, and domestic hot-water guideline values. It also sets a block of
' constants. The reset subs take an index range and overwrite every listed field of each entry in
' that range. The residential subs instead write the fixed indices 0 to 3 with literal values. The
' constants sub calls six loader routines before it assigns the fields of VB_Konstante. No state
' is passed between the subs, and each one works only on the module-level tables it names, which
' must hold entries for every index it touches.
Imports DLL_Structure.Class_Structure
Imports Start.Modul_Allgemeine_Funktionen

Partial Public Module Modul_Variablen

#Region "Nutzung"

    ''' <summary>
    ''' Overwrites each entry of VB_Zonen_Nutzungsprofil from von to bis with an empty user-defined
    ''' profile, so anything a caller stored in those slots is lost. Fields that this sub does not
    ''' list keep whatever values they had before.
    ''' </summary>
    Sub Variablen_Nutzungsprofil_Neu(ByVal von As Single, ByVal bis As Single)

        Dim x As Single

        ' The Single counter steps by 1 and is turned into an index on each access. With von = 5
        ' and bis = 7, entries 5, 6 and 7 are reset. If bis is below von, the loop does not run
        ' and nothing changes, so whole-number bounds are expected.
        For x = von To bis
            With VB_Zonen_Nutzungsprofil(x)
                .Bezeichnung = ""
                .Beschreibung = ""
                ' The 2018 and 2023 numbers and XML labels are still filled, with the A.44/44 and
                ' A.46/46 user-defined codes, so a cleared slot still carries a profile code for
                ' each rule set.
                .Nummer_2018 = "A.44"
                .Nutzungsprofil_XML_2018 = "44:Anwenderspezifische Nutzung"
                .Nummer_2023 = "A.46"
                .Nutzungsprofil_XML_2023 = "46:Anwenderspezifische Nutzung"
                ' Each reset entry starts inactive and is marked as not DIN. The residential
                ' entries below set DIN to True.
                .Aktiv = False

                .DIN = False
                .Uebergeordnete_Nutzung = False

                ' Every daily and yearly time field is zeroed. A blank profile therefore has no
                ' usage, ventilation or heating hours until they are filled in.
                .Taegliche_Nutzungszeit_von = 0
                .Taegliche_Nutzungszeit_bis = 0
                .Taegliche_Nutzungszeit_Summe = 0
                .Jaehrliche_Nutzungstage = 0
                .Jaehrliche_Nutzungsstunden_Tag = 0
                .Jaehrliche_Nutzungsstunden_Nacht = 0

                .Taegliche_Betriebszeit_RLT_von = 0
                .Taegliche_Betriebszeit_RLT_bis = 0
                .Taegliche_Betriebszeit_RLT_Summe = 0
                .Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung = 0

                .Taegliche_Betriebszeit_Heizung_von = 0                 'DIN V 18599-10
                .Taegliche_Betriebszeit_Heizung_bis = 0
                .Taegliche_Betriebszeit_Heizung_Summe = 0

                .Nutzung_niedrige_Innentemperatur = False
                ' A blank profile defaults to a 21 heating setpoint, while the residential entries
                ' use 20. The design minimum of 20, the setback of 4 and the cooling values of 25
                ' and 26 match the residential entries.
                .Raum_Solltemperatur_Heizung = 21       'ansonsten 0,6*21+0,4*20=20,6
                .Minimaltemperatur_Auslegung_Heizung = 20
                .Temperaturabsenkung_reduzierter_Betrieb = 4
                .Raum_Solltemperatur_Kuehlung = 25
                .Maximaltemperatur_Auslegung_Kuehlung = 26
                .Feuchteanforderung = 0

                ' Only the 2018 selector gets a non-zero default of 2. Both 2023 selectors are set
                ' to 0, so keep these three together when changing defaults.
                .Klimakennwerttabelle_2018 = 2
                .Klimakennwerttabelle_1_2023 = 0
                .Klimakennwerttabelle_2_2023 = 0
                .keine_Kuehlfunktion_Referenzgebaeude = False

                ' All air-flow values are zeroed, including the building minimum outdoor-air flow.
                ' A blank profile carries no ventilation demand of its own.
                .Luftvolumenstrom_personenbezogen = 0
                .Luftvolumenstrom_flaechenbezogen = 0
                .Luftvolumenstrom_Luftwechsel_von = 0
                .Luftvolumenstrom_Luftwechsel_bis = 0
                .Luftvolumenstrom_Luftwechsel_Luft_von = 0
                .Luftvolumenstrom_Luftwechsel_Luft_bis = 0
                .Luftvolumenstrom_Luftwechsel = 0
                .Mindestaußenluftvolumenstrom_Gebaeude = 0

                .Relative_Abwesenheit_RLT = 0
                .Teilbetriebsfaktor_Gebaeudebetriebszeit = 0

                .Wartungswert_der_Beleuchtung_erforderlich = 0
                .Wartungswert_minus_1_Stufe_der_Beleuchtung = 0
                .Wartungswert_plus_1_Stufe_der_Beleuchtung = 0
                .Wartungswert_plus_2_Stufe_der_Beleuchtung = 0
                .Hoehe_der_Nutzebene = 0
                .Minderungsfaktor = 0
                .relative_Abwesenheit = 0
                .Raumindex = 0
                .Minderungsfaktor_Betriebszeit = 0
                ' This is the only lighting-related field reset to 1 rather than 0.
                .Anpassungsfaktor_vertikaler_Flaechen = 1

                ' Occupancy densities, internal loads and heat-gain values for people and
                ' equipment are all zeroed at the low, medium and high levels alike.
                .Belegungsdichte_gering = 0
                .Belegungsdichte_mittel = 0
                .Belegungsdichte_hoch = 0
                .Intern_Personen_Vollnutzung = 0
                .Intern_Personen_tief = 0
                .Intern_Personen_mittel = 0
                .Intern_Personen_hoch = 0

                .Intern_Arbeitshilfen_Vollnutzung = 0
                .Intern_Arbeitshilfen_tief = 0
                .Intern_Arbeitshilfen_mittel = 0
                .Intern_Arbeitshilfen_hoch = 0

                .Intern_Waermezufuhr_Personen_tief = 0
                .Intern_Waermezufuhr_Personen_mittel = 0
                .Intern_Waermezufuhr_Personen_hoch = 0
                .Intern_Waermezufuhr_Arbeitshilfen_tief = 0
                .Intern_Waermezufuhr_Arbeitshilfen_mittel = 0
                .Intern_Waermezufuhr_Arbeitshilfen_hoch = 0
                .Intern_Waermezufuhr_tief = 0
                .Intern_Waermezufuhr_mittel = 0
                .Intern_Waermezufuhr_hoch = 0

                ' In a blank profile all four automation summands and all four f_adapt values are
                ' 0. The residential entries instead use 1 for f_adapt D and C.
                .Summand_Automationsgrad_D = 0
                .Summand_Automationsgrad_C = 0
                .Summand_Automationsgrad_B = 0
                .Summand_Automationsgrad_A = 0
                .f_adapt_D = 0
                .f_adapt_C = 0
                .f_adapt_B = 0
                .f_adapt_A = 0
            End With
        Next
    End Sub

    ''' <summary>
    ''' Writes fixed entries 0 to 3 of VB_Nutzungsprofil_Wohnbau_18599. Entries 0 and 2 are the
    ''' Einfamilienhaus set and entries 1 and 3 the Mehrfamilienhaus set, with identical values in
    ''' each pair, so a change to one EFH or MFH value has to be repeated in its twin.
    ''' </summary>
    Sub Variablen_WB_18599_Nutzungsprofil_Neu()
        ' Entry 0 is the Einfamilienhaus profile. The 2018 and 2023 XML labels use different
        ' numeric prefixes (42 and 44) for the same usage.
        With VB_Nutzungsprofil_Wohnbau_18599(0)
            .Bezeichnung = "Einfamilienhaus"
            .Beschreibung = ""
            .Nummer_2018 = "EFH"
            .Nutzungsprofil_XML_2018 = "42:Wohnen (EFH)"
            .Nummer_2023 = "EFH"
            .Nutzungsprofil_XML_2023 = "44:Wohnen (EFH)"
            .Aktiv = False

            .DIN = True

            .Taegliche_Nutzungszeit_von = 0
            .Taegliche_Nutzungszeit_bis = 24
            ' The daily sum is bis minus von: 24 - 0 = 24 hours.
            .Taegliche_Nutzungszeit_Summe = 24
            .Jaehrliche_Nutzungstage = 365
            ' Day and night hours together give 4407 + 4353 = 8760, which is 365 × 24. The split
            ' therefore covers every hour of the 365 usage days.
            .Jaehrliche_Nutzungsstunden_Tag = 4407
            .Jaehrliche_Nutzungsstunden_Nacht = 4353

            .Taegliche_Betriebszeit_Heizung_von = 6                 'DIN V 18599-10
            .Taegliche_Betriebszeit_Heizung_bis = 23
            ' The heating sum also follows bis minus von: 23 - 6 = 17 hours.
            .Taegliche_Betriebszeit_Heizung_Summe = 17

            ' Heat-pump and ventilation operating windows both span the full day, giving the same
            ' 24 as the usage time.
            .Taegliche_Betriebszeit_WLA_von = 0
            .Taegliche_Betriebszeit_WLA_bis = 24
            .Taegliche_Betriebszeit_WLA_Summe = 24

            .Taegliche_Betriebszeit_RLT_von = 0
            .Taegliche_Betriebszeit_RLT_bis = 24
            .Taegliche_Betriebszeit_RLT_Summe = 24
            .Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung = 365

            .Raum_Solltemperatur_Heizung = 20
            .Minimaltemperatur_Auslegung_Heizung = 20
            .Temperaturabsenkung_reduzierter_Betrieb = 4
            .Raum_Solltemperatur_Kuehlung = 25
            .Maximaltemperatur_Auslegung_Kuehlung = 26

            ' The three demand-control tiers step down by 0.05 (0.5, 0.45, 0.4). Each system
            ' air-change rate below sits 0.1 lower than its matching minimum rate.
            .Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt = 0.5
            .Mindestaussenluftwechsel_Bedarfsgefuehrt = 0.45
            .Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt = 0.4

            .Anlagenluftwechsel_nicht_Bedarfsgefuehrt = 0.4
            .Anlagenluftwechsel_Bedarfsgefuehrt = 0.35
            .Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt = 0.3


            ' The only values that differ between EFH and MFH are this internal heat source (45
            ' against 90) and the co-heated area share (0.25 against 0.15).
            .Intern_WB_Waermequelle = 45

            .Anteil_mitbeheizte_Flaeche = 0.25

            .Summand_Automationsgrad_D = 0
            .Summand_Automationsgrad_C = 0
            ' For automation levels D and C the summand is 0 and the factor is 1. B lowers the
            ' summand by 0.5 and A by 1, and both B and A raise f_adapt to 1.35.
            .Summand_Automationsgrad_B = -0.5
            .Summand_Automationsgrad_A = -1
            .f_adapt_D = 1
            .f_adapt_C = 1
            .f_adapt_B = 1.35
            .f_adapt_A = 1.35
        End With


        ' Entry 1 is the Mehrfamilienhaus profile. Apart from the internal heat source and the
        ' co-heated share, every value equals entry 0.
        With VB_Nutzungsprofil_Wohnbau_18599(1)
            .Bezeichnung = "Mehrfamilienhaus"
            .Beschreibung = ""
            .Nummer_2018 = "MFH"
            .Nutzungsprofil_XML_2018 = "43:Wohnen (MFH)"
            .Nummer_2023 = "MFH"
            .Nutzungsprofil_XML_2023 = "45:Wohnen (MFH)"
            .Aktiv = False

            .DIN = True

            .Taegliche_Nutzungszeit_von = 0
            .Taegliche_Nutzungszeit_bis = 24
            .Taegliche_Nutzungszeit_Summe = 24
            .Jaehrliche_Nutzungstage = 365
            .Jaehrliche_Nutzungsstunden_Tag = 4407
            .Jaehrliche_Nutzungsstunden_Nacht = 4353

            .Taegliche_Betriebszeit_Heizung_von = 6                 'DIN V 18599-10
            .Taegliche_Betriebszeit_Heizung_bis = 23
            .Taegliche_Betriebszeit_Heizung_Summe = 17

            .Taegliche_Betriebszeit_WLA_von = 0
            .Taegliche_Betriebszeit_WLA_bis = 24
            .Taegliche_Betriebszeit_WLA_Summe = 24

            .Taegliche_Betriebszeit_RLT_von = 0
            .Taegliche_Betriebszeit_RLT_bis = 24
            .Taegliche_Betriebszeit_RLT_Summe = 24
            .Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung = 365

            .Raum_Solltemperatur_Heizung = 20
            .Minimaltemperatur_Auslegung_Heizung = 20
            .Temperaturabsenkung_reduzierter_Betrieb = 4
            .Raum_Solltemperatur_Kuehlung = 25
            .Maximaltemperatur_Auslegung_Kuehlung = 26

            .Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt = 0.5
            .Mindestaussenluftwechsel_Bedarfsgefuehrt = 0.45
            .Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt = 0.4

            .Anlagenluftwechsel_nicht_Bedarfsgefuehrt = 0.4
            .Anlagenluftwechsel_Bedarfsgefuehrt = 0.35
            .Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt = 0.3

            .Intern_WB_Waermequelle = 90

            .Anteil_mitbeheizte_Flaeche = 0.15

            .Summand_Automationsgrad_D = 0
            .Summand_Automationsgrad_C = 0
            .Summand_Automationsgrad_B = -0.5
            .Summand_Automationsgrad_A = -1
            .f_adapt_D = 1
            .f_adapt_C = 1
            .f_adapt_B = 1.35
            .f_adapt_A = 1.35
        End With

        ' Entry 2 repeats entry 0 value for value.
        With VB_Nutzungsprofil_Wohnbau_18599(2)
            .Bezeichnung = "Einfamilienhaus"
            .Beschreibung = ""
            .Nummer_2018 = "EFH"
            .Nutzungsprofil_XML_2018 = "42:Wohnen (EFH)"
            .Nummer_2023 = "EFH"
            .Nutzungsprofil_XML_2023 = "44:Wohnen (EFH)"
            .Aktiv = False

            .DIN = True

            .Taegliche_Nutzungszeit_von = 0
            .Taegliche_Nutzungszeit_bis = 24
            .Taegliche_Nutzungszeit_Summe = 24
            .Jaehrliche_Nutzungstage = 365
            .Jaehrliche_Nutzungsstunden_Tag = 4407
            .Jaehrliche_Nutzungsstunden_Nacht = 4353

            .Taegliche_Betriebszeit_Heizung_von = 6                 'DIN V 18599-10
            .Taegliche_Betriebszeit_Heizung_bis = 23
            .Taegliche_Betriebszeit_Heizung_Summe = 17

            .Taegliche_Betriebszeit_WLA_von = 0
            .Taegliche_Betriebszeit_WLA_bis = 24
            .Taegliche_Betriebszeit_WLA_Summe = 24

            .Taegliche_Betriebszeit_RLT_von = 0
            .Taegliche_Betriebszeit_RLT_bis = 24
            .Taegliche_Betriebszeit_RLT_Summe = 24
            .Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung = 365

            .Raum_Solltemperatur_Heizung = 20
            .Minimaltemperatur_Auslegung_Heizung = 20
            .Temperaturabsenkung_reduzierter_Betrieb = 4
            .Raum_Solltemperatur_Kuehlung = 25
            .Maximaltemperatur_Auslegung_Kuehlung = 26

            .Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt = 0.5
            .Mindestaussenluftwechsel_Bedarfsgefuehrt = 0.45
            .Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt = 0.4

            .Anlagenluftwechsel_nicht_Bedarfsgefuehrt = 0.4
            .Anlagenluftwechsel_Bedarfsgefuehrt = 0.35
            .Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt = 0.3


            .Intern_WB_Waermequelle = 45

            .Anteil_mitbeheizte_Flaeche = 0.25

            .Summand_Automationsgrad_D = 0
            .Summand_Automationsgrad_C = 0
            .Summand_Automationsgrad_B = -0.5
            .Summand_Automationsgrad_A = -1
            .f_adapt_D = 1
            .f_adapt_C = 1
            .f_adapt_B = 1.35
            .f_adapt_A = 1.35
        End With


        ' Entry 3 repeats entry 1 value for value.
        With VB_Nutzungsprofil_Wohnbau_18599(3)
            .Bezeichnung = "Mehrfamilienhaus"
            .Beschreibung = ""
            .Nummer_2018 = "MFH"
            .Nutzungsprofil_XML_2018 = "43:Wohnen (MFH)"
            .Nummer_2023 = "MFH"
            .Nutzungsprofil_XML_2023 = "45:Wohnen (MFH)"
            .Aktiv = False

            .DIN = True

            .Taegliche_Nutzungszeit_von = 0
            .Taegliche_Nutzungszeit_bis = 24
            .Taegliche_Nutzungszeit_Summe = 24
            .Jaehrliche_Nutzungstage = 365
            .Jaehrliche_Nutzungsstunden_Tag = 4407
            .Jaehrliche_Nutzungsstunden_Nacht = 4353

            .Taegliche_Betriebszeit_Heizung_von = 6                 'DIN V 18599-10
            .Taegliche_Betriebszeit_Heizung_bis = 23
            .Taegliche_Betriebszeit_Heizung_Summe = 17

            .Taegliche_Betriebszeit_WLA_von = 0
            .Taegliche_Betriebszeit_WLA_bis = 24
            .Taegliche_Betriebszeit_WLA_Summe = 24

            .Taegliche_Betriebszeit_RLT_von = 0
            .Taegliche_Betriebszeit_RLT_bis = 24
            .Taegliche_Betriebszeit_RLT_Summe = 24
            .Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung = 365

            .Raum_Solltemperatur_Heizung = 20
            .Minimaltemperatur_Auslegung_Heizung = 20
            .Temperaturabsenkung_reduzierter_Betrieb = 4
            .Raum_Solltemperatur_Kuehlung = 25
            .Maximaltemperatur_Auslegung_Kuehlung = 26

            .Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt = 0.5
            .Mindestaussenluftwechsel_Bedarfsgefuehrt = 0.45
            .Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt = 0.4

            .Anlagenluftwechsel_nicht_Bedarfsgefuehrt = 0.4
            .Anlagenluftwechsel_Bedarfsgefuehrt = 0.35
            .Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt = 0.3

            .Intern_WB_Waermequelle = 90

            .Anteil_mitbeheizte_Flaeche = 0.15

            .Summand_Automationsgrad_D = 0
            .Summand_Automationsgrad_C = 0
            .Summand_Automationsgrad_B = -0.5
            .Summand_Automationsgrad_A = -1
            .f_adapt_D = 1
            .f_adapt_C = 1
            .f_adapt_B = 1.35
            .f_adapt_A = 1.35
        End With

    End Sub

#End Region

#Region "Richtwerte WW"

    ''' <summary>
    ''' Clears the same index range in both the 2018 and the 2023 hot-water tables in one pass. Both
    ''' tables therefore need an entry for every index from von to bis.
    ''' </summary>
    Sub Variablen_RichtwerteWW_Neu(ByVal von As Single, ByVal bis As Single)

        Dim x As Single

        ' As in the profile reset, the counter steps by 1 and the loop does nothing when bis is
        ' below von.
        For x = von To bis
            With VB_Richtwerte_WW_2018(x)
                .Bezeichnung = ""
                .Anwendung = ""

                .Aktiv = False
                .DIN = False

                .Nutzungsbezogen_Wert = 0
                .Nutzungsbezogen_Art = 0
                .Flaechenbezogen_Wert = 0
                .Flaechenbezogen_Art = 0
                .Anzahl_Spitzenzapfungen = 0
            End With
            ' The 2023 entry gets exactly the same blank values as the 2018 entry at the same
            ' index.
            With VB_Richtwerte_WW_2023(x)
                .Bezeichnung = ""
                .Anwendung = ""

                .Aktiv = False
                .DIN = False

                .Nutzungsbezogen_Wert = 0
                .Nutzungsbezogen_Art = 0
                .Flaechenbezogen_Wert = 0
                .Flaechenbezogen_Art = 0
                .Anzahl_Spitzenzapfungen = 0
            End With
        Next
    End Sub

    ''' <summary>
    ''' Writes fixed entries 0 to 3 in the same EFH/MFH/EFH/MFH order as the residential profiles,
    ''' so index n here lines up with index n there. Only the area-based value is set (12 for EFH,
    ''' 16 for MFH), and the usage-based value stays 0. DIN stays False here, unlike the matching
    ''' profile entries.
    ''' </summary>
    Sub Variablen_WB_18599_RichtwerteWW_Neu()
        With VB_RichtwerteWW_Wohnbau_18599(0)
            .Bezeichnung = "Einfamilienhaus"
            .Anwendung = ""
            .Aktiv = False

            .DIN = False

            .Nutzungsbezogen_Wert = 0
            .Nutzungsbezogen_Art = 0
            .Flaechenbezogen_Wert = 12
            .Flaechenbezogen_Art = 0
            ' One peak draw-off is used for each residential entry.
            .Anzahl_Spitzenzapfungen = 1
        End With

        With VB_RichtwerteWW_Wohnbau_18599(1)
            .Bezeichnung = "Mehrfamilienhaus"
            .Anwendung = ""

            .Aktiv = False

            .DIN = False

            .Nutzungsbezogen_Wert = 0
            .Nutzungsbezogen_Art = 0
            ' The MFH area-based value of 16 is the only field that differs from the EFH entry.
            .Flaechenbezogen_Wert = 16
            .Flaechenbezogen_Art = 0
            .Anzahl_Spitzenzapfungen = 1
        End With

        ' Entry 2 repeats entry 0 value for value.
        With VB_RichtwerteWW_Wohnbau_18599(2)
            .Bezeichnung = "Einfamilienhaus"
            .Anwendung = ""
            .Aktiv = False

            .DIN = False

            .Nutzungsbezogen_Wert = 0
            .Nutzungsbezogen_Art = 0
            .Flaechenbezogen_Wert = 12
            .Flaechenbezogen_Art = 0
            .Anzahl_Spitzenzapfungen = 1
        End With

        ' Entry 3 repeats entry 1 value for value.
        With VB_RichtwerteWW_Wohnbau_18599(3)
            .Bezeichnung = "Mehrfamilienhaus"
            .Anwendung = ""

            .Aktiv = False

            .DIN = False

            .Nutzungsbezogen_Wert = 0
            .Nutzungsbezogen_Art = 0
            .Flaechenbezogen_Wert = 16
            .Flaechenbezogen_Art = 0
            .Anzahl_Spitzenzapfungen = 1
        End With

    End Sub

#End Region

#Region "Konstante"

    ''' <summary>
    ''' Runs the six loader routines first and only then assigns the VB_Konstante fields. Each call
    ''' to this sub repeats all the loading and reassigns the same values.
    ''' </summary>
    Sub Variablen_Konstante_Neu()
        PE_Faktoren_Konstante_Laden()
        Verglasung_Konstante_Laden()
        Rahmen_Konstante_Laden()
        Abstandshalter_Konstante_Laden()
        Referenzklima_2012_Laden()
        EE2024_Bezeichnungen_Laden()

        With VB_Konstante
            .Faktor_Volumenumrechnung_4108 = 0.32

            ' The two heating-period durations are 185 and 275 days, and the hot-water period
            ' below is 350 days. These are kept as separate fields, so each value can be changed
            ' on its own.
            .Dauer_Heizperiode_4701_10 = 185
            .Dauer_Heizperiode_4701_12 = 275

            .Dauer_Trinkwasserperiode_4701_10 = 350
            .Trinkwasserwaermebedarf_4701_10 = 12.5

            .Anzahl_Tage.Januar = 31
            ' February is fixed at 28 days, so the twelve months sum to 365. This matches the 365
            ' yearly usage days in the residential profiles.
            .Anzahl_Tage.Februar = 28
            .Anzahl_Tage.Maerz = 31
            .Anzahl_Tage.April = 30
            .Anzahl_Tage.Mai = 31
            .Anzahl_Tage.Juni = 30
            .Anzahl_Tage.Juli = 31
            .Anzahl_Tage.August = 31
            .Anzahl_Tage.September = 30
            .Anzahl_Tage.Oktober = 31
            .Anzahl_Tage.November = 30
            .Anzahl_Tage.Dezember = 31

        End With
    End Sub

#End Region


End Module
