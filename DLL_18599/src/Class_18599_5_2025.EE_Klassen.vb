' Splits a zone's heating results for one heating system into renewable-energy shares and stores
' them on DLL_Zone_Ergebnisse, in two parallel sets of result fields, the EE_Klasse_ set and the
' EE2024_ set. Berechnung_EE_Klassen reads already computed values for either the Nutz or the WE
' variant: Q_h_outg_mit_Solarabzug, Q_h_outg_ohne_Solarabzug, Q_h_sol, Q_h_p and Q_h_Arbeitszahl.
' It combines them with the settings of DLL_Zone.Heizung(DLL_Anlagennummer). It first resets the
' target fields, then copies values according to activation flags and Zuordnung codes, then copies
' the system's descriptive settings, and finally picks an EE class bucket from the generator type
' and energy carrier. Callers must set DLL_Anlagennummer and finish the heating results for the
' chosen Nutzung before calling it.
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_5_2025

#Region "5.7.1.5.4	Primärenergiebedarfs-Klasse"

    '5.7.1.5.4	Primärenergiebedarfs-Klasse

    ''' <summary>
    ''' Berechnung TEK EE-Klasse des End- und Primärenergiebedarfs für Heizung
    ''' </summary>
    ''' <param name="Nutzung"></param>
    ''' <remarks></remarks>
    Public Sub Berechnung_EE_Klassen(Nutzung As VarNutzung)
        ' Any exception inside the block ends the sub after a message box. Fields written before
        ' the failure keep their new values and the later steps do not run, so a result set can be
        ' left partly reset.
        Try
            With DLL_Zone_Ergebnisse

                ' Only the fields of the requested Nutzung are reset with Nullnummer(0), so the
                ' other variant's results from an earlier call stay untouched. The reset matters
                ' because most later assignments are conditional: without it, a bucket filled for
                ' an earlier system or generator type would survive when the current settings no
                ' longer select it. A Nutzung other than Nutz or WE resets nothing here.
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

                        ' The EE2024 totals and the nine Zuordnung buckets are reset together.
                        ' Below, at most one Zuordnung bucket per source (solar or generator) gets
                        ' a value, so all the others must already read as reset.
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

                        ' This field is reset here even though the Nutz branch of the copy step
                        ' always overwrites it with Q_h_p_Normal.
                        .EE2024_Q_h_p_Strom_fuer_PV_Normal = Nullnummer(0)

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


                ' For the same Nutzung, the EE_Klasse_ totals, the EE_Klasse_ solar value and the
                ' EE2024_ outg totals are always copied. The EE2024 solar and generator parts
                ' depend on the activation flags of the heating system.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        .EE_Klasse_Q_h_outg_mit_Solarabzug_Normal = .Q_h_outg_mit_Solarabzug_Normal
                        .EE_Klasse_Q_h_outg_ohne_Solarabzug_Normal = .Q_h_outg_ohne_Solarabzug_Normal
                        .EE_Klasse_Q_h_Solarthermie_Normal = .Q_h_sol_Normal


                        .EE2024_Q_h_outg_mit_Solarabzug_Normal = .Q_h_outg_mit_Solarabzug_Normal
                        .EE2024_Q_h_outg_ohne_Solarabzug_Normal = .Q_h_outg_ohne_Solarabzug_Normal
                        ' The solar thermal share is only reported when EE2024_Aktiv_Solaranlage
                        ' is True. Otherwise EE2024_Q_h_Solarthermie_Normal keeps its reset value,
                        ' even if Q_h_sol_Normal is non-zero.
                        If DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Aktiv_Solaranlage = True Then
                            .EE2024_Q_h_Solarthermie_Normal = .Q_h_sol_Normal

                            ' Only Zuordnung code 0 is handled for the solar share. Any other code
                            ' leaves EE2024_Zuordnung_Q_h_Sol_Normal at its reset value, while
                            ' EE2024_Q_h_Solarthermie_Normal is still filled.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Zuordnung_Solaranlage
                                Case Is = 0
                                    .EE2024_Zuordnung_Q_h_Sol_Normal = .Q_h_sol_Normal
                            End Select
                        End If

                        ' The generator share takes Q_h_outg_mit_Solarabzug_Normal, not the
                        ' ohne_Solarabzug value copied above, and is only set when
                        ' EE2024_Aktiv_Waermeerzeuger is True.
                        If DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Aktiv_Waermeerzeuger = True Then
                            .EE2024_Q_h_Waermeerzeuger_Normal = .Q_h_outg_mit_Solarabzug_Normal

                            ' The code picks exactly one of eight buckets (1 to 8) and puts the
                            ' whole generator share there. Example: code 2 writes
                            ' Q_h_outg_mit_Solarabzug_Normal into
                            ' EE2024_Zuordnung_Q_h_outg_WP_Normal and the other seven keep their
                            ' reset values. Code 0, or any value above 8, fills none of them while
                            ' EE2024_Q_h_Waermeerzeuger_Normal is still set.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Zuordnung_Waermeerzeuger

                                Case Is = 1
                                    .EE2024_Zuordnung_Q_h_outg_EE_Brennstoff_Normal = .Q_h_outg_mit_Solarabzug_Normal

                                Case Is = 2
                                    .EE2024_Zuordnung_Q_h_outg_WP_Normal = .Q_h_outg_mit_Solarabzug_Normal

                                Case Is = 3
                                    .EE2024_Zuordnung_Q_h_outg_Bio_Normal = .Q_h_outg_mit_Solarabzug_Normal

                                Case Is = 4
                                    .EE2024_Zuordnung_Q_h_outg_Waermenetz_Normal = .Q_h_outg_mit_Solarabzug_Normal

                                Case Is = 5
                                    .EE2024_Zuordnung_Q_h_outg_Strom_Normal = .Q_h_outg_mit_Solarabzug_Normal

                                Case Is = 6
                                    .EE2024_Zuordnung_Q_h_outg_Abwaerme_Normal = .Q_h_outg_mit_Solarabzug_Normal

                                Case Is = 7
                                    .EE2024_Zuordnung_Q_h_in_Normal = .Q_h_outg_mit_Solarabzug_Normal

                                Case Is = 8
                                    .EE2024_Zuordnung_Q_h_outg_WP_RLT_Normal = .Q_h_outg_mit_Solarabzug_Normal

                            End Select
                        End If

                        ' This value is copied whatever the generator type is.
                        ' EE_Klasse_Q_h_p_Strom_fuer_PV_Normal, by contrast, is only filled
                        ' further down for types 125, 126, 127, 128, 130 and 131.
                        .EE2024_Q_h_p_Strom_fuer_PV_Normal = .Q_h_p_Normal

                    ' The same steps as in the Nutz branch are applied to the _WE fields and _WE
                    ' source values. A change to one branch normally needs the same change in the
                    ' other to keep both variants consistent.
                    Case VarNutzung.WE
                        .EE_Klasse_Q_h_outg_mit_Solarabzug_WE = .Q_h_outg_mit_Solarabzug_WE
                        .EE_Klasse_Q_h_outg_ohne_Solarabzug_WE = .Q_h_outg_ohne_Solarabzug_WE
                        .EE_Klasse_Q_h_Solarthermie_WE = .Q_h_sol_WE

                        .EE2024_Q_h_outg_mit_Solarabzug_WE = .Q_h_outg_mit_Solarabzug_WE
                        .EE2024_Q_h_outg_ohne_Solarabzug_WE = .Q_h_outg_ohne_Solarabzug_WE
                        ' As for Nutz, the solar value counts only when EE2024_Aktiv_Solaranlage
                        ' is True, and its Zuordnung bucket is filled only for code 0.
                        If DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Aktiv_Solaranlage = True Then
                            .EE2024_Q_h_Solarthermie_WE = .Q_h_sol_WE

                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Zuordnung_Solaranlage
                                Case Is = 0
                                    .EE2024_Zuordnung_Q_h_Sol_WE = .Q_h_sol_WE
                            End Select
                        End If

                        ' Same gating and the same code-to-bucket mapping 1 to 8 as in the Nutz
                        ' branch, again using the mit_Solarabzug output.
                        If DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Aktiv_Waermeerzeuger = True Then

                            .EE2024_Q_h_Waermeerzeuger_WE = .Q_h_outg_mit_Solarabzug_WE

                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Zuordnung_Waermeerzeuger

                                Case Is = 1
                                    .EE2024_Zuordnung_Q_h_outg_EE_Brennstoff_WE = .Q_h_outg_mit_Solarabzug_WE

                                Case Is = 2
                                    .EE2024_Zuordnung_Q_h_outg_WP_WE = .Q_h_outg_mit_Solarabzug_WE

                                Case Is = 3
                                    .EE2024_Zuordnung_Q_h_outg_Bio_WE = .Q_h_outg_mit_Solarabzug_WE

                                Case Is = 4
                                    .EE2024_Zuordnung_Q_h_outg_Waermenetz_WE = .Q_h_outg_mit_Solarabzug_WE

                                Case Is = 5
                                    .EE2024_Zuordnung_Q_h_outg_Strom_WE = .Q_h_outg_mit_Solarabzug_WE

                                Case Is = 6
                                    .EE2024_Zuordnung_Q_h_outg_Abwaerme_WE = .Q_h_outg_mit_Solarabzug_WE

                                Case Is = 7
                                    .EE2024_Zuordnung_Q_h_in_WE = .Q_h_outg_mit_Solarabzug_WE

                                Case Is = 8
                                    .EE2024_Zuordnung_Q_h_outg_WP_RLT_WE = .Q_h_outg_mit_Solarabzug_WE

                            End Select
                        End If

                        ' This value is always copied, independent of the activation flags and
                        ' generator type.
                        .EE2024_Q_h_p_Strom_fuer_PV_WE = .Q_h_p_WE

                End Select
                ' These descriptive fields are copied from the heating system on every call and
                ' are not split by Nutzung, so the Nutz and WE calls write the same fields. They
                ' are copied even when the matching activation flags are False.
                .EE2024_Q_h_Solarthermie_Erzeuger = DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Heizwaermeerzeuger_Solaranlage
                .EE2024_Q_h_Solarthermie_Energietraeger = DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Energietraeger_Solaranlage
                .EE2024_Q_h_Solarthermie_Zuordnung = DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Zuordnung_Solaranlage

                .EE2024_Q_h_Waermeerzeuger_Erzeuger = DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Heizwaermeerzeuger_Waermeerzeuger
                .EE2024_Q_h_Waermeerzeuger_Energietraeger = DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Energietraeger_Waermeerzeuger
                .EE2024_Q_h_Waermeerzeuger_Zuordnung = DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Zuordnung_Waermeerzeuger
                ' The share value is only copied. This method does not scale any of the energy
                ' values by it.
                .EE2024_Q_h_Waermeerzeuger_Anteil = DLL_Zone.Heizung(DLL_Anlagennummer).EE2024_Energietraeger_Anteil_Waermeerzeuger

                ' The generator type selects which EE_Klasse_ bucket, if any, gets a value. Types
                ' that match no Case (such as 60, 61, 65 to 74 or 86 to 99) and the Cases with
                ' empty bodies leave every EE_Klasse_ bucket except the copied totals and solar
                ' value at its reset value.
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ

                    'Erzeuger aus EBF EE=3
                    Case 1 To 19, 27 To 49
                        ' For these types the energy carrier decides. Only carriers 12, 13 and 14
                        ' put the full output without solar deduction (ohne_Solarabzug) into the
                        ' gasfoermige Biomasse bucket; any other carrier leaves that bucket at its
                        ' reset value.
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger
                            Case 12, 13, 14        'feste biomasse biogas  gasfoermigen biomasse
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        .EE_Klasse_Q_h_GasfoermigeBiomasse_Normal = .Q_h_outg_ohne_Solarabzug_Normal 'Checked EE-Klasse graugruen:  18599-5:2025 Beiblatt 1, Tabelle E.3
                                    Case VarNutzung.WE
                                        .EE_Klasse_Q_h_GasfoermigeBiomasse_WE = .Q_h_outg_ohne_Solarabzug_WE 'Checked EE-Klasse graugruen:  18599-5:2025 Beiblatt 1, Tabelle E.3
                                End Select

                        End Select
                        'Erzeuger aus EBF EE=2
                    Case 20 To 26
                        ' Here only carrier 5 counts, and the ohne_Solarabzug output goes to the
                        ' feste Biomasse bucket instead. Any other carrier gives these types no EE
                        ' class share.
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger
                            Case 5        'feste biomasse biogas  gasfoermigen biomasse
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        .EE_Klasse_Q_h_FesteBiomasse_Normal = .Q_h_outg_ohne_Solarabzug_Normal 'Checked EE-Klasse graugruen:  18599-5:2025 Beiblatt 1, Tabelle E.3
                                    Case VarNutzung.WE
                                        .EE_Klasse_Q_h_FesteBiomasse_WE = .Q_h_outg_ohne_Solarabzug_WE 'Checked EE-Klasse graugruen:  18599-5:2025 Beiblatt 1, Tabelle E.3
                                End Select
                        End Select
                        'Erzeuger aus EBF EE=3
                    Case 50 To 59, 62 To 64

                        'Erzeuger aus EBF EE=3
                    Case 75 To 84
                        ' Types 50 to 59 and 62 to 64 above assign nothing. Types 75 to 84 use the
                        ' same carrier rule as types 1 to 19 and 27 to 49.
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger
                            Case 12, 13, 14        'feste biomasse biogas  gasfoermigen biomasse
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        .EE_Klasse_Q_h_GasfoermigeBiomasse_Normal = .Q_h_outg_ohne_Solarabzug_Normal 'Checked EE-Klasse graugruen:  18599-5:2025 Beiblatt 1, Tabelle E.3
                                    Case VarNutzung.WE
                                        .EE_Klasse_Q_h_GasfoermigeBiomasse_WE = .Q_h_outg_ohne_Solarabzug_WE 'Checked EE-Klasse graugruen:  18599-5:2025 Beiblatt 1, Tabelle E.3
                                End Select
                        End Select

                        'Erzeuger aus EBF EE=5
                    Case 85
                        ' Type 85 on its own follows the same gaseous biomass rule, again with
                        ' carriers 12, 13 and 14.
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger
                            Case 12, 13, 14
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        .EE_Klasse_Q_h_GasfoermigeBiomasse_Normal = .Q_h_outg_ohne_Solarabzug_Normal 'Checked EE-Klasse graugruen:  18599-5:2025 Beiblatt 1, Tabelle E.3
                                    Case VarNutzung.WE
                                        .EE_Klasse_Q_h_GasfoermigeBiomasse_WE = .Q_h_outg_ohne_Solarabzug_WE 'Checked EE-Klasse graugruen:  18599-5:2025 Beiblatt 1, Tabelle E.3
                                End Select
                        End Select

                        'Erzeuger aus EBF EE=7
                    Case 100 To 124
                        ' For types 100 to 124, carriers 7 and 9 place the full ohne_Solarabzug
                        ' output in the Fernwaerme bucket. Other carriers give no EE class share.
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger
                            Case 7, 9
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        .EE_Klasse_Q_h_Fernwaerme_Normal = .Q_h_outg_ohne_Solarabzug_Normal 'Checked EE-Klasse graugruen:  18599-5:2025 Beiblatt 1, Tabelle E.3
                                    Case VarNutzung.WE
                                        .EE_Klasse_Q_h_Fernwaerme_WE = .Q_h_outg_ohne_Solarabzug_WE 'Checked EE-Klasse graugruen:  18599-5:2025 Beiblatt 1, Tabelle E.3
                                End Select
                        End Select
                        'Erzeuger aus EBF EE=4
                    Case 125
                        ' For type 125, each month of the mit_Solarabzug output is multiplied by
                        ' (1 - 1 / Arbeitszahl.Jahr), using the annual value for all twelve
                        ' months. Example: Arbeitszahl.Jahr = 4 gives a factor of 0.75, so a
                        ' January output of 1000 yields 750. Arbeitszahl.Jahr = 1 gives a factor
                        ' of 0.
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
                                ' Jahressumme reads this same record, so it must come after the
                                ' twelve monthly assignments. Placed earlier, it would see months
                                ' still holding their reset values.
                                .EE_Klasse_Q_h_Umweltwaerme_Normal.Jahr = Jahressumme(.EE_Klasse_Q_h_Umweltwaerme_Normal)

                                ' Only type 125 and the type group of the next Case fill this
                                ' field. For all other generator types it keeps the value from the
                                ' reset step.
                                .EE_Klasse_Q_h_p_Strom_fuer_PV_Normal = .Q_h_p_Normal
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
                        '128 Sole/Wasser-Wärmepumpe (Erdkollektor)
                        '127 Sole/Wasser-Wärmepumpe (Sole)
                        '126 Erdsonde
                        '130 Wasser/Wasser WP
                        '131 vereinfachtes Verfahren ?
                    Case 126, 127, 128, 130, 131
                        ' This uses the same monthly formula as type 125, but the result goes to
                        ' the Geothermie bucket. Type 129 is not part of this group; it shares an
                        ' empty Case with 132 further down, so it gets no EE class share.
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                ' Example: Arbeitszahl.Jahr = 3.5 gives 1 - 1 / 3.5, about 0.714,
                                ' so a month with an output of 2000 yields about 1428.6.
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
                                ' Jahressumme must again run after all twelve Geothermie months
                                ' are written.
                                .EE_Klasse_Q_h_Geothermie_Normal.Jahr = Jahressumme(.EE_Klasse_Q_h_Geothermie_Normal)

                                .EE_Klasse_Q_h_p_Strom_fuer_PV_Normal = .Q_h_p_Normal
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
                        'Erzeuger aus EBF EE=5
                    Case 129, 132 ', "sonstiger Erzeuger", "Inselanlage"

                        'Erzeuger aus EBF EE=5
                    Case 133 ', "Mini-BHKW", "Blockheizkraftwerk"

                        'Erzeuger aus EBF EE=5
                    Case 134 ', "Pelletkessel"
                End Select

            End With
        Catch ex As Exception
            ' The text joins the exception message and the stack trace with a hyphen. Execution
            ' continues after End Try without rethrowing, so the caller cannot tell from the
            ' return that the EE class values may be incomplete.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

#End Region

End Class
