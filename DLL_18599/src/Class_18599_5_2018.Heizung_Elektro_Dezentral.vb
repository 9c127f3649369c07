' Computes monthly heating results for two kinds of plant: electric heaters and decentral units.
' Both methods read the current plant from DLL_Zone.Heizung(DLL_Anlagennummer) and pick one factor
' from its Erzeuger_Typ code. They then work month by month on either the _Normal or the _WE
' fields of DLL_Zone_Ergebnisse, as the Nutzung argument chooses. The electric path needs the
' demand share, transfer, distribution and solar figures already in place and turns their sum into
' generator figures. The decentral path reads only the demand share, turns it straight into final
' energy, then resets every stage in between. DLL_Anlagennummer must point at the plant before
' either call, and each call handles one usage, so a plant with both usages needs two calls.
Option Strict Off
Option Explicit On

Imports System.Math
Imports Microsoft.VisualBasic
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_5_2018



#Region "Berechnung nutzbare Wärmeenergie Kap. 7"

#Region "Berechnung nutzbare Verluste Wärme je Anlage Kap. 7.2 & 7.2.2 & 7.2.2.1"
    ''' <summary>
    ''' Electric heating for one plant and one usage. It works out the monthly generator output and
    ''' the generation losses from the demand share and the transfer, distribution, storage and
    ''' solar figures in DLL_Zone_Ergebnisse, and writes them back there. Any exception is
    ''' passed on to the caller. A failure part way through leaves the fields written so far and
    ''' the rest unchanged.
    ''' </summary>
    Public Sub Berechnung_Heizung_Elektro(Nutzung As VarNutzung)
        Try
            ' Every Q_ field written below sits on DLL_Zone_Ergebnisse, so results an earlier
            ' method left for the same usage are replaced, not added to.
            With DLL_Zone_Ergebnisse

                ' This changes the plant record itself and runs before any type check. Every call
                ' therefore sets Pumpenmanagement to 0 for the current plant, whatever its
                ' Erzeuger_Typ or Nutzung.
                DLL_Zone.Heizung(DLL_Anlagennummer).Pumpenmanagement = 0

                ' Stays 0 for any Erzeuger_Typ other than 62, 63 or 64, which makes every monthly
                ' Q_h_g result below 0 as well. Option Strict Off lets this Single be multiplied
                ' into the result fields without explicit conversion.
                Dim Wert As Single = 0

                ' Each branch replaces both storage results, Normal and WE, whatever usage is
                ' passed. For other type codes the storage fields keep whatever an earlier step
                ' left, and that value then enters the sum below.
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ

                    Case 62 'Land
                        'Tabelle 44
                        Wert = 0

                        ' These are set before the sum is built, so the storage term read there is
                        ' this new value and not one from an earlier run.
                        .Q_h_s_Normal = Nullnummer(0)
                        .Q_h_s_WE = Nullnummer(0)

                    ' Same storage handling as the branch above; only the factor differs.
                    Case 63 'Land
                        'Tabelle 44
                        Wert = 0.11

                        .Q_h_s_Normal = Nullnummer(0)
                        .Q_h_s_WE = Nullnummer(0)

                    Case 64 'Land
                        'Tabelle 44
                        Wert = 0.09

                        .Q_h_s_Normal = Nullnummer(0)
                        .Q_h_s_WE = Nullnummer(0)

                End Select

                ' Only Nutz and WE are handled. Any other value skips this and every later Select,
                ' so only Pumpenmanagement and, for types 62 to 64, the storage fields change.
                Select Case Nutzung

                    Case VarNutzung.Nutz
                        ' Generator output per month is the demand share plus transfer,
                        ' distribution and storage, less the solar yield. With 1000 + 50 + 30 + 0
                        ' - 20 the month gets 1060. If solar exceeds the rest, the result is
                        ' negative and nothing here holds it at zero. The annual Jahr entry is not
                        ' set by this method.
                        .Q_h_outg_mit_Solarabzug_Normal.Januar = .Q_h_b_Anteil_Normal.Januar + .Q_h_ce_Normal.Januar + .Q_h_d_Normal.Januar + .Q_h_s_Normal.Januar - .Q_h_sol_Normal.Januar
                        .Q_h_outg_mit_Solarabzug_Normal.Februar = .Q_h_b_Anteil_Normal.Februar + .Q_h_ce_Normal.Februar + .Q_h_d_Normal.Februar + .Q_h_s_Normal.Februar - .Q_h_sol_Normal.Februar
                        .Q_h_outg_mit_Solarabzug_Normal.Maerz = .Q_h_b_Anteil_Normal.Maerz + .Q_h_ce_Normal.Maerz + .Q_h_d_Normal.Maerz + .Q_h_s_Normal.Maerz - .Q_h_sol_Normal.Maerz
                        .Q_h_outg_mit_Solarabzug_Normal.April = .Q_h_b_Anteil_Normal.April + .Q_h_ce_Normal.April + .Q_h_d_Normal.April + .Q_h_s_Normal.April - .Q_h_sol_Normal.April
                        .Q_h_outg_mit_Solarabzug_Normal.Mai = .Q_h_b_Anteil_Normal.Mai + .Q_h_ce_Normal.Mai + .Q_h_d_Normal.Mai + .Q_h_s_Normal.Mai - .Q_h_sol_Normal.Mai
                        .Q_h_outg_mit_Solarabzug_Normal.Juni = .Q_h_b_Anteil_Normal.Juni + .Q_h_ce_Normal.Juni + .Q_h_d_Normal.Juni + .Q_h_s_Normal.Juni - .Q_h_sol_Normal.Juni
                        .Q_h_outg_mit_Solarabzug_Normal.Juli = .Q_h_b_Anteil_Normal.Juli + .Q_h_ce_Normal.Juli + .Q_h_d_Normal.Juli + .Q_h_s_Normal.Juli - .Q_h_sol_Normal.Juli
                        .Q_h_outg_mit_Solarabzug_Normal.August = .Q_h_b_Anteil_Normal.August + .Q_h_ce_Normal.August + .Q_h_d_Normal.August + .Q_h_s_Normal.August - .Q_h_sol_Normal.August
                        .Q_h_outg_mit_Solarabzug_Normal.September = .Q_h_b_Anteil_Normal.September + .Q_h_ce_Normal.September + .Q_h_d_Normal.September + .Q_h_s_Normal.September - .Q_h_sol_Normal.September
                        .Q_h_outg_mit_Solarabzug_Normal.Oktober = .Q_h_b_Anteil_Normal.Oktober + .Q_h_ce_Normal.Oktober + .Q_h_d_Normal.Oktober + .Q_h_s_Normal.Oktober - .Q_h_sol_Normal.Oktober
                        .Q_h_outg_mit_Solarabzug_Normal.November = .Q_h_b_Anteil_Normal.November + .Q_h_ce_Normal.November + .Q_h_d_Normal.November + .Q_h_s_Normal.November - .Q_h_sol_Normal.November
                        .Q_h_outg_mit_Solarabzug_Normal.Dezember = .Q_h_b_Anteil_Normal.Dezember + .Q_h_ce_Normal.Dezember + .Q_h_d_Normal.Dezember + .Q_h_s_Normal.Dezember - .Q_h_sol_Normal.Dezember

                    ' Same formula on the WE fields; the Normal fields keep their values.
                    Case VarNutzung.WE
                        .Q_h_outg_mit_Solarabzug_WE.Januar = .Q_h_b_Anteil_WE.Januar + .Q_h_ce_WE.Januar + .Q_h_d_WE.Januar + .Q_h_s_WE.Januar - .Q_h_sol_WE.Januar
                        .Q_h_outg_mit_Solarabzug_WE.Februar = .Q_h_b_Anteil_WE.Februar + .Q_h_ce_WE.Februar + .Q_h_d_WE.Februar + .Q_h_s_WE.Februar - .Q_h_sol_WE.Februar
                        .Q_h_outg_mit_Solarabzug_WE.Maerz = .Q_h_b_Anteil_WE.Maerz + .Q_h_ce_WE.Maerz + .Q_h_d_WE.Maerz + .Q_h_s_WE.Maerz - .Q_h_sol_WE.Maerz
                        .Q_h_outg_mit_Solarabzug_WE.April = .Q_h_b_Anteil_WE.April + .Q_h_ce_WE.April + .Q_h_d_WE.April + .Q_h_s_WE.April - .Q_h_sol_WE.April
                        .Q_h_outg_mit_Solarabzug_WE.Mai = .Q_h_b_Anteil_WE.Mai + .Q_h_ce_WE.Mai + .Q_h_d_WE.Mai + .Q_h_s_WE.Mai - .Q_h_sol_WE.Mai
                        .Q_h_outg_mit_Solarabzug_WE.Juni = .Q_h_b_Anteil_WE.Juni + .Q_h_ce_WE.Juni + .Q_h_d_WE.Juni + .Q_h_s_WE.Juni - .Q_h_sol_WE.Juni
                        .Q_h_outg_mit_Solarabzug_WE.Juli = .Q_h_b_Anteil_WE.Juli + .Q_h_ce_WE.Juli + .Q_h_d_WE.Juli + .Q_h_s_WE.Juli - .Q_h_sol_WE.Juli
                        .Q_h_outg_mit_Solarabzug_WE.August = .Q_h_b_Anteil_WE.August + .Q_h_ce_WE.August + .Q_h_d_WE.August + .Q_h_s_WE.August - .Q_h_sol_WE.August
                        .Q_h_outg_mit_Solarabzug_WE.September = .Q_h_b_Anteil_WE.September + .Q_h_ce_WE.September + .Q_h_d_WE.September + .Q_h_s_WE.September - .Q_h_sol_WE.September
                        .Q_h_outg_mit_Solarabzug_WE.Oktober = .Q_h_b_Anteil_WE.Oktober + .Q_h_ce_WE.Oktober + .Q_h_d_WE.Oktober + .Q_h_s_WE.Oktober - .Q_h_sol_WE.Oktober
                        .Q_h_outg_mit_Solarabzug_WE.November = .Q_h_b_Anteil_WE.November + .Q_h_ce_WE.November + .Q_h_d_WE.November + .Q_h_s_WE.November - .Q_h_sol_WE.November
                        .Q_h_outg_mit_Solarabzug_WE.Dezember = .Q_h_b_Anteil_WE.Dezember + .Q_h_ce_WE.Dezember + .Q_h_d_WE.Dezember + .Q_h_s_WE.Dezember - .Q_h_sol_WE.Dezember

                End Select

                ' The sum above is always stored, but the generator figure follows it only in
                ' months where this usage has a positive demand share.
                Select Case Nutzung

                    Case VarNutzung.Nutz

                        ' A demand share of 0 or below gives 0, even when transfer or distribution
                        ' figures made the summed output positive. For type 63, an output of 1060
                        ' gives 1060 × 0.11 = 116.6. For type 62 the factor 0 gives 0 in every
                        ' month.
                        If .Q_h_b_Anteil_Normal.Januar > 0 Then
                            .Q_h_g_Normal.Januar = .Q_h_outg_mit_Solarabzug_Normal.Januar * Wert
                        Else
                            .Q_h_g_Normal.Januar = 0
                        End If
                        If .Q_h_b_Anteil_Normal.Februar > 0 Then
                            .Q_h_g_Normal.Februar = .Q_h_outg_mit_Solarabzug_Normal.Februar * Wert
                        Else
                            .Q_h_g_Normal.Februar = 0
                        End If
                        If .Q_h_b_Anteil_Normal.Maerz > 0 Then
                            .Q_h_g_Normal.Maerz = .Q_h_outg_mit_Solarabzug_Normal.Maerz * Wert
                        Else
                            .Q_h_g_Normal.Maerz = 0
                        End If
                        If .Q_h_b_Anteil_Normal.April > 0 Then
                            .Q_h_g_Normal.April = .Q_h_outg_mit_Solarabzug_Normal.April * Wert
                        Else
                            .Q_h_g_Normal.April = 0
                        End If
                        If .Q_h_b_Anteil_Normal.Mai > 0 Then
                            .Q_h_g_Normal.Mai = .Q_h_outg_mit_Solarabzug_Normal.Mai * Wert
                        Else
                            .Q_h_g_Normal.Mai = 0
                        End If
                        If .Q_h_b_Anteil_Normal.Juni > 0 Then
                            .Q_h_g_Normal.Juni = .Q_h_outg_mit_Solarabzug_Normal.Juni * Wert
                        Else
                            .Q_h_g_Normal.Juni = 0
                        End If
                        If .Q_h_b_Anteil_Normal.Juli > 0 Then
                            .Q_h_g_Normal.Juli = .Q_h_outg_mit_Solarabzug_Normal.Juli * Wert
                        Else
                            .Q_h_g_Normal.Juli = 0
                        End If
                        If .Q_h_b_Anteil_Normal.August > 0 Then
                            .Q_h_g_Normal.August = .Q_h_outg_mit_Solarabzug_Normal.August * Wert
                        Else
                            .Q_h_g_Normal.August = 0
                        End If
                        If .Q_h_b_Anteil_Normal.September > 0 Then
                            .Q_h_g_Normal.September = .Q_h_outg_mit_Solarabzug_Normal.September * Wert
                        Else
                            .Q_h_g_Normal.September = 0
                        End If
                        If .Q_h_b_Anteil_Normal.Oktober > 0 Then
                            .Q_h_g_Normal.Oktober = .Q_h_outg_mit_Solarabzug_Normal.Oktober * Wert
                        Else
                            .Q_h_g_Normal.Oktober = 0
                        End If
                        If .Q_h_b_Anteil_Normal.November > 0 Then
                            .Q_h_g_Normal.November = .Q_h_outg_mit_Solarabzug_Normal.November * Wert
                        Else
                            .Q_h_g_Normal.November = 0
                        End If
                        If .Q_h_b_Anteil_Normal.Dezember > 0 Then
                            .Q_h_g_Normal.Dezember = .Q_h_outg_mit_Solarabzug_Normal.Dezember * Wert
                        Else
                            .Q_h_g_Normal.Dezember = 0
                        End If

                    ' Same as the Normal block, applied to the WE fields with the same gate and
                    ' factor.
                    Case VarNutzung.WE

                        If .Q_h_b_Anteil_WE.Januar > 0 Then
                            .Q_h_g_WE.Januar = .Q_h_outg_mit_Solarabzug_WE.Januar * Wert
                        Else
                            .Q_h_g_WE.Januar = 0
                        End If
                        If .Q_h_b_Anteil_WE.Februar > 0 Then
                            .Q_h_g_WE.Februar = .Q_h_outg_mit_Solarabzug_WE.Februar * Wert
                        Else
                            .Q_h_g_WE.Februar = 0
                        End If
                        If .Q_h_b_Anteil_WE.Maerz > 0 Then
                            .Q_h_g_WE.Maerz = .Q_h_outg_mit_Solarabzug_WE.Maerz * Wert
                        Else
                            .Q_h_g_WE.Maerz = 0
                        End If
                        If .Q_h_b_Anteil_WE.April > 0 Then
                            .Q_h_g_WE.April = .Q_h_outg_mit_Solarabzug_WE.April * Wert
                        Else
                            .Q_h_g_WE.April = 0
                        End If
                        If .Q_h_b_Anteil_WE.Mai > 0 Then
                            .Q_h_g_WE.Mai = .Q_h_outg_mit_Solarabzug_WE.Mai * Wert
                        Else
                            .Q_h_g_WE.Mai = 0
                        End If
                        If .Q_h_b_Anteil_WE.Juni > 0 Then
                            .Q_h_g_WE.Juni = .Q_h_outg_mit_Solarabzug_WE.Juni * Wert
                        Else
                            .Q_h_g_WE.Juni = 0
                        End If
                        If .Q_h_b_Anteil_WE.Juli > 0 Then
                            .Q_h_g_WE.Juli = .Q_h_outg_mit_Solarabzug_WE.Juli * Wert
                        Else
                            .Q_h_g_WE.Juli = 0
                        End If
                        If .Q_h_b_Anteil_WE.August > 0 Then
                            .Q_h_g_WE.August = .Q_h_outg_mit_Solarabzug_WE.August * Wert
                        Else
                            .Q_h_g_WE.August = 0
                        End If
                        If .Q_h_b_Anteil_WE.September > 0 Then
                            .Q_h_g_WE.September = .Q_h_outg_mit_Solarabzug_WE.September * Wert
                        Else
                            .Q_h_g_WE.September = 0
                        End If
                        If .Q_h_b_Anteil_WE.Oktober > 0 Then
                            .Q_h_g_WE.Oktober = .Q_h_outg_mit_Solarabzug_WE.Oktober * Wert
                        Else
                            .Q_h_g_WE.Oktober = 0
                        End If
                        If .Q_h_b_Anteil_WE.November > 0 Then
                            .Q_h_g_WE.November = .Q_h_outg_mit_Solarabzug_WE.November * Wert
                        Else
                            .Q_h_g_WE.November = 0
                        End If
                        If .Q_h_b_Anteil_WE.Dezember > 0 Then
                            .Q_h_g_WE.Dezember = .Q_h_outg_mit_Solarabzug_WE.Dezember * Wert
                        Else
                            .Q_h_g_WE.Dezember = 0
                        End If

                End Select

                ' Generator auxiliary energy is replaced by Nullnummer(0) for the chosen usage
                ' only, whatever the Erzeuger_Typ; the other usage keeps its value.
                Select Case Nutzung

                    Case VarNutzung.Nutz

                        .Q_h_g_aux_Normal = Nullnummer(0)

                    Case VarNutzung.WE

                        .Q_h_g_aux_WE = Nullnummer(0)

                End Select

                ' Generator loss fields get the same treatment, while the monthly Q_h_g values
                ' computed above are kept as they are.
                Select Case Nutzung

                    Case VarNutzung.Nutz

                        .Q_h_g_l_Normal = Nullnummer(0)

                    Case VarNutzung.WE

                        .Q_h_g_l_WE = Nullnummer(0)

                End Select

            End With

        Catch ex As Exception
            ' A bare Throw keeps the original stack trace, so the caller sees where inside the
            ' With block the failure arose.
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Decentral heating for one plant and one usage. Monthly final energy is the demand share
    ''' times the Tabelle 42 factor, and then the stage figures that do not apply are cleared. Any
    ''' exception is passed on to the caller. A failure part way through leaves the fields written
    ''' so far and the rest unchanged.
    ''' </summary>
    Public Sub Berechnung_Heizung_Dezentral_Systeme(Nutzung As VarNutzung)
        Try
            With DLL_Zone_Ergebnisse
                ' Stays 0 for any Erzeuger_Typ outside 50 to 57. Every month with a positive
                ' demand share then gets 0 final energy as well.
                Dim Wert As Single = 0

                ' Several codes share a factor: 50, 53 and 54 use 1.4, and 51 and 55 use 1.34.
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ

                    Case 50 'Land
                        'Tabelle 42
                        Wert = 1.4
                    Case 51 'Land
                        'Tabelle 42
                        Wert = 1.34
                    Case 52 'Land
                        'Tabelle 42
                        Wert = 1.47
                    Case 53 'Land
                        'Tabelle 42
                        Wert = 1.4
                    Case 54 'Land
                        'Tabelle 42
                        Wert = 1.4
                    Case 55 'Land
                        'Tabelle 42
                        Wert = 1.34
                    Case 56 'Land
                        'Tabelle 42
                        Wert = 1.55
                    Case 57 'Land
                        'Tabelle 42
                        Wert = 1.6

                End Select

                ' Final energy here comes from the demand share alone. Transfer, distribution,
                ' storage and solar figures are not read, so this method does not depend on any
                ' earlier computation of them.
                Select Case Nutzung

                    Case VarNutzung.Nutz

                        ' Only positive shares are multiplied; zero or negative shares give 0. For
                        ' type 56, a share of 2000 gives 2000 × 1.55 = 3100, and for type 51 a
                        ' share of 1000 gives 1340.
                        If .Q_h_b_Anteil_Normal.Januar > 0 Then
                            .Q_h_f_BW_Normal.Januar = .Q_h_b_Anteil_Normal.Januar * Wert
                        Else
                            .Q_h_f_BW_Normal.Januar = 0
                        End If

                        If .Q_h_b_Anteil_Normal.Februar > 0 Then
                            .Q_h_f_BW_Normal.Februar = .Q_h_b_Anteil_Normal.Februar * Wert
                        Else
                            .Q_h_f_BW_Normal.Februar = 0
                        End If

                        If .Q_h_b_Anteil_Normal.Maerz > 0 Then
                            .Q_h_f_BW_Normal.Maerz = .Q_h_b_Anteil_Normal.Maerz * Wert
                        Else
                            .Q_h_f_BW_Normal.Maerz = 0
                        End If

                        If .Q_h_b_Anteil_Normal.April > 0 Then
                            .Q_h_f_BW_Normal.April = .Q_h_b_Anteil_Normal.April * Wert
                        Else
                            .Q_h_f_BW_Normal.April = 0
                        End If

                        If .Q_h_b_Anteil_Normal.Mai > 0 Then
                            .Q_h_f_BW_Normal.Mai = .Q_h_b_Anteil_Normal.Mai * Wert
                        Else
                            .Q_h_f_BW_Normal.Mai = 0
                        End If

                        If .Q_h_b_Anteil_Normal.Juni > 0 Then
                            .Q_h_f_BW_Normal.Juni = .Q_h_b_Anteil_Normal.Juni * Wert
                        Else
                            .Q_h_f_BW_Normal.Juni = 0
                        End If

                        If .Q_h_b_Anteil_Normal.Juli > 0 Then
                            .Q_h_f_BW_Normal.Juli = .Q_h_b_Anteil_Normal.Juli * Wert
                        Else
                            .Q_h_f_BW_Normal.Juli = 0
                        End If

                        If .Q_h_b_Anteil_Normal.August > 0 Then
                            .Q_h_f_BW_Normal.August = .Q_h_b_Anteil_Normal.August * Wert
                        Else
                            .Q_h_f_BW_Normal.August = 0
                        End If

                        If .Q_h_b_Anteil_Normal.September > 0 Then
                            .Q_h_f_BW_Normal.September = .Q_h_b_Anteil_Normal.September * Wert
                        Else
                            .Q_h_f_BW_Normal.September = 0
                        End If

                        If .Q_h_b_Anteil_Normal.Oktober > 0 Then
                            .Q_h_f_BW_Normal.Oktober = .Q_h_b_Anteil_Normal.Oktober * Wert
                        Else
                            .Q_h_f_BW_Normal.Oktober = 0
                        End If

                        If .Q_h_b_Anteil_Normal.November > 0 Then
                            .Q_h_f_BW_Normal.November = .Q_h_b_Anteil_Normal.November * Wert
                        Else
                            .Q_h_f_BW_Normal.November = 0
                        End If

                        If .Q_h_b_Anteil_Normal.Dezember > 0 Then
                            .Q_h_f_BW_Normal.Dezember = .Q_h_b_Anteil_Normal.Dezember * Wert
                        Else
                            .Q_h_f_BW_Normal.Dezember = 0
                        End If

                        ' Must stay after all twelve monthly assignments, since Jahressumme
                        ' receives the structure as it stands at this point.
                        .Q_h_f_BW_Normal.Jahr = Jahressumme(.Q_h_f_BW_Normal)

                    ' Same steps on the WE fields, including the annual entry at the end.
                    Case VarNutzung.WE

                        If .Q_h_b_Anteil_WE.Januar > 0 Then
                            .Q_h_f_BW_WE.Januar = .Q_h_b_Anteil_WE.Januar * Wert
                        Else
                            .Q_h_f_BW_WE.Januar = 0
                        End If

                        If .Q_h_b_Anteil_WE.Februar > 0 Then
                            .Q_h_f_BW_WE.Februar = .Q_h_b_Anteil_WE.Februar * Wert
                        Else
                            .Q_h_f_BW_WE.Februar = 0
                        End If

                        If .Q_h_b_Anteil_WE.Maerz > 0 Then
                            .Q_h_f_BW_WE.Maerz = .Q_h_b_Anteil_WE.Maerz * Wert
                        Else
                            .Q_h_f_BW_WE.Maerz = 0
                        End If

                        If .Q_h_b_Anteil_WE.April > 0 Then
                            .Q_h_f_BW_WE.April = .Q_h_b_Anteil_WE.April * Wert
                        Else
                            .Q_h_f_BW_WE.April = 0
                        End If

                        If .Q_h_b_Anteil_WE.Mai > 0 Then
                            .Q_h_f_BW_WE.Mai = .Q_h_b_Anteil_WE.Mai * Wert
                        Else
                            .Q_h_f_BW_WE.Mai = 0
                        End If

                        If .Q_h_b_Anteil_WE.Juni > 0 Then
                            .Q_h_f_BW_WE.Juni = .Q_h_b_Anteil_WE.Juni * Wert
                        Else
                            .Q_h_f_BW_WE.Juni = 0
                        End If

                        If .Q_h_b_Anteil_WE.Juli > 0 Then
                            .Q_h_f_BW_WE.Juli = .Q_h_b_Anteil_WE.Juli * Wert
                        Else
                            .Q_h_f_BW_WE.Juli = 0
                        End If

                        If .Q_h_b_Anteil_WE.August > 0 Then
                            .Q_h_f_BW_WE.August = .Q_h_b_Anteil_WE.August * Wert
                        Else
                            .Q_h_f_BW_WE.August = 0
                        End If

                        If .Q_h_b_Anteil_WE.September > 0 Then
                            .Q_h_f_BW_WE.September = .Q_h_b_Anteil_WE.September * Wert
                        Else
                            .Q_h_f_BW_WE.September = 0
                        End If

                        If .Q_h_b_Anteil_WE.Oktober > 0 Then
                            .Q_h_f_BW_WE.Oktober = .Q_h_b_Anteil_WE.Oktober * Wert
                        Else
                            .Q_h_f_BW_WE.Oktober = 0
                        End If

                        If .Q_h_b_Anteil_WE.November > 0 Then
                            .Q_h_f_BW_WE.November = .Q_h_b_Anteil_WE.November * Wert
                        Else
                            .Q_h_f_BW_WE.November = 0
                        End If

                        If .Q_h_b_Anteil_WE.Dezember > 0 Then
                            .Q_h_f_BW_WE.Dezember = .Q_h_b_Anteil_WE.Dezember * Wert
                        Else
                            .Q_h_f_BW_WE.Dezember = 0
                        End If

                        ' Placed after the December assignment for the same reason as the Normal
                        ' annual entry.
                        .Q_h_f_BW_WE.Jahr = Jahressumme(.Q_h_f_BW_WE)

                End Select

                ' Order does not affect the final energy above, since it came from the demand
                ' share only. Every stage figure of the chosen usage is then replaced by
                ' Nullnummer(0), overwriting whatever an earlier method wrote.
                Select Case Nutzung

                    Case VarNutzung.Nutz
                        ' Transfer results and their auxiliary energy come first. Together with
                        ' the distribution, storage and generator lines that follow, no
                        ' intermediate stage keeps an earlier value for this usage.
                        .Q_h_ce_Normal = Nullnummer(0)
                        .Q_h_ce_aux_Normal = Nullnummer(0)

                        .Q_h_d_Normal = Nullnummer(0)
                        .Q_h_d_l_Normal = Nullnummer(0)
                        .Q_h_d_aux_Normal = Nullnummer(0)

                        .Q_h_s_Normal = Nullnummer(0)
                        .Q_h_s_l_Normal = Nullnummer(0)
                        .Q_h_s_aux_Normal = Nullnummer(0)
                        ' The solar yield is reset along with the stages, so any earlier solar
                        ' figure for this usage is dropped too.
                        .Q_h_sol_Normal = Nullnummer(0)

                        ' Generator output, loss and auxiliary are reset, so Q_h_g figures written
                        ' earlier for this usage, such as those of the electric path, do not
                        ' survive.
                        .Q_h_g_Normal = Nullnummer(0)
                        .Q_h_g_l_Normal = Nullnummer(0)
                        .Q_h_g_aux_Normal = Nullnummer(0)

                    ' WE counterpart. The Normal fields are left alone, and a Nutzung other than
                    ' Nutz or WE resets nothing.
                    Case VarNutzung.WE
                        .Q_h_ce_WE = Nullnummer(0)
                        .Q_h_ce_aux_WE = Nullnummer(0)

                        .Q_h_d_WE = Nullnummer(0)
                        .Q_h_d_l_WE = Nullnummer(0)
                        .Q_h_d_aux_WE = Nullnummer(0)

                        .Q_h_s_WE = Nullnummer(0)
                        .Q_h_s_l_WE = Nullnummer(0)
                        .Q_h_s_aux_WE = Nullnummer(0)
                        .Q_h_sol_WE = Nullnummer(0)

                        .Q_h_g_WE = Nullnummer(0)
                        .Q_h_g_l_WE = Nullnummer(0)
                        .Q_h_g_aux_WE = Nullnummer(0)

                End Select

            End With

        Catch ex As Exception
            ' Rethrown as is, so a failure in Jahressumme or Nullnummer reaches the caller with
            ' its own stack trace.
            Throw
        End Try
    End Sub

#End Region

#End Region


End Class
