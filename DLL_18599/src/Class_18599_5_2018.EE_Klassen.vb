' Splits the heating output of one heating system into renewable-energy result categories for the
' usage kind Nutz (fields ending in _Normal) or WE (fields ending in _WE), writing them into
' DLL_Zone_Ergebnisse. A call first resets every category for the chosen usage. It then copies the
' output and solar figures and routes them into EE2024 allocation fields, according to the active
' flags and allocation codes of DLL_Zone.Heizung(DLL_Anlagennummer). Finally it fills the
' EE_Klasse categories by generator type and energy carrier. The method only reads the Q_h output,
' solar, auxiliary and Arbeitszahl results and DLL_Anlagennummer, so all of them must be set
' before the call.
Option Strict Off
Option Explicit On

Imports System.Math

Imports DLL_Structure
Imports DLL_Structure.MathF
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_5_2018

    ''' <summary>
    ''' Any VarNutzung other than Nutz or WE writes none of the suffixed fields, but the unsuffixed
    ''' EE2024 metadata further down is still overwritten.
    ''' </summary>
    Sub Berechnung_EE_Klassen(ByVal Nutzung As VarNutzung)

        ' An exception ends the calculation at the failing step; the handler at the end shows it
        ' and does not rethrow, so the caller continues with whatever fields were written up to
        ' that point.
        Try

            ' Members with a leading dot belong to the zone results record; the heating
            ' configuration is always read from DLL_Zone.Heizung at index DLL_Anlagennummer.
            With DLL_Zone_Ergebnisse
                ' Every output of this method for the chosen usage is first set to Nullnummer(0),
                ' because the later branches each write only one category, or none, depending on
                ' flags, codes and generator type. Without this reset, a category written on an
                ' earlier call for another system or configuration would survive into this result.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        .EE_Klasse_Q_h_outg_mit_Solarabzug_Normal = Nullnummer(0)
                        .EE_Klasse_Q_h_outg_ohne_Solarabzug_Normal = Nullnummer(0)
                        .EE_Klasse_Q_h_Solarthermie_Normal = Nullnummer(0)
                        .EE_Klasse_Q_h_Geothermie_Normal = Nullnummer(0)
                        .EE_Klasse_Q_h_Umweltwaerme_Normal = Nullnummer(0)
                        .EE_Klasse_Q_h_Abwaermeabwasser_Normal = Nullnummer(0)
                        .EE_Klasse_Q_h_FesteBiomasse_Normal = Nullnummer(0)
                        .EE_Klasse_Q_h_GasfoermigeBiomasse_Normal = Nullnummer(0)
                        .EE_Klasse_Q_h_Fernwaerme_Normal = Nullnummer(0)
                        .EE_Klasse_Q_h_p_Strom_fuer_PV_Normal = Nullnummer(0)

                        ' The EE2024 allocation targets are reset too, since at most one of them
                        ' is written per call by the allocation code below.
                        .EE2024_Q_h_outg_mit_Solarabzug_Normal = Nullnummer(0)
                        .EE2024_Q_h_outg_ohne_Solarabzug_Normal = Nullnummer(0)
                        .EE2024_Q_h_Solarthermie_Normal = Nullnummer(0)
                        .EE2024_Q_h_Waermeerzeuger_Normal = Nullnummer(0)
                        .EE2024_Zuordnung_Q_h_Sol_Normal = Nullnummer(0)
                        .EE2024_Zuordnung_Q_h_outg_EE_Brennstoff_Normal = Nullnummer(0)
                        .EE2024_Zuordnung_Q_h_outg_WP_Normal = Nullnummer(0)
                        .EE2024_Zuordnung_Q_h_outg_Bio_Normal = Nullnummer(0)
                        .EE2024_Zuordnung_Q_h_outg_Waermenetz_Normal = Nullnummer(0)
                        .EE2024_Zuordnung_Q_h_outg_Strom_Normal = Nullnummer(0)
                        .EE2024_Zuordnung_Q_h_outg_Abwaerme_Normal = Nullnummer(0)
                        .EE2024_Zuordnung_Q_h_in_Normal = Nullnummer(0)
                        .EE2024_Zuordnung_Q_h_outg_WP_RLT_Normal = Nullnummer(0)
                        .EE2024_Q_h_p_Strom_fuer_PV_Normal = Nullnummer(0)

                    ' Same reset for the WE fields; a WE call leaves the _Normal fields untouched,
                    ' so both usages of a zone can be computed by two separate calls.
                    Case VarNutzung.WE
                        .EE_Klasse_Q_h_outg_mit_Solarabzug_WE = Nullnummer(0)
                        .EE_Klasse_Q_h_outg_ohne_Solarabzug_WE = Nullnummer(0)
                        .EE_Klasse_Q_h_Solarthermie_WE = Nullnummer(0)
                        .EE_Klasse_Q_h_Geothermie_WE = Nullnummer(0)
                        .EE_Klasse_Q_h_Umweltwaerme_WE = Nullnummer(0)
                        .EE_Klasse_Q_h_Abwaermeabwasser_WE = Nullnummer(0)
                        .EE_Klasse_Q_h_FesteBiomasse_WE = Nullnummer(0)
                        .EE_Klasse_Q_h_GasfoermigeBiomasse_WE = Nullnummer(0)
                        .EE_Klasse_Q_h_Fernwaerme_WE = Nullnummer(0)
                        .EE_Klasse_Q_h_p_Strom_fuer_PV_WE = Nullnummer(0)

                        .EE2024_Q_h_outg_mit_Solarabzug_WE = Nullnummer(0)
                        .EE2024_Q_h_outg_ohne_Solarabzug_WE = Nullnummer(0)
                        .EE2024_Q_h_Solarthermie_WE = Nullnummer(0)
                        .EE2024_Q_h_Waermeerzeuger_WE = Nullnummer(0)
                        .EE2024_Zuordnung_Q_h_Sol_WE = Nullnummer(0)
                        .EE2024_Zuordnung_Q_h_outg_EE_Brennstoff_WE = Nullnummer(0)
                        .EE2024_Zuordnung_Q_h_outg_WP_WE = Nullnummer(0)
                        .EE2024_Zuordnung_Q_h_outg_Bio_WE = Nullnummer(0)
                        .EE2024_Zuordnung_Q_h_outg_Waermenetz_WE = Nullnummer(0)
                        .EE2024_Zuordnung_Q_h_outg_Strom_WE = Nullnummer(0)
                        .EE2024_Zuordnung_Q_h_outg_Abwaerme_WE = Nullnummer(0)
                        .EE2024_Zuordnung_Q_h_in_WE = Nullnummer(0)
                        .EE2024_Zuordnung_Q_h_outg_WP_RLT_WE = Nullnummer(0)
                        .EE2024_Q_h_p_Strom_fuer_PV_WE = Nullnummer(0)

                End Select

                ' These copies run on every Nutz call, whatever the generator type, so the
                ' EE_Klasse totals and solar share always mirror the current Q_h results.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        .EE_Klasse_Q_h_outg_mit_Solarabzug_Normal = .Q_h_outg_mit_Solarabzug_Normal
                        .EE_Klasse_Q_h_outg_ohne_Solarabzug_Normal = .Q_h_outg_ohne_Solarabzug_Normal
                        .EE_Klasse_Q_h_Solarthermie_Normal = .Q_h_sol_Normal

                        .EE2024_Q_h_outg_mit_Solarabzug_Normal = .Q_h_outg_mit_Solarabzug_Normal
                        .EE2024_Q_h_outg_ohne_Solarabzug_Normal = .Q_h_outg_ohne_Solarabzug_Normal
                        ' The EE2024 solar share is taken over only when the solar system is
                        ' flagged active; otherwise it keeps the reset value.
                        If DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Aktiv_Solaranlage Then
                            .EE2024_Q_h_Solarthermie_Normal = .Q_h_sol_Normal

                            ' Only allocation code 0 is handled; with any other solar code
                            ' EE2024_Zuordnung_Q_h_Sol_Normal stays at its reset value, while
                            ' EE2024_Q_h_Solarthermie_Normal still holds the solar heat.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Zuordnung_Solaranlage
                                Case 0 ' Q̇_x_sol zu  Q̇_x_y;outg;EE_Waerme;2024 addieren.
                                    .EE2024_Zuordnung_Q_h_Sol_Normal = .Q_h_sol_Normal
                            End Select
                        End If

                        ' For an active generator, the output after solar deduction is booked as
                        ' generator heat and then, by allocation code, into exactly one target
                        ' field. Example: code 2 puts the value into
                        ' EE2024_Zuordnung_Q_h_outg_WP_Normal and leaves the other seven targets
                        ' at their reset value; a code outside 1 to 8 fills no target.
                        If DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Aktiv_Waermeerzeuger Then
                            .EE2024_Q_h_Waermeerzeuger_Normal = .Q_h_outg_mit_Solarabzug_Normal

                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Zuordnung_Waermeerzeuger
                                Case 1 ' Q̇_x_y;outg addieren.
                                    .EE2024_Zuordnung_Q_h_outg_EE_Brennstoff_Normal = .Q_h_outg_mit_Solarabzug_Normal
                                Case 2 ' Q̇_x_y;outg addieren.
                                    .EE2024_Zuordnung_Q_h_outg_WP_Normal = .Q_h_outg_mit_Solarabzug_Normal
                                Case 3 ' Q̇_x_y;outg addieren.
                                    .EE2024_Zuordnung_Q_h_outg_Bio_Normal = .Q_h_outg_mit_Solarabzug_Normal
                                Case 4 ' Q̇_x_y;outg addieren.
                                    .EE2024_Zuordnung_Q_h_outg_Waermenetz_Normal = .Q_h_outg_mit_Solarabzug_Normal
                                Case 5 ' Q̇_x_y;outg addieren.
                                    .EE2024_Zuordnung_Q_h_outg_Strom_Normal = .Q_h_outg_mit_Solarabzug_Normal
                                Case 6 ' Q̇_x_y;outg addieren.
                                    .EE2024_Zuordnung_Q_h_outg_Abwaerme_Normal = .Q_h_outg_mit_Solarabzug_Normal
                                Case 7 ' Q̇_x_y;out und Q̇_x_y;outg addieren.
                                    ' Code 7 writes the Q_h_in target rather than an outg one,
                                    ' although the source is the same output after solar
                                    ' deduction.
                                    .EE2024_Zuordnung_Q_h_in_Normal = .Q_h_outg_mit_Solarabzug_Normal
                                Case 8 ' Q̇_x_outg zu Q̇_x_RLT addieren.
                                    ' Code 8 feeds the RLT target, again from the same source
                                    ' value.
                                    .EE2024_Zuordnung_Q_h_outg_WP_RLT_Normal = .Q_h_outg_mit_Solarabzug_Normal
                            End Select
                        End If

                        ' Auxiliary energy is copied for EE2024 on every Nutz call, independent of
                        ' the active flags. Its EE_Klasse counterpart is set only in the heat pump
                        ' branches below.
                        .EE2024_Q_h_p_Strom_fuer_PV_Normal = .Q_h_p_Normal

                    ' The WE branch mirrors the Nutz branch field for field, reading the _WE
                    ' results from the same heating entry; a change to one branch normally needs
                    ' the same change in the other.
                    Case VarNutzung.WE
                        .EE_Klasse_Q_h_outg_mit_Solarabzug_WE = .Q_h_outg_mit_Solarabzug_WE
                        .EE_Klasse_Q_h_outg_ohne_Solarabzug_WE = .Q_h_outg_ohne_Solarabzug_WE
                        .EE_Klasse_Q_h_Solarthermie_WE = .Q_h_sol_WE

                        .EE2024_Q_h_outg_mit_Solarabzug_WE = .Q_h_outg_mit_Solarabzug_WE
                        .EE2024_Q_h_outg_ohne_Solarabzug_WE = .Q_h_outg_ohne_Solarabzug_WE
                        If DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Aktiv_Solaranlage Then

                            .EE2024_Q_h_Solarthermie_WE = .Q_h_sol_WE

                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Zuordnung_Solaranlage
                                Case 0 ' Q̇_x_sol zu  Q̇_x_y;outg;EE_Waerme;2024 addieren.
                                    .EE2024_Zuordnung_Q_h_Sol_WE = .Q_h_sol_WE
                            End Select
                        End If

                        ' Same allocation table as for Nutz: each of the codes 1 to 8 routes
                        ' Q_h_outg_mit_Solarabzug_WE into one target, and any other code routes it
                        ' into none.
                        If DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Aktiv_Waermeerzeuger Then
                            .EE2024_Q_h_Waermeerzeuger_WE = .Q_h_outg_mit_Solarabzug_WE

                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Zuordnung_Waermeerzeuger
                                Case 1 ' Q̇_x_y;outg addieren.
                                    .EE2024_Zuordnung_Q_h_outg_EE_Brennstoff_WE = .Q_h_outg_mit_Solarabzug_WE
                                Case 2 ' Q̇_x_y;outg addieren.
                                    .EE2024_Zuordnung_Q_h_outg_WP_WE = .Q_h_outg_mit_Solarabzug_WE
                                Case 3 ' Q̇_x_y;outg addieren.
                                    .EE2024_Zuordnung_Q_h_outg_Bio_WE = .Q_h_outg_mit_Solarabzug_WE
                                Case 4 ' Q̇_x_y;outg addieren.
                                    .EE2024_Zuordnung_Q_h_outg_Waermenetz_WE = .Q_h_outg_mit_Solarabzug_WE
                                Case 5 ' Q̇_x_y;outg addieren.
                                    .EE2024_Zuordnung_Q_h_outg_Strom_WE = .Q_h_outg_mit_Solarabzug_WE
                                Case 6 ' Q̇_x_y;outg addieren.
                                    .EE2024_Zuordnung_Q_h_outg_Abwaerme_WE = .Q_h_outg_mit_Solarabzug_WE
                                Case 7 ' Q̇_x_y;out und Q̇_x_y;outg addieren.
                                    .EE2024_Zuordnung_Q_h_in_WE = .Q_h_outg_mit_Solarabzug_WE
                                Case 8 ' Q̇_x_outg zu Q̇_x_RLT addieren.
                                    .EE2024_Zuordnung_Q_h_outg_WP_RLT_WE = .Q_h_outg_mit_Solarabzug_WE
                            End Select
                        End If

                        ' Copied unconditionally, as in the Nutz branch.
                        .EE2024_Q_h_p_Strom_fuer_PV_WE = .Q_h_p_WE

                End Select

                ' The solar and generator configuration is copied into unsuffixed result fields on
                ' every call, whatever Nutzung is. After a Nutz call followed by a WE call, they
                ' hold what the WE call read.
                .EE2024_Q_h_Solarthermie_Erzeuger = DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Heizwaermeerzeuger_Solaranlage
                .EE2024_Q_h_Solarthermie_Energietraeger = DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Energietraeger_Solaranlage
                .EE2024_Q_h_Solarthermie_Zuordnung = DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Zuordnung_Solaranlage
                .EE2024_Q_h_Waermeerzeuger_Erzeuger = DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Heizwaermeerzeuger_Waermeerzeuger
                .EE2024_Q_h_Waermeerzeuger_Energietraeger = DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Energietraeger_Waermeerzeuger
                .EE2024_Q_h_Waermeerzeuger_Zuordnung = DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Zuordnung_Waermeerzeuger
                .EE2024_Q_h_Waermeerzeuger_Anteil = DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Energietraeger_Anteil_Waermeerzeuger


                ' This classification fills the EE_Klasse categories. The generator type range
                ' picks a branch, and for fuel-based types the energy carrier code decides whether
                ' the output counts at all. Fuel and district heating branches book the full
                ' output without solar deduction (ohne_Solarabzug). The branches for types 125 to
                ' 128 book only a share of the output with solar deduction. Types matched by no
                ' Case, or by an empty one, leave every category at its reset value.
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ
                    ' Carriers 12, 13 and 14 send the output into the gaseous biomass field; any
                    ' other carrier adds nothing for these types.
                    Case 1 To 19, 27 To 49 ' feste/gasförmige Biomasse (Kessel, Brennwerttechnik, Herde, Wärmepumpen)
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger
                            Case 12, 13, 14
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        .EE_Klasse_Q_h_GasfoermigeBiomasse_Normal = .Q_h_outg_ohne_Solarabzug_Normal
                                    Case VarNutzung.WE
                                        .EE_Klasse_Q_h_GasfoermigeBiomasse_WE = .Q_h_outg_ohne_Solarabzug_WE
                                End Select
                        End Select
                    ' In this type range only carrier 5 counts, and it goes to the solid biomass
                    ' field.
                    Case 20 To 26 ' feste/gasförmige Biomasse (Kessel, Brennwerttechnik, Herde)
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger
                            Case 5
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        .EE_Klasse_Q_h_FesteBiomasse_Normal = .Q_h_outg_ohne_Solarabzug_Normal
                                    Case VarNutzung.WE
                                        .EE_Klasse_Q_h_FesteBiomasse_WE = .Q_h_outg_ohne_Solarabzug_WE
                                End Select
                        End Select
                    ' These types are matched but write no category, so their EE_Klasse fields
                    ' stay at the reset value.
                    Case 50 To 59, 62 To 64

                    ' Same carrier rule as the first range: 12, 13 or 14 go to gaseous biomass.
                    Case 75 To 84 ' feste/gasförmige Biomasse (Wärmepumpen)
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger
                            Case 12, 13, 14
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        .EE_Klasse_Q_h_GasfoermigeBiomasse_Normal = .Q_h_outg_ohne_Solarabzug_Normal
                                    Case VarNutzung.WE
                                        .EE_Klasse_Q_h_GasfoermigeBiomasse_WE = .Q_h_outg_ohne_Solarabzug_WE
                                End Select
                        End Select
                    ' Type 85 uses the same gaseous biomass carrier rule.
                    Case 85 ' gas
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger
                            Case 12, 13, 14
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        .EE_Klasse_Q_h_GasfoermigeBiomasse_Normal = .Q_h_outg_ohne_Solarabzug_Normal
                                    Case VarNutzung.WE
                                        .EE_Klasse_Q_h_GasfoermigeBiomasse_WE = .Q_h_outg_ohne_Solarabzug_WE
                                End Select
                        End Select
                    ' These types count only with carrier 7 or 9, which route the output to the
                    ' district heating field.
                    Case 100 To 124  'Fernwärme
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger
                            Case 7, 9
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        .EE_Klasse_Q_h_Fernwaerme_Normal = .Q_h_outg_ohne_Solarabzug_Normal
                                    Case VarNutzung.WE
                                        .EE_Klasse_Q_h_Fernwaerme_WE = .Q_h_outg_ohne_Solarabzug_WE
                                End Select
                        End Select
                    ' The share is each month's output after solar deduction times (1 -
                    ' 1/Arbeitszahl), using the annual Arbeitszahl for every month. Example: a
                    ' January output of 1200 with an annual Arbeitszahl of 4 gives 1200 × (1 -
                    ' 0.25) = 900. With an Arbeitszahl of 1 the share is 0.
                    Case 125 ' Umweltwärme
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                .EE_Klasse_Q_h_Umweltwaerme_Normal.Januar = .Q_h_outg_mit_Solarabzug_Normal.Januar * (1 - 1 / .Q_h_Arbeitszahl_Normal.Jahr)
                                .EE_Klasse_Q_h_Umweltwaerme_Normal.Februar = .Q_h_outg_mit_Solarabzug_Normal.Februar * (1 - 1 / .Q_h_Arbeitszahl_Normal.Jahr)
                                .EE_Klasse_Q_h_Umweltwaerme_Normal.Maerz = .Q_h_outg_mit_Solarabzug_Normal.Maerz * (1 - 1 / .Q_h_Arbeitszahl_Normal.Jahr)
                                .EE_Klasse_Q_h_Umweltwaerme_Normal.April = .Q_h_outg_mit_Solarabzug_Normal.April * (1 - 1 / .Q_h_Arbeitszahl_Normal.Jahr)
                                .EE_Klasse_Q_h_Umweltwaerme_Normal.Mai = .Q_h_outg_mit_Solarabzug_Normal.Mai * (1 - 1 / .Q_h_Arbeitszahl_Normal.Jahr)
                                .EE_Klasse_Q_h_Umweltwaerme_Normal.Juni = .Q_h_outg_mit_Solarabzug_Normal.Juni * (1 - 1 / .Q_h_Arbeitszahl_Normal.Jahr)
                                .EE_Klasse_Q_h_Umweltwaerme_Normal.Juli = .Q_h_outg_mit_Solarabzug_Normal.Juli * (1 - 1 / .Q_h_Arbeitszahl_Normal.Jahr)
                                .EE_Klasse_Q_h_Umweltwaerme_Normal.August = .Q_h_outg_mit_Solarabzug_Normal.August * (1 - 1 / .Q_h_Arbeitszahl_Normal.Jahr)
                                .EE_Klasse_Q_h_Umweltwaerme_Normal.September = .Q_h_outg_mit_Solarabzug_Normal.September * (1 - 1 / .Q_h_Arbeitszahl_Normal.Jahr)
                                .EE_Klasse_Q_h_Umweltwaerme_Normal.Oktober = .Q_h_outg_mit_Solarabzug_Normal.Oktober * (1 - 1 / .Q_h_Arbeitszahl_Normal.Jahr)
                                .EE_Klasse_Q_h_Umweltwaerme_Normal.November = .Q_h_outg_mit_Solarabzug_Normal.November * (1 - 1 / .Q_h_Arbeitszahl_Normal.Jahr)
                                .EE_Klasse_Q_h_Umweltwaerme_Normal.Dezember = .Q_h_outg_mit_Solarabzug_Normal.Dezember * (1 - 1 / .Q_h_Arbeitszahl_Normal.Jahr)
                                ' The year value comes from Jahressumme over the structure whose
                                ' months were just filled, so it must follow the twelve monthly
                                ' lines.
                                .EE_Klasse_Q_h_Umweltwaerme_Normal.Jahr = Jahressumme(.EE_Klasse_Q_h_Umweltwaerme_Normal)

                                ' Only the branches for types 125 to 128 set the EE_Klasse
                                ' auxiliary energy; every other type leaves it at the reset value.
                                .EE_Klasse_Q_h_p_Strom_fuer_PV_Normal = .Q_h_p_Normal

                            ' WE version of the same formula, using Q_h_Arbeitszahl_WE.Jahr for
                            ' every month.
                            Case VarNutzung.WE
                                .EE_Klasse_Q_h_Umweltwaerme_WE.Januar = .Q_h_outg_mit_Solarabzug_WE.Januar * (1 - 1 / .Q_h_Arbeitszahl_WE.Jahr)
                                .EE_Klasse_Q_h_Umweltwaerme_WE.Februar = .Q_h_outg_mit_Solarabzug_WE.Februar * (1 - 1 / .Q_h_Arbeitszahl_WE.Jahr)
                                .EE_Klasse_Q_h_Umweltwaerme_WE.Maerz = .Q_h_outg_mit_Solarabzug_WE.Maerz * (1 - 1 / .Q_h_Arbeitszahl_WE.Jahr)
                                .EE_Klasse_Q_h_Umweltwaerme_WE.April = .Q_h_outg_mit_Solarabzug_WE.April * (1 - 1 / .Q_h_Arbeitszahl_WE.Jahr)
                                .EE_Klasse_Q_h_Umweltwaerme_WE.Mai = .Q_h_outg_mit_Solarabzug_WE.Mai * (1 - 1 / .Q_h_Arbeitszahl_WE.Jahr)
                                .EE_Klasse_Q_h_Umweltwaerme_WE.Juni = .Q_h_outg_mit_Solarabzug_WE.Juni * (1 - 1 / .Q_h_Arbeitszahl_WE.Jahr)
                                .EE_Klasse_Q_h_Umweltwaerme_WE.Juli = .Q_h_outg_mit_Solarabzug_WE.Juli * (1 - 1 / .Q_h_Arbeitszahl_WE.Jahr)
                                .EE_Klasse_Q_h_Umweltwaerme_WE.August = .Q_h_outg_mit_Solarabzug_WE.August * (1 - 1 / .Q_h_Arbeitszahl_WE.Jahr)
                                .EE_Klasse_Q_h_Umweltwaerme_WE.September = .Q_h_outg_mit_Solarabzug_WE.September * (1 - 1 / .Q_h_Arbeitszahl_WE.Jahr)
                                .EE_Klasse_Q_h_Umweltwaerme_WE.Oktober = .Q_h_outg_mit_Solarabzug_WE.Oktober * (1 - 1 / .Q_h_Arbeitszahl_WE.Jahr)
                                .EE_Klasse_Q_h_Umweltwaerme_WE.November = .Q_h_outg_mit_Solarabzug_WE.November * (1 - 1 / .Q_h_Arbeitszahl_WE.Jahr)
                                .EE_Klasse_Q_h_Umweltwaerme_WE.Dezember = .Q_h_outg_mit_Solarabzug_WE.Dezember * (1 - 1 / .Q_h_Arbeitszahl_WE.Jahr)
                                .EE_Klasse_Q_h_Umweltwaerme_WE.Jahr = Jahressumme(.EE_Klasse_Q_h_Umweltwaerme_WE)

                                .EE_Klasse_Q_h_p_Strom_fuer_PV_WE = .Q_h_p_WE
                        End Select
                    ' Types 126 to 128 use the identical formula but write the geothermal field
                    ' instead of the ambient heat field. Example: a monthly output of 2000 with an
                    ' annual Arbeitszahl of 5 gives 2000 × (1 - 0.2) = 1600.
                    Case 126, 127, 128 ' Geothermie
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                .EE_Klasse_Q_h_Geothermie_Normal.Januar = .Q_h_outg_mit_Solarabzug_Normal.Januar * (1 - 1 / .Q_h_Arbeitszahl_Normal.Jahr)
                                .EE_Klasse_Q_h_Geothermie_Normal.Februar = .Q_h_outg_mit_Solarabzug_Normal.Februar * (1 - 1 / .Q_h_Arbeitszahl_Normal.Jahr)
                                .EE_Klasse_Q_h_Geothermie_Normal.Maerz = .Q_h_outg_mit_Solarabzug_Normal.Maerz * (1 - 1 / .Q_h_Arbeitszahl_Normal.Jahr)
                                .EE_Klasse_Q_h_Geothermie_Normal.April = .Q_h_outg_mit_Solarabzug_Normal.April * (1 - 1 / .Q_h_Arbeitszahl_Normal.Jahr)
                                .EE_Klasse_Q_h_Geothermie_Normal.Mai = .Q_h_outg_mit_Solarabzug_Normal.Mai * (1 - 1 / .Q_h_Arbeitszahl_Normal.Jahr)
                                .EE_Klasse_Q_h_Geothermie_Normal.Juni = .Q_h_outg_mit_Solarabzug_Normal.Juni * (1 - 1 / .Q_h_Arbeitszahl_Normal.Jahr)
                                .EE_Klasse_Q_h_Geothermie_Normal.Juli = .Q_h_outg_mit_Solarabzug_Normal.Juli * (1 - 1 / .Q_h_Arbeitszahl_Normal.Jahr)
                                .EE_Klasse_Q_h_Geothermie_Normal.August = .Q_h_outg_mit_Solarabzug_Normal.August * (1 - 1 / .Q_h_Arbeitszahl_Normal.Jahr)
                                .EE_Klasse_Q_h_Geothermie_Normal.September = .Q_h_outg_mit_Solarabzug_Normal.September * (1 - 1 / .Q_h_Arbeitszahl_Normal.Jahr)
                                .EE_Klasse_Q_h_Geothermie_Normal.Oktober = .Q_h_outg_mit_Solarabzug_Normal.Oktober * (1 - 1 / .Q_h_Arbeitszahl_Normal.Jahr)
                                .EE_Klasse_Q_h_Geothermie_Normal.November = .Q_h_outg_mit_Solarabzug_Normal.November * (1 - 1 / .Q_h_Arbeitszahl_Normal.Jahr)
                                .EE_Klasse_Q_h_Geothermie_Normal.Dezember = .Q_h_outg_mit_Solarabzug_Normal.Dezember * (1 - 1 / .Q_h_Arbeitszahl_Normal.Jahr)
                                ' The year total is computed after the months for the same reason
                                ' as in the ambient heat branch.
                                .EE_Klasse_Q_h_Geothermie_Normal.Jahr = Jahressumme(.EE_Klasse_Q_h_Geothermie_Normal)

                                .EE_Klasse_Q_h_p_Strom_fuer_PV_Normal = .Q_h_p_Normal

                            ' WE geothermal share, using the same formula with the WE Arbeitszahl.
                            Case VarNutzung.WE
                                .EE_Klasse_Q_h_Geothermie_WE.Januar = .Q_h_outg_mit_Solarabzug_WE.Januar * (1 - 1 / .Q_h_Arbeitszahl_WE.Jahr)
                                .EE_Klasse_Q_h_Geothermie_WE.Februar = .Q_h_outg_mit_Solarabzug_WE.Februar * (1 - 1 / .Q_h_Arbeitszahl_WE.Jahr)
                                .EE_Klasse_Q_h_Geothermie_WE.Maerz = .Q_h_outg_mit_Solarabzug_WE.Maerz * (1 - 1 / .Q_h_Arbeitszahl_WE.Jahr)
                                .EE_Klasse_Q_h_Geothermie_WE.April = .Q_h_outg_mit_Solarabzug_WE.April * (1 - 1 / .Q_h_Arbeitszahl_WE.Jahr)
                                .EE_Klasse_Q_h_Geothermie_WE.Mai = .Q_h_outg_mit_Solarabzug_WE.Mai * (1 - 1 / .Q_h_Arbeitszahl_WE.Jahr)
                                .EE_Klasse_Q_h_Geothermie_WE.Juni = .Q_h_outg_mit_Solarabzug_WE.Juni * (1 - 1 / .Q_h_Arbeitszahl_WE.Jahr)
                                .EE_Klasse_Q_h_Geothermie_WE.Juli = .Q_h_outg_mit_Solarabzug_WE.Juli * (1 - 1 / .Q_h_Arbeitszahl_WE.Jahr)
                                .EE_Klasse_Q_h_Geothermie_WE.August = .Q_h_outg_mit_Solarabzug_WE.August * (1 - 1 / .Q_h_Arbeitszahl_WE.Jahr)
                                .EE_Klasse_Q_h_Geothermie_WE.September = .Q_h_outg_mit_Solarabzug_WE.September * (1 - 1 / .Q_h_Arbeitszahl_WE.Jahr)
                                .EE_Klasse_Q_h_Geothermie_WE.Oktober = .Q_h_outg_mit_Solarabzug_WE.Oktober * (1 - 1 / .Q_h_Arbeitszahl_WE.Jahr)
                                .EE_Klasse_Q_h_Geothermie_WE.November = .Q_h_outg_mit_Solarabzug_WE.November * (1 - 1 / .Q_h_Arbeitszahl_WE.Jahr)
                                .EE_Klasse_Q_h_Geothermie_WE.Dezember = .Q_h_outg_mit_Solarabzug_WE.Dezember * (1 - 1 / .Q_h_Arbeitszahl_WE.Jahr)
                                .EE_Klasse_Q_h_Geothermie_WE.Jahr = Jahressumme(.EE_Klasse_Q_h_Geothermie_WE)

                                .EE_Klasse_Q_h_p_Strom_fuer_PV_WE = .Q_h_p_WE
                        End Select
                    ' Types 129, 130 and 131 to 149 are matched but add nothing, so their
                    ' categories remain at the reset value.
                    Case 129 ' Abwärme 2021

                    Case 130 ' Solare Kälte 2021

                    Case 131 To 149 'Variabel

                End Select
            End With
        Catch ex As Exception
            ' The message and stack trace are shown in a modal dialog; after it closes, the Sub
            ' returns normally.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
End Class
