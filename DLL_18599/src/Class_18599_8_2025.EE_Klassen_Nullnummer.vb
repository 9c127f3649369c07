' Derives the renewable-energy shares of domestic hot-water heat for one zone result set, in
' either the Nutz or the WE usage variant. Berechnung_EE_Klassen reads the hot-water system
' settings from DLL_Zone.Warmwasser at index DLL_Anlagennummer and writes monthly and annual
' figures into the shared DLL_Zone_Ergebnisse, so the Q_w_* inputs there must already be computed
' before it is called. It first resets every target field with Nullnummer and then copies demand
' and solar values. It next routes generator heat to one EE2024 allocation bucket and finally
' fills one energy-source class, chosen by generator type and carrier code. Math_Max_Jahr is a
' separate helper that picks the largest of twelve monthly values.
Option Strict Off
Option Explicit On

Imports DLL_Structure

Partial Public Class Class_18599_8_2025

    ''' <summary>
    ''' Nutz writes only the _Normal fields and WE writes only the _WE fields, so results for both
    ''' variants need two calls, and one call never touches the other variant's fields. Any other
    ''' Nutzung value leaves both sets untouched; only the suffix-free descriptive fields further
    ''' down are then written.
    ''' </summary>
    Public Sub Berechnung_EE_Klassen(Nutzung As VarNutzung)
        Try

            ' All reads and writes below go through the shared DLL_Zone_Ergebnisse object, so the
            ' method's only output is its effect on that state.
            With DLL_Zone_Ergebnisse
                ' The reset must run before the assignments below. Later branches set only the
                ' fields that match the active generator type and allocation code. Without
                ' zeroing, fields skipped on this run would keep values from an earlier zone or
                ' system.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        .EE_Klasse_Q_w_outg_mit_Solarabzug_Normal = Nullnummer(0)
                        .EE_Klasse_Q_w_outg_ohne_Solarabzug_Normal = Nullnummer(0)
                        .EE_Klasse_Q_w_Solarthermie_Normal = Nullnummer(0)
                        .EE_Klasse_Q_w_Geothermie_Normal = Nullnummer(0)
                        .EE_Klasse_Q_w_Umweltwaerme_Normal = Nullnummer(0)
                        .EE_Klasse_Q_w_Abwaermeabwasser_Normal = Nullnummer(0)
                        .EE_Klasse_Q_w_FesteBiomasse_Normal = Nullnummer(0)
                        .EE_Klasse_Q_w_GasfoermigeBiomasse_Normal = Nullnummer(0)
                        .EE_Klasse_Q_w_Fernwaerme_Normal = Nullnummer(0)
                        .EE_Klasse_Q_w_p_Strom_fuer_PV_Normal = Nullnummer(0)

                        ' EE2024 fields are reset alongside the EE_Klasse fields so that both
                        ' reporting schemes start from zero.
                        .EE2024_Q_w_outg_mit_Solarabzug_Normal = Nullnummer(0)
                        .EE2024_Q_w_outg_ohne_Solarabzug_Normal = Nullnummer(0)
                        .EE2024_Q_w_Solarthermie_Normal = Nullnummer(0)
                        .EE2024_Q_w_Waermeerzeuger_Normal = Nullnummer(0)

                        ' At most one of these allocation buckets is filled below, chosen by
                        ' EE2024_Zuordnung_Waermeerzeuger; the rest stay at the zero set here.
                        .EE2024_Zuordnung_Q_w_Sol_Normal = Nullnummer(0)
                        .EE2024_Zuordnung_Q_w_outg_EE_Brennstoff_Normal = Nullnummer(0)
                        .EE2024_Zuordnung_Q_w_outg_WP_Normal = Nullnummer(0)
                        .EE2024_Zuordnung_Q_w_outg_Bio_Normal = Nullnummer(0)
                        .EE2024_Zuordnung_Q_w_outg_Waermenetz_Normal = Nullnummer(0)
                        .EE2024_Zuordnung_Q_w_outg_Strom_Normal = Nullnummer(0)
                        .EE2024_Zuordnung_Q_w_outg_Abwaerme_Normal = Nullnummer(0)
                        .EE2024_Zuordnung_Q_w_in_Normal = Nullnummer(0)
                        .EE2024_Zuordnung_Q_w_outg_WP_RLT_Normal = Nullnummer(0)
                        .EE2024_Q_w_p_Strom_fuer_PV_Normal = Nullnummer(0)

                    Case VarNutzung.WE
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
                End Select

                ' Base figures are copied unconditionally, so total outgoing heat with and without
                ' solar deduction and the solar contribution are reported even when no renewable
                ' class applies.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        .EE_Klasse_Q_w_outg_mit_Solarabzug_Normal = .Q_w_outg_mit_Solarabzug_Normal
                        .EE_Klasse_Q_w_outg_ohne_Solarabzug_Normal = .Q_w_outg_ohne_Solarabzug_Normal
                        .EE_Klasse_Q_w_Solarthermie_Normal = .Q_w_sol_Normal

                        .EE2024_Q_w_outg_mit_Solarabzug_Normal = .Q_w_outg_mit_Solarabzug_Normal
                        .EE2024_Q_w_outg_ohne_Solarabzug_Normal = .Q_w_outg_ohne_Solarabzug_Normal

                        ' Solar heat is credited to EE2024 only when the solar system is flagged
                        ' active. Its allocation bucket is filled only for code 0; any other code
                        ' leaves EE2024_Zuordnung_Q_w_Sol at zero while EE2024_Q_w_Solarthermie
                        ' still holds Q_w_sol.
                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Aktiv_Solaranlage = True Then
                            .EE2024_Q_w_Solarthermie_Normal = .Q_w_sol_Normal
                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Zuordnung_Solaranlage
                                Case 0
                                    .EE2024_Zuordnung_Q_w_Sol_Normal = .Q_w_sol_Normal
                            End Select
                        End If

                        ' The generator share uses the heat after solar deduction, so solar heat
                        ' credited above is not counted again here. Codes 1 to 8 each select one
                        ' bucket, e.g. code 2 puts the whole Q_w_outg_mit_Solarabzug into the WP
                        ' bucket. Code 0 or any code above 8 fills none.
                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Aktiv_Waermeerzeuger = True Then
                            .EE2024_Q_w_Waermeerzeuger_Normal = .Q_w_outg_mit_Solarabzug_Normal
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
                        ' The EE2024 electricity figure is copied for every generator type,
                        ' whereas its EE_Klasse counterpart is set only in the heat-pump type
                        ' branches further down.
                        .EE2024_Q_w_p_Strom_fuer_PV_Normal = .Q_w_p_Normal

                    ' Mirrors the Nutz branch field for field, reading and writing the _WE
                    ' variants.
                    Case VarNutzung.WE
                        .EE_Klasse_Q_w_outg_mit_Solarabzug_WE = .Q_w_outg_mit_Solarabzug_WE
                        .EE_Klasse_Q_w_outg_ohne_Solarabzug_WE = .Q_w_outg_ohne_Solarabzug_WE
                        .EE_Klasse_Q_w_Solarthermie_WE = .Q_w_sol_WE

                        .EE2024_Q_w_outg_mit_Solarabzug_WE = .Q_w_outg_mit_Solarabzug_WE
                        .EE2024_Q_w_outg_ohne_Solarabzug_WE = .Q_w_outg_ohne_Solarabzug_WE

                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Aktiv_Solaranlage = True Then
                            .EE2024_Q_w_Solarthermie_WE = .Q_w_sol_WE
                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Zuordnung_Solaranlage
                                Case 0
                                    .EE2024_Zuordnung_Q_w_Sol_WE = .Q_w_sol_WE
                            End Select
                        End If

                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Aktiv_Waermeerzeuger = True Then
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
                End Select

                ' These descriptive fields carry no usage suffix, so every call writes them. They
                ' hold what the most recent call, Nutz or WE, found for the current system.
                .EE2024_Q_w_Solarthermie_Erzeuger = DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Heizwaermeerzeuger_Solaranlage
                .EE2024_Q_w_Solarthermie_Energietraeger = DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Energietraeger_Solaranlage
                .EE2024_Q_w_Solarthermie_Zuordnung = DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Zuordnung_Solaranlage

                .EE2024_Q_w_Waermeerzeuger_Erzeuger = DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Heizwaermeerzeuger_Waermeerzeuger
                .EE2024_Q_w_Waermeerzeuger_Energietraeger = DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Energietraeger_Waermeerzeuger
                .EE2024_Q_w_Waermeerzeuger_Zuordnung = DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Zuordnung_Waermeerzeuger
                .EE2024_Q_w_Waermeerzeuger_Anteil = DLL_Zone.Warmwasser(DLL_Anlagennummer).EE2024_Energietraeger_Anteil_Waermeerzeuger

                ' Classifies the generator by type range and, for the ranges that check a carrier,
                ' also by energy carrier code. A matching case writes heat into exactly one
                ' EE_Klasse source field. Types or carriers with no match leave every class at its
                ' reset value of zero.
                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ
                    ' Types 1 to 19 and 27 to 49 count as gaseous biomass only with carrier 12, 13
                    ' or 14. The whole heat before solar deduction is booked.
                    Case 1 To 19, 27 To 49
                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Energietraeger
                            Case 12, 13, 14
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        .EE_Klasse_Q_w_GasfoermigeBiomasse_Normal = .Q_w_outg_ohne_Solarabzug_Normal
                                    Case VarNutzung.WE
                                        .EE_Klasse_Q_w_GasfoermigeBiomasse_WE = .Q_w_outg_ohne_Solarabzug_WE
                                End Select
                        End Select

                    ' Types 20 to 26 count as solid biomass only with carrier 5, again using heat
                    ' before solar deduction.
                    Case 20 To 26
                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Energietraeger
                            Case 5
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        .EE_Klasse_Q_w_FesteBiomasse_Normal = .Q_w_outg_ohne_Solarabzug_Normal
                                    Case VarNutzung.WE
                                        .EE_Klasse_Q_w_FesteBiomasse_WE = .Q_w_outg_ohne_Solarabzug_WE
                                End Select
                        End Select

                    ' Types 60 and 61 are matched by an empty branch, so they receive no renewable
                    ' class.
                    Case 60, 61

                    ' Types 100 to 124 count as district heat only with carrier 7 or 9.
                    Case 100 To 124
                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Energietraeger
                            Case 7, 9
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        .EE_Klasse_Q_w_Fernwaerme_Normal = .Q_w_outg_ohne_Solarabzug_Normal
                                    Case VarNutzung.WE
                                        .EE_Klasse_Q_w_Fernwaerme_WE = .Q_w_outg_ohne_Solarabzug_WE
                                End Select
                        End Select

                    ' Type 125 credits the ambient-heat share of heat-pump output. Each month
                    ' takes the output after solar deduction times (1 - 1/annual Arbeitszahl).
                    ' With an Arbeitszahl of 4 and 200 in January, January gets 200 * 0.75 = 150.
                    ' The same annual factor applies to every month. Arbeitszahl.Jahr must be
                    ' nonzero. A value below 1 makes the share negative; for example 0.5 gives 1 -
                    ' 2 = -1.
                    Case 125
                        Select Case Nutzung
                            Case VarNutzung.Nutz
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
                                ' The annual field is rebuilt through Jahressumme from the twelve
                                ' monthly values, so it must stay after the last month is set.
                                .EE_Klasse_Q_w_Umweltwaerme_Normal.Jahr = Jahressumme(.EE_Klasse_Q_w_Umweltwaerme_Normal)
                                ' EE_Klasse electricity for the PV figure is set only in the
                                ' heat-pump branches (types 125, 126, 127, 128, 130 and 131), so
                                ' for all other types it stays zero.
                                .EE_Klasse_Q_w_p_Strom_fuer_PV_Normal = .Q_w_p_Normal

                            Case VarNutzung.WE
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
                        End Select

                    ' Uses the same formula and ordering as type 125 but books the result as
                    ' geothermal heat.
                    Case 126, 127, 128, 130, 131
                        Select Case Nutzung
                            Case VarNutzung.Nutz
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
                                .EE_Klasse_Q_w_Geothermie_Normal.Jahr = Jahressumme(.EE_Klasse_Q_w_Geothermie_Normal)
                                .EE_Klasse_Q_w_p_Strom_fuer_PV_Normal = .Q_w_p_Normal

                            Case VarNutzung.WE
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
                        End Select

                    ' Types 129 and 132 to 134 have empty branches, so, like unlisted types, they
                    ' keep all classes at zero.
                    Case 129, 132
                    Case 133
                    Case 134
                End Select
            End With

        Catch ex As Exception
            ' Any exception is shown to the user with its stack trace and then swallowed. The
            ' remaining assignments are skipped, so the results can be partly reset and partly
            ' filled, and the caller receives no exception.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the largest of twelve values. The running maximum starts at 0, so the result is
    ''' never below zero: (-3, 5, 2, ...) gives 5, while twelve negative values give 0. Ties keep
    ''' the later argument, which has the same value. On Error Resume Next makes an error in any
    ''' line skip that line instead of raising.
    ''' </summary>
    Function Math_Max_Jahr(Wert1 As Single, Wert2 As Single, Wert3 As Single, Wert4 As Single, Wert5 As Single, Wert6 As Single, Wert7 As Single, Wert8 As Single, Wert9 As Single, Wert10 As Single, Wert11 As Single, Wert12 As Single) As Single
        On Error Resume Next

        Dim Wert As Single = 0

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

        Math_Max_Jahr = Wert
    End Function

    ''' <summary>
    ''' Builds a result record with every month and Jahr set to the same Wert, and the function name
    ''' serves as the return variable filled in the With block. Jahr receives Wert, not twelve times
    ''' Wert. The annual field therefore matches a sum of the months only for 0, which is the value
    ''' this file passes.
    ''' </summary>
    Function Nullnummer(Wert As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        With Nullnummer
            .Januar = Wert
            .Februar = Wert
            .Maerz = Wert
            .April = Wert
            .Mai = Wert
            .Juni = Wert
            .Juli = Wert
            .August = Wert
            .September = Wert
            .Oktober = Wert
            .November = Wert
            .Dezember = Wert
            .Jahr = Wert
        End With
    End Function

End Class
