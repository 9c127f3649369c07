' Splits the hot-water heat of one zone and one generator system into renewable-energy categories,
' for either the Nutz or the WE usage, and writes them into the zone result record
' DLL_Zone_Ergebnisse. Berechnung_EE_Klassen first zeroes every category of the requested usage
' with Nullnummer. It then copies generator output and solar yield into the EE_Klasse and EE2024
' fields and routes the EE2024 amounts by the assignment codes on
' DLL_Zone.Warmwasser(DLL_Anlagennummer). Last, it picks one EE_Klasse category from generator
' type and energy carrier. The Q_w output, solar, Arbeitszahl and Q_w_p values are only read here,
' so they must already be in DLL_Zone_Ergebnisse before the call. Math_Max_Jahr is a separate
' helper that returns the largest of twelve values, never below zero.
Imports System.Math
Imports DLL_Structure.Class_Structure


Partial Public Class Class_18599_8_2018



#Region "Warmwasserbedarf spezifisch: Verteilung"


    ''' <summary>
    ''' Nutzung picks the field set: Nutz writes the _Normal fields and WE writes the _WE fields.
    ''' Any other value skips every per-usage block, so only the shared solar and generator
    ''' descriptor fields near the end are written. Calling it once per usage fills both sets; the
    ''' second call does not touch the first call's per-usage fields.
    ''' </summary>
    Public Sub Berechnung_EE_Klassen(Nutzung As VarNutzung)

        ' Arbeitshilfe für die Energetische Bewertung:
        ' Softwarelösung für die Berechnung EnEV-konformer Zonen
        ' Interregionale Arbeitsgemeinschaft der Baubehörden der norddeutschen Länder e.V.

        Try

            ' Every leading-dot member below is read from or written to DLL_Zone_Ergebnisse. The
            ' system's settings are looked up again each time through
            ' DLL_Zone.Warmwasser(DLL_Anlagennummer).
            With DLL_Zone_Ergebnisse

                ' EE-Klassen

                If Nutzung = VarNutzung.Nutz Then
                    ' The reset comes first because each later branch fills only some fields.
                    ' Without it, a field skipped below would keep whatever it held before this
                    ' call, for example a biomass share from a generator checked earlier.
                    .EE_Klasse_Q_w_outg_mit_Solarabzug_Normal = Nullnummer(0)
                    .EE_Klasse_Q_w_outg_ohne_Solarabzug_Normal = Nullnummer(0)
                    .EE_Klasse_Q_w_Solarthermie_Normal = Nullnummer(0)
                    .EE_Klasse_Q_w_Geothermie_Normal = Nullnummer(0)
                    .EE_Klasse_Q_w_Umweltwaerme_Normal = Nullnummer(0)
                    .EE_Klasse_Q_w_Abwaermeabwasser_Normal = Nullnummer(0)
                    .EE_Klasse_Q_w_FesteBiomasse_Normal = Nullnummer(0)
                    .EE_Klasse_Q_w_GasfoermigeBiomasse_Normal = Nullnummer(0)
                    .EE_Klasse_Q_w_Fernwaerme_Normal = Nullnummer(0)

                    ' Zeroed here and refilled further down only for heat pump types 125 to 128.
                    ' For every other generator it stays zero, while its EE2024 counterpart is
                    ' always filled.
                    .EE_Klasse_Q_w_p_Strom_fuer_PV_Normal = Nullnummer(0)

                    .EE2024_Q_w_outg_mit_Solarabzug_Normal = Nullnummer(0)
                    .EE2024_Q_w_outg_ohne_Solarabzug_Normal = Nullnummer(0)
                    .EE2024_Q_w_Solarthermie_Normal = Nullnummer(0)

                    .EE2024_Q_w_Waermeerzeuger_Normal = Nullnummer(0)
                    .EE2024_Zuordnung_Q_w_Sol_Normal = Nullnummer(0)

                    ' At most one of these eight buckets is filled later, chosen by the generator
                    ' assignment code. The rest must stay at the zero set here.
                    .EE2024_Zuordnung_Q_w_outg_EE_Brennstoff_Normal = Nullnummer(0)
                    .EE2024_Zuordnung_Q_w_outg_WP_Normal = Nullnummer(0)
                    .EE2024_Zuordnung_Q_w_outg_Bio_Normal = Nullnummer(0)
                    .EE2024_Zuordnung_Q_w_outg_Waermenetz_Normal = Nullnummer(0)
                    .EE2024_Zuordnung_Q_w_outg_Strom_Normal = Nullnummer(0)
                    .EE2024_Zuordnung_Q_w_outg_Abwaerme_Normal = Nullnummer(0)
                    .EE2024_Zuordnung_Q_w_in_Normal = Nullnummer(0)
                    .EE2024_Zuordnung_Q_w_outg_WP_RLT_Normal = Nullnummer(0)

                    .EE2024_Q_w_p_Strom_fuer_PV_Normal = Nullnummer(0)
                ElseIf Nutzung = VarNutzung.WE Then
                    ' Same reset as for Nutz, applied to the _WE fields.
                    .EE_Klasse_Q_w_outg_mit_Solarabzug_WE = Nullnummer(0)
                    .EE_Klasse_Q_w_outg_ohne_Solarabzug_WE = Nullnummer(0)
                    .EE_Klasse_Q_w_Solarthermie_WE = Nullnummer(0)
                    .EE_Klasse_Q_w_Geothermie_WE = Nullnummer(0)
                    .EE_Klasse_Q_w_Umweltwaerme_WE = Nullnummer(0)
                    .EE_Klasse_Q_w_Abwaermeabwasser_WE = Nullnummer(0)
                    .EE_Klasse_Q_w_FesteBiomasse_WE = Nullnummer(0)
                    .EE_Klasse_Q_w_GasfoermigeBiomasse_WE = Nullnummer(0)
                    .EE_Klasse_Q_w_Fernwaerme_WE = Nullnummer(0)

                    .EE_Klasse_Q_w_p_Strom_fuer_PV_WE = Nullnummer(0)

                    .EE2024_Q_w_outg_mit_Solarabzug_WE = Nullnummer(0)
                    .EE2024_Q_w_outg_ohne_Solarabzug_WE = Nullnummer(0)
                    .EE2024_Q_w_Solarthermie_WE = Nullnummer(0)

                    .EE2024_Q_w_Waermeerzeuger_WE = Nullnummer(0)
                    .EE2024_Zuordnung_Q_w_Sol_WE = Nullnummer(0)

                    .EE2024_Zuordnung_Q_w_outg_EE_Brennstoff_WE = Nullnummer(0)
                    .EE2024_Zuordnung_Q_w_outg_WP_WE = Nullnummer(0)
                    .EE2024_Zuordnung_Q_w_outg_Bio_WE = Nullnummer(0)
                    .EE2024_Zuordnung_Q_w_outg_Waermenetz_WE = Nullnummer(0)
                    .EE2024_Zuordnung_Q_w_outg_Strom_WE = Nullnummer(0)
                    .EE2024_Zuordnung_Q_w_outg_Abwaerme_WE = Nullnummer(0)
                    .EE2024_Zuordnung_Q_w_in_WE = Nullnummer(0)
                    .EE2024_Zuordnung_Q_w_outg_WP_RLT_WE = Nullnummer(0)

                    .EE2024_Q_w_p_Strom_fuer_PV_WE = Nullnummer(0)
                End If

                ' Anlagennummer 1: Solarthermie

                If Nutzung = VarNutzung.Nutz Then

                    ' The EE_Klasse totals and solar yield are copied whatever the EE2024 flags
                    ' are. The solar field therefore carries the yield even when EE2024 solar is
                    ' switched off.
                    .EE_Klasse_Q_w_outg_mit_Solarabzug_Normal = .Q_w_outg_mit_Solarabzug_Normal
                    .EE_Klasse_Q_w_outg_ohne_Solarabzug_Normal = .Q_w_outg_ohne_Solarabzug_Normal
                    .EE_Klasse_Q_w_Solarthermie_Normal = .Q_w_sol_Normal

                    .EE2024_Q_w_outg_mit_Solarabzug_Normal = .Q_w_outg_mit_Solarabzug_Normal
                    .EE2024_Q_w_outg_ohne_Solarabzug_Normal = .Q_w_outg_ohne_Solarabzug_Normal
                    ' When the solar flag is off, EE2024_Q_w_Solarthermie and its assignment field
                    ' both stay zero from the reset.
                    If DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Aktiv_Solaranlage Then
                        .EE2024_Q_w_Solarthermie_Normal = .Q_w_sol_Normal
                        ' Only assignment code 0 routes the solar yield. Any other code still
                        ' fills EE2024_Q_w_Solarthermie but leaves EE2024_Zuordnung_Q_w_Sol at
                        ' zero.
                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Zuordnung_Solaranlage
                            Case 0
                                .EE2024_Zuordnung_Q_w_Sol_Normal = .Q_w_sol_Normal
                        End Select
                    End If

                    ' The generator share uses the output with solar deduction. The fuel, biomass
                    ' and district-heating categories further down take the output without it.
                    If DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Aktiv_Waermeerzeuger Then
                        .EE2024_Q_w_Waermeerzeuger_Normal = .Q_w_outg_mit_Solarabzug_Normal
                        ' Codes 1 to 8 each send the output to exactly one bucket. Example: code 2
                        ' with a January output of 5000 puts 5000 into
                        ' EE2024_Zuordnung_Q_w_outg_WP_Normal.Januar, and the other seven stay
                        ' zero. Code 0 or a code above 8 fills no bucket, so the amount appears
                        ' only in EE2024_Q_w_Waermeerzeuger.
                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Zuordnung_Waermeerzeuger
                            Case 1
                                .EE2024_Zuordnung_Q_w_outg_EE_Brennstoff_Normal = .Q_w_outg_mit_Solarabzug_Normal
                            Case 2
                                .EE2024_Zuordnung_Q_w_outg_WP_Normal = .Q_w_outg_mit_Solarabzug_Normal
                            Case 3
                                .EE2024_Zuordnung_Q_w_outg_Bio_Normal = .Q_w_outg_mit_Solarabzug_Normal
                            Case 4
                                .EE2024_Zuordnung_Q_w_outg_Waermenetz_Normal = .Q_w_outg_mit_Solarabzug_Normal
                            Case 5
                                .EE2024_Zuordnung_Q_w_outg_Strom_Normal = .Q_w_outg_mit_Solarabzug_Normal
                            Case 6
                                .EE2024_Zuordnung_Q_w_outg_Abwaerme_Normal = .Q_w_outg_mit_Solarabzug_Normal
                            Case 7
                                .EE2024_Zuordnung_Q_w_in_Normal = .Q_w_outg_mit_Solarabzug_Normal
                            Case 8
                                .EE2024_Zuordnung_Q_w_outg_WP_RLT_Normal = .Q_w_outg_mit_Solarabzug_Normal
                        End Select

                    End If
                    ' Set for every generator and regardless of both EE2024 flags.
                    .EE2024_Q_w_p_Strom_fuer_PV_Normal = .Q_w_p_Normal
                ElseIf Nutzung = VarNutzung.WE Then

                    ' Mirror of the Nutz block for the _WE fields, with the same flag and code
                    ' rules.
                    .EE_Klasse_Q_w_outg_mit_Solarabzug_WE = .Q_w_outg_mit_Solarabzug_WE
                    .EE_Klasse_Q_w_outg_ohne_Solarabzug_WE = .Q_w_outg_ohne_Solarabzug_WE
                    .EE_Klasse_Q_w_Solarthermie_WE = .Q_w_sol_WE

                    .EE2024_Q_w_outg_mit_Solarabzug_WE = .Q_w_outg_mit_Solarabzug_WE
                    .EE2024_Q_w_outg_ohne_Solarabzug_WE = .Q_w_outg_ohne_Solarabzug_WE
                    If DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Aktiv_Solaranlage Then
                        .EE2024_Q_w_Solarthermie_WE = .Q_w_sol_WE
                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Zuordnung_Solaranlage
                            Case 0
                                .EE2024_Zuordnung_Q_w_Sol_WE = .Q_w_sol_WE
                        End Select
                    End If

                    If DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Aktiv_Waermeerzeuger Then
                        .EE2024_Q_w_Waermeerzeuger_WE = .Q_w_outg_mit_Solarabzug_WE
                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Zuordnung_Waermeerzeuger
                            Case 1
                                .EE2024_Zuordnung_Q_w_outg_EE_Brennstoff_WE = .Q_w_outg_mit_Solarabzug_WE
                            Case 2
                                .EE2024_Zuordnung_Q_w_outg_WP_WE = .Q_w_outg_mit_Solarabzug_WE
                            Case 3
                                .EE2024_Zuordnung_Q_w_outg_Bio_WE = .Q_w_outg_mit_Solarabzug_WE
                            Case 4
                                .EE2024_Zuordnung_Q_w_outg_Waermenetz_WE = .Q_w_outg_mit_Solarabzug_WE
                            Case 5
                                .EE2024_Zuordnung_Q_w_outg_Strom_WE = .Q_w_outg_mit_Solarabzug_WE
                            Case 6
                                .EE2024_Zuordnung_Q_w_outg_Abwaerme_WE = .Q_w_outg_mit_Solarabzug_WE
                            Case 7
                                .EE2024_Zuordnung_Q_w_in_WE = .Q_w_outg_mit_Solarabzug_WE
                            Case 8
                                .EE2024_Zuordnung_Q_w_outg_WP_RLT_WE = .Q_w_outg_mit_Solarabzug_WE
                        End Select

                    End If
                    .EE2024_Q_w_p_Strom_fuer_PV_WE = .Q_w_p_WE
                End If

                ' These descriptors are written on every call, for any Nutzung value and whatever
                ' the Aktiv flags are. They have no _Normal or _WE variant, so a call for one
                ' usage overwrites what the call for the other wrote.
                .EE2024_Q_w_Solarthermie_Erzeuger = DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Heizwaermeerzeuger_Solaranlage
                .EE2024_Q_w_Solarthermie_Energietraeger = DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Energietraeger_Solaranlage
                .EE2024_Q_w_Solarthermie_Zuordnung = DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Zuordnung_Solaranlage
                .EE2024_Q_w_Waermeerzeuger_Erzeuger = DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Heizwaermeerzeuger_Waermeerzeuger
                .EE2024_Q_w_Waermeerzeuger_Energietraeger = DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Energietraeger_Waermeerzeuger
                .EE2024_Q_w_Waermeerzeuger_Zuordnung = DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Zuordnung_Waermeerzeuger
                .EE2024_Q_w_Waermeerzeuger_Anteil = DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Energietraeger_Anteil_Waermeerzeuger

                ' Each matching branch fills at most one EE_Klasse category for the requested
                ' usage. Generator types not listed, or listed with no assignment, leave all
                ' categories at their reset zero.
                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ

                    ' Within these types only carriers 12, 13 and 14 are assigned. Every other
                    ' carrier leaves the categories at zero.
                    Case 1 To 19, 27 To 49

                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Energietraeger

                            ' The whole output without solar deduction goes into the
                            ' GasfoermigeBiomasse field for these three carriers.
                            Case 12, 13, 14 ' Flüssiggas, Öl, sonstige Brennstoffe

                                If Nutzung = VarNutzung.Nutz Then
                                    .EE_Klasse_Q_w_GasfoermigeBiomasse_Normal = .Q_w_outg_ohne_Solarabzug_Normal
                                ElseIf Nutzung = VarNutzung.WE Then
                                    .EE_Klasse_Q_w_GasfoermigeBiomasse_WE = .Q_w_outg_ohne_Solarabzug_WE
                                End If

                        End Select

                    ' Only carrier 5 is assigned for these types. Other carriers leave everything
                    ' zero.
                    Case 20 To 26

                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Energietraeger

                            Case 5 ' Feste Biomasse

                                If Nutzung = VarNutzung.Nutz Then
                                    .EE_Klasse_Q_w_FesteBiomasse_Normal = .Q_w_outg_ohne_Solarabzug_Normal
                                ElseIf Nutzung = VarNutzung.WE Then
                                    .EE_Klasse_Q_w_FesteBiomasse_WE = .Q_w_outg_ohne_Solarabzug_WE
                                End If
                        End Select

                    ' No assignment for these types, so every EE_Klasse category stays zero.
                    Case 60, 61 ' Strom , en 15316-5

                    ' Only carriers 7 and 9 are assigned, taking the whole output without solar
                    ' deduction.
                    Case 100 To 124

                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Energietraeger

                            Case 7, 9 ' Fernwärme

                                If Nutzung = VarNutzung.Nutz Then
                                    .EE_Klasse_Q_w_Fernwaerme_Normal = .Q_w_outg_ohne_Solarabzug_Normal
                                ElseIf Nutzung = VarNutzung.WE Then
                                    .EE_Klasse_Q_w_Fernwaerme_WE = .Q_w_outg_ohne_Solarabzug_WE
                                End If

                        End Select

                    ' For these types the renewable share is the heat output minus the electricity
                    ' the heat pump needs for it. That electricity is output divided by the annual
                    ' Arbeitszahl, which gives the factor 1 - 1/Arbeitszahl. The annual value is
                    ' used for every month, not a monthly one.
                    Case 125 ' Wärmepumpe Außenluft und Außenluft/Abluft Kombi

                        If Nutzung = VarNutzung.Nutz Then

                            ' Example: January output 1000 with an annual Arbeitszahl of 4 gives
                            ' 1000 × (1 - 0.25) = 750. An Arbeitszahl of 1 gives 0, and a value
                            ' between 0 and 1 makes the share negative.
                            .EE_Klasse_Q_w_Umweltwaerme_Normal.Januar = .Q_w_outg_mit_Solarabzug_Normal.Januar * (1 - 1 / .Q_w_Arbeitszahl_Normal.Jahr)
                            .EE_Klasse_Q_w_Umweltwaerme_Normal.Februar = .Q_w_outg_mit_Solarabzug_Normal.Februar * (1 - 1 / .Q_w_Arbeitszahl_Normal.Jahr)
                            .EE_Klasse_Q_w_Umweltwaerme_Normal.Maerz = .Q_w_outg_mit_Solarabzug_Normal.Maerz * (1 - 1 / .Q_w_Arbeitszahl_Normal.Jahr)
                            .EE_Klasse_Q_w_Umweltwaerme_Normal.April = .Q_w_outg_mit_Solarabzug_Normal.April * (1 - 1 / .Q_w_Arbeitszahl_Normal.Jahr)
                            .EE_Klasse_Q_w_Umweltwaerme_Normal.Mai = .Q_w_outg_mit_Solarabzug_Normal.Mai * (1 - 1 / .Q_w_Arbeitszahl_Normal.Jahr)
                            .EE_Klasse_Q_w_Umweltwaerme_Normal.Juni = .Q_w_outg_mit_Solarabzug_Normal.Juni * (1 - 1 / .Q_w_Arbeitszahl_Normal.Jahr)
                            .EE_Klasse_Q_w_Umweltwaerme_Normal.Juli = .Q_w_outg_mit_Solarabzug_Normal.Juli * (1 - 1 / .Q_w_Arbeitszahl_Normal.Jahr)
                            .EE_Klasse_Q_w_Umweltwaerme_Normal.August = .Q_w_outg_mit_Solarabzug_Normal.August * (1 - 1 / .Q_w_Arbeitszahl_Normal.Jahr)
                            .EE_Klasse_Q_w_Umweltwaerme_Normal.September = .Q_w_outg_mit_Solarabzug_Normal.September * (1 - 1 / .Q_w_Arbeitszahl_Normal.Jahr)
                            .EE_Klasse_Q_w_Umweltwaerme_Normal.Oktober = .Q_w_outg_mit_Solarabzug_Normal.Oktober * (1 - 1 / .Q_w_Arbeitszahl_Normal.Jahr)
                            .EE_Klasse_Q_w_Umweltwaerme_Normal.November = .Q_w_outg_mit_Solarabzug_Normal.November * (1 - 1 / .Q_w_Arbeitszahl_Normal.Jahr)
                            .EE_Klasse_Q_w_Umweltwaerme_Normal.Dezember = .Q_w_outg_mit_Solarabzug_Normal.Dezember * (1 - 1 / .Q_w_Arbeitszahl_Normal.Jahr)
                            ' Jahr is not computed with the same factor. Jahressumme is called
                            ' only after all twelve months are written, so the months must be set
                            ' before it.
                            .EE_Klasse_Q_w_Umweltwaerme_Normal.Jahr = Jahressumme(.EE_Klasse_Q_w_Umweltwaerme_Normal)

                            ' The EE_Klasse PV electricity field is filled only in the heat pump
                            ' branches. For every other generator type it keeps its reset zero.
                            .EE_Klasse_Q_w_p_Strom_fuer_PV_Normal = .Q_w_p_Normal

                        ElseIf Nutzung = VarNutzung.WE Then

                            ' Same calculation for the _WE fields, using the WE output and the WE
                            ' annual Arbeitszahl.
                            .EE_Klasse_Q_w_Umweltwaerme_WE.Januar = .Q_w_outg_mit_Solarabzug_WE.Januar * (1 - 1 / .Q_w_Arbeitszahl_WE.Jahr)
                            .EE_Klasse_Q_w_Umweltwaerme_WE.Februar = .Q_w_outg_mit_Solarabzug_WE.Februar * (1 - 1 / .Q_w_Arbeitszahl_WE.Jahr)
                            .EE_Klasse_Q_w_Umweltwaerme_WE.Maerz = .Q_w_outg_mit_Solarabzug_WE.Maerz * (1 - 1 / .Q_w_Arbeitszahl_WE.Jahr)
                            .EE_Klasse_Q_w_Umweltwaerme_WE.April = .Q_w_outg_mit_Solarabzug_WE.April * (1 - 1 / .Q_w_Arbeitszahl_WE.Jahr)
                            .EE_Klasse_Q_w_Umweltwaerme_WE.Mai = .Q_w_outg_mit_Solarabzug_WE.Mai * (1 - 1 / .Q_w_Arbeitszahl_WE.Jahr)
                            .EE_Klasse_Q_w_Umweltwaerme_WE.Juni = .Q_w_outg_mit_Solarabzug_WE.Juni * (1 - 1 / .Q_w_Arbeitszahl_WE.Jahr)
                            .EE_Klasse_Q_w_Umweltwaerme_WE.Juli = .Q_w_outg_mit_Solarabzug_WE.Juli * (1 - 1 / .Q_w_Arbeitszahl_WE.Jahr)
                            .EE_Klasse_Q_w_Umweltwaerme_WE.August = .Q_w_outg_mit_Solarabzug_WE.August * (1 - 1 / .Q_w_Arbeitszahl_WE.Jahr)
                            .EE_Klasse_Q_w_Umweltwaerme_WE.September = .Q_w_outg_mit_Solarabzug_WE.September * (1 - 1 / .Q_w_Arbeitszahl_WE.Jahr)
                            .EE_Klasse_Q_w_Umweltwaerme_WE.Oktober = .Q_w_outg_mit_Solarabzug_WE.Oktober * (1 - 1 / .Q_w_Arbeitszahl_WE.Jahr)
                            .EE_Klasse_Q_w_Umweltwaerme_WE.November = .Q_w_outg_mit_Solarabzug_WE.November * (1 - 1 / .Q_w_Arbeitszahl_WE.Jahr)
                            .EE_Klasse_Q_w_Umweltwaerme_WE.Dezember = .Q_w_outg_mit_Solarabzug_WE.Dezember * (1 - 1 / .Q_w_Arbeitszahl_WE.Jahr)
                            .EE_Klasse_Q_w_Umweltwaerme_WE.Jahr = Jahressumme(.EE_Klasse_Q_w_Umweltwaerme_WE)

                            .EE_Klasse_Q_w_p_Strom_fuer_PV_WE = .Q_w_p_WE
                        End If

                    ' Same formula as the outdoor-air branch, but the share is booked as
                    ' Geothermie.
                    Case 126 To 128 ' Wärmepumpe Grundwasser

                        If Nutzung = VarNutzung.Nutz Then

                            .EE_Klasse_Q_w_Geothermie_Normal.Januar = .Q_w_outg_mit_Solarabzug_Normal.Januar * (1 - 1 / .Q_w_Arbeitszahl_Normal.Jahr)
                            .EE_Klasse_Q_w_Geothermie_Normal.Februar = .Q_w_outg_mit_Solarabzug_Normal.Februar * (1 - 1 / .Q_w_Arbeitszahl_Normal.Jahr)
                            .EE_Klasse_Q_w_Geothermie_Normal.Maerz = .Q_w_outg_mit_Solarabzug_Normal.Maerz * (1 - 1 / .Q_w_Arbeitszahl_Normal.Jahr)
                            .EE_Klasse_Q_w_Geothermie_Normal.April = .Q_w_outg_mit_Solarabzug_Normal.April * (1 - 1 / .Q_w_Arbeitszahl_Normal.Jahr)
                            .EE_Klasse_Q_w_Geothermie_Normal.Mai = .Q_w_outg_mit_Solarabzug_Normal.Mai * (1 - 1 / .Q_w_Arbeitszahl_Normal.Jahr)
                            .EE_Klasse_Q_w_Geothermie_Normal.Juni = .Q_w_outg_mit_Solarabzug_Normal.Juni * (1 - 1 / .Q_w_Arbeitszahl_Normal.Jahr)
                            .EE_Klasse_Q_w_Geothermie_Normal.Juli = .Q_w_outg_mit_Solarabzug_Normal.Juli * (1 - 1 / .Q_w_Arbeitszahl_Normal.Jahr)
                            .EE_Klasse_Q_w_Geothermie_Normal.August = .Q_w_outg_mit_Solarabzug_Normal.August * (1 - 1 / .Q_w_Arbeitszahl_Normal.Jahr)
                            .EE_Klasse_Q_w_Geothermie_Normal.September = .Q_w_outg_mit_Solarabzug_Normal.September * (1 - 1 / .Q_w_Arbeitszahl_Normal.Jahr)
                            .EE_Klasse_Q_w_Geothermie_Normal.Oktober = .Q_w_outg_mit_Solarabzug_Normal.Oktober * (1 - 1 / .Q_w_Arbeitszahl_Normal.Jahr)
                            .EE_Klasse_Q_w_Geothermie_Normal.November = .Q_w_outg_mit_Solarabzug_Normal.November * (1 - 1 / .Q_w_Arbeitszahl_Normal.Jahr)
                            .EE_Klasse_Q_w_Geothermie_Normal.Dezember = .Q_w_outg_mit_Solarabzug_Normal.Dezember * (1 - 1 / .Q_w_Arbeitszahl_Normal.Jahr)
                            ' As above, the annual value comes from Jahressumme after the months
                            ' are filled.
                            .EE_Klasse_Q_w_Geothermie_Normal.Jahr = Jahressumme(.EE_Klasse_Q_w_Geothermie_Normal)

                            .EE_Klasse_Q_w_p_Strom_fuer_PV_Normal = .Q_w_p_Normal

                        ElseIf Nutzung = VarNutzung.WE Then

                            ' WE mirror of the Geothermie calculation.
                            .EE_Klasse_Q_w_Geothermie_WE.Januar = .Q_w_outg_mit_Solarabzug_WE.Januar * (1 - 1 / .Q_w_Arbeitszahl_WE.Jahr)
                            .EE_Klasse_Q_w_Geothermie_WE.Februar = .Q_w_outg_mit_Solarabzug_WE.Februar * (1 - 1 / .Q_w_Arbeitszahl_WE.Jahr)
                            .EE_Klasse_Q_w_Geothermie_WE.Maerz = .Q_w_outg_mit_Solarabzug_WE.Maerz * (1 - 1 / .Q_w_Arbeitszahl_WE.Jahr)
                            .EE_Klasse_Q_w_Geothermie_WE.April = .Q_w_outg_mit_Solarabzug_WE.April * (1 - 1 / .Q_w_Arbeitszahl_WE.Jahr)
                            .EE_Klasse_Q_w_Geothermie_WE.Mai = .Q_w_outg_mit_Solarabzug_WE.Mai * (1 - 1 / .Q_w_Arbeitszahl_WE.Jahr)
                            .EE_Klasse_Q_w_Geothermie_WE.Juni = .Q_w_outg_mit_Solarabzug_WE.Juni * (1 - 1 / .Q_w_Arbeitszahl_WE.Jahr)
                            .EE_Klasse_Q_w_Geothermie_WE.Juli = .Q_w_outg_mit_Solarabzug_WE.Juli * (1 - 1 / .Q_w_Arbeitszahl_WE.Jahr)
                            .EE_Klasse_Q_w_Geothermie_WE.August = .Q_w_outg_mit_Solarabzug_WE.August * (1 - 1 / .Q_w_Arbeitszahl_WE.Jahr)
                            .EE_Klasse_Q_w_Geothermie_WE.September = .Q_w_outg_mit_Solarabzug_WE.September * (1 - 1 / .Q_w_Arbeitszahl_WE.Jahr)
                            .EE_Klasse_Q_w_Geothermie_WE.Oktober = .Q_w_outg_mit_Solarabzug_WE.Oktober * (1 - 1 / .Q_w_Arbeitszahl_WE.Jahr)
                            .EE_Klasse_Q_w_Geothermie_WE.November = .Q_w_outg_mit_Solarabzug_WE.November * (1 - 1 / .Q_w_Arbeitszahl_WE.Jahr)
                            .EE_Klasse_Q_w_Geothermie_WE.Dezember = .Q_w_outg_mit_Solarabzug_WE.Dezember * (1 - 1 / .Q_w_Arbeitszahl_WE.Jahr)
                            .EE_Klasse_Q_w_Geothermie_WE.Jahr = Jahressumme(.EE_Klasse_Q_w_Geothermie_WE)

                            .EE_Klasse_Q_w_p_Strom_fuer_PV_WE = .Q_w_p_WE

                        End If

                    ' No assignment. For these heat pumps the Geothermie category and the
                    ' EE_Klasse PV electricity field keep their reset zero.
                    Case 129, 130 ' Wärmepumpe Erdwärmekollektor und Erdwärmesonde

                    ' No assignment either. EE_Klasse_Q_w_Abwaermeabwasser is only ever reset by
                    ' this method and never filled.
                    Case 131 To 149 ' Wärmepumpe Abwasserwärmenutzung

                End Select

            End With

        Catch ex As Exception

            ' The exception is only shown to the user, and the method then returns normally.
            ' Fields written before the failure keep their new values, and later ones keep
            ' whatever they held, so callers cannot tell a partial run from a full one.
            MsgBox(ex.Message & "-" & ex.StackTrace)

        End Try

    End Sub

    ''' <summary>
    ''' Returns the largest of the twelve values, starting from zero. Example: -3, 5, 2 and nine
    ''' zeros give 5, while twelve negative values give 0, not the largest negative one.
    ''' </summary>
    Function Math_Max_Jahr(Wert1 As Single, Wert2 As Single, Wert3 As Single, Wert4 As Single, _
                           Wert5 As Single, Wert6 As Single, Wert7 As Single, Wert8 As Single, _
                           Wert9 As Single, Wert10 As Single, Wert11 As Single, Wert12 As Single) As Single

        Dim Wert As Single

        ' A runtime error on any line skips to the next line instead of leaving the function.
        On Error Resume Next

        ' Starting at zero is what floors the result: a value must be at least zero to replace it.
        Wert = 0.0

        ' With >= an equal value replaces the current one, which does not change the result. A NaN
        ' argument fails every comparison and is skipped.
        If Wert1 >= Wert Then Wert = Wert1
        If Wert2 >= Wert Then Wert = Wert2
        If Wert3 >= Wert Then Wert = Wert3
        If Wert4 >= Wert Then Wert = Wert4
        If Wert5 >= Wert Then Wert = Wert5
        If Wert6 >= Wert Then Wert = Wert6
        If Wert7 >= Wert Then Wert = Wert7
        If Wert8 >= Wert Then Wert = Wert8
        If Wert9 >= Wert Then Wert = Wert9
        If Wert10 >= Wert Then Wert = Wert10
        If Wert11 >= Wert Then Wert = Wert11
        If Wert12 >= Wert Then Wert = Wert12

        Return Wert

    End Function

#Region "Nullnummern Ergebnisse"

    ''' <summary>
    ''' Builds a result record whose twelve months and Jahr all equal Wert. The calls above pass 0
    ''' to clear a record before it is partly refilled.
    ''' </summary>
    Function Nullnummer(Wert As Single) As VarErgebnisse

        Nullnummer.Januar = Wert
        Nullnummer.Februar = Wert
        Nullnummer.Maerz = Wert
        Nullnummer.April = Wert
        Nullnummer.Mai = Wert
        Nullnummer.Juni = Wert
        Nullnummer.Juli = Wert
        Nullnummer.August = Wert
        Nullnummer.September = Wert
        Nullnummer.Oktober = Wert
        Nullnummer.November = Wert
        Nullnummer.Dezember = Wert
        ' Jahr is set to Wert itself, not to twelve times Wert. For Wert 2 the months are 2 each
        ' and Jahr is 2 as well, so this is meaningful as a sum only for Wert 0.
        Nullnummer.Jahr = Wert

    End Function

#End Region

#End Region

End Class
