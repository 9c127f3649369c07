Imports System.Math
Imports DLL_Structure.Class_Structure
Imports DLL_18599.Class_18599_5_2018.VarNutzung

Partial Public Class Class_18599_5_2018

#Region "Deklarationsteil"

#End Region

#Region "Berechnung Heizung"

    ''' <summary>
    ''' Generator heat for hall heating, as a fixed fraction of the monthly output demand. Only the
    ''' branch for the given Nutzung is written. The results of the other branch keep their previous
    ''' values, and any other Nutzung value writes nothing.
    ''' </summary>
    Public Sub Berechnung_Heizung_Hallenheizung(Nutzung As VarNutzung)
        'Heizung nach Tabelle 27 - 31' bzw.Diagramm'
        Try

            ' Stays 0 for any Erzeuger_Typ not listed below, which makes every monthly Q_h_g 0.
            Dim eta_h_g As Single

            ' Every dotted name below is a field of DLL_Zone_Ergebnisse, the shared zone result
            ' object. The method reads the Q_h_b_Anteil, Q_h_ce, Q_h_d, Q_h_s and Q_h_sol series
            ' from it and writes Q_h_outg_mit_Solarabzug, Q_h_g, Q_h_g_aux and Q_h_g_l back into
            ' it, so the input series need to hold the current zone's values before the call.
            With DLL_Zone_Ergebnisse
                ' Both locals start as Nothing and stay so when Nutzung is neither Nutz nor WE,
                ' because the following Select Case has no Case Else.
                Dim V As VarErgebnisse = Nothing
                Dim Erzeugnisse As VarErgebnisse = Nothing

                ' Nutz picks the normal-use generator data and the V_HK_m_g_Normal results, and WE
                ' picks the weekend ones. The same two-way split is repeated in every later block,
                ' so a new Nutzung value would need its own case in each of them.
                Select Case Nutzung
                    Case Nutz
                        V = DLL_v_i_Erzeuger_Normal
                        Erzeugnisse = .V_HK_m_g_Normal
                    Case WE
                        V = DLL_v_i_Erzeuger_WE
                        Erzeugnisse = .V_HK_m_g_WE

                End Select

                ' Erzeuger_Zone and Erzeuger_Typ are both read from the Heizung entry at
                ' DLL_Anlagennummer, so that index has to point at the system being computed. This
                ' check runs after the Nutzung selection, so for a generator in zone 0 the table
                ' result replaces whichever V was picked, for Nutz and WE alike.
                If DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Zone = 0 Then
                    V = Tabelle_20_unbeheizt()
                End If

                'Hallenheizung
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ

                    ' Types 75 to 77 and 80 to 82 share the same three factors pairwise, so 75 and
                    ' 80 both give 0.111.
                    Case Is = 75
                        ' Each literal is stored in the Single eta_h_g, so the factor is held at
                        ' single precision. With 0.111 and an output of 2000, Q_h_g comes to about
                        ' 222.
                        eta_h_g = 0.111
                    Case Is = 76
                        eta_h_g = 0.099
                    Case Is = 77
                        eta_h_g = 0.087
                    ' The match is on exact integer codes only, with no range check, so a type
                    ' outside 75 to 77 and 80 to 82 passes through without raising any error.
                    Case Is = 80
                        eta_h_g = 0.111
                    Case Is = 81
                        eta_h_g = 0.099
                    Case Is = 82
                        eta_h_g = 0.087

                End Select

                ' Each month is computed only from that month's five inputs, so one month's values
                ' never affect another month. The result is stored as its own field so that the
                ' Q_h_g block below can read it back.
                Select Case Nutzung
                    Case Nutz
                        ' Monthly output demand is Q_h_b_Anteil plus the ce, d and s terms, minus
                        ' Q_h_sol. Example: 1000 + 50 + 30 + 20 - 100 = 1000. Nothing bounds the
                        ' result, so a large solar term makes it negative.
                        .Q_h_outg_mit_Solarabzug_Normal.Januar = .Q_h_b_Anteil_Normal.Januar + .Q_h_ce_Normal.Januar + .Q_h_d_Normal.Januar + .Q_h_s_Normal.Januar - .Q_h_sol_Normal.Januar
                        ' Februar through Dezember repeat the Januar formula field for field. A
                        ' term added to one month has to be added to all twelve and to the WE
                        ' branch, or the months, the annual sum and the weekend results drift
                        ' apart.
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
                        ' The annual value is built from the twelve months just set, so it must
                        ' stay after them.
                        .Q_h_outg_mit_Solarabzug_Normal.Jahr = Jahressumme(.Q_h_outg_mit_Solarabzug_Normal)
                    ' The weekend branch uses the same five-term formula on the _WE series,
                    ' including its own Q_h_sol_WE, so the two uses can differ only through their
                    ' inputs. Example: 800 + 40 + 20 + 10 - 70 = 800.
                    Case WE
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
                        .Q_h_outg_mit_Solarabzug_WE.Jahr = Jahressumme(.Q_h_outg_mit_Solarabzug_WE)
                End Select

                ' Reads the Q_h_outg values set in the block above, so this block must follow that
                ' one.
                Select Case Nutzung
                    ' The gate tests Q_h_b_Anteil, not the computed output. A month with a
                    ' positive Q_h_b_Anteil but a solar term larger than the rest still passes and
                    ' gives a negative Q_h_g. Example: Q_h_b_Anteil 100, ce, d and s 0, and
                    ' Q_h_sol 300 give an output of -200 and, with eta_h_g 0.111, Q_h_g = -22.2.
                    Case Nutz
                        ' A month without a positive Q_h_b_Anteil gets 0 here, even when its ce, d
                        ' or s terms are non-zero. Example: with eta_h_g 0.111 and an output of
                        ' 1000, Q_h_g = 111.
                        If .Q_h_b_Anteil_Normal.Januar > 0 Then
                            ' The same eta_h_g is applied to every month, because the factor
                            ' depends only on Erzeuger_Typ and not on season or load.
                            .Q_h_g_Normal.Januar = .Q_h_outg_mit_Solarabzug_Normal.Januar * eta_h_g
                        Else
                            .Q_h_g_Normal.Januar = 0
                        End If
                        If .Q_h_b_Anteil_Normal.Februar > 0 Then
                            .Q_h_g_Normal.Februar = .Q_h_outg_mit_Solarabzug_Normal.Februar * eta_h_g
                        Else
                            .Q_h_g_Normal.Februar = 0
                        End If
                        If .Q_h_b_Anteil_Normal.Maerz > 0 Then
                            .Q_h_g_Normal.Maerz = .Q_h_outg_mit_Solarabzug_Normal.Maerz * eta_h_g
                        Else
                            .Q_h_g_Normal.Maerz = 0
                        End If
                        If .Q_h_b_Anteil_Normal.April > 0 Then
                            .Q_h_g_Normal.April = .Q_h_outg_mit_Solarabzug_Normal.April * eta_h_g
                        Else
                            .Q_h_g_Normal.April = 0
                        End If
                        If .Q_h_b_Anteil_Normal.Mai > 0 Then
                            .Q_h_g_Normal.Mai = .Q_h_outg_mit_Solarabzug_Normal.Mai * eta_h_g
                        Else
                            .Q_h_g_Normal.Mai = 0
                        End If
                        If .Q_h_b_Anteil_Normal.Juni > 0 Then
                            .Q_h_g_Normal.Juni = .Q_h_outg_mit_Solarabzug_Normal.Juni * eta_h_g
                        Else
                            .Q_h_g_Normal.Juni = 0
                        End If
                        If .Q_h_b_Anteil_Normal.Juli > 0 Then
                            .Q_h_g_Normal.Juli = .Q_h_outg_mit_Solarabzug_Normal.Juli * eta_h_g
                        Else
                            .Q_h_g_Normal.Juli = 0
                        End If
                        If .Q_h_b_Anteil_Normal.August > 0 Then
                            .Q_h_g_Normal.August = .Q_h_outg_mit_Solarabzug_Normal.August * eta_h_g
                        Else
                            .Q_h_g_Normal.August = 0
                        End If
                        If .Q_h_b_Anteil_Normal.September > 0 Then
                            .Q_h_g_Normal.September = .Q_h_outg_mit_Solarabzug_Normal.September * eta_h_g
                        Else
                            .Q_h_g_Normal.September = 0
                        End If
                        If .Q_h_b_Anteil_Normal.Oktober > 0 Then
                            .Q_h_g_Normal.Oktober = .Q_h_outg_mit_Solarabzug_Normal.Oktober * eta_h_g
                        Else
                            .Q_h_g_Normal.Oktober = 0
                        End If
                        If .Q_h_b_Anteil_Normal.November > 0 Then
                            .Q_h_g_Normal.November = .Q_h_outg_mit_Solarabzug_Normal.November * eta_h_g
                        Else
                            .Q_h_g_Normal.November = 0
                        End If
                        If .Q_h_b_Anteil_Normal.Dezember > 0 Then
                            .Q_h_g_Normal.Dezember = .Q_h_outg_mit_Solarabzug_Normal.Dezember * eta_h_g
                        Else
                            .Q_h_g_Normal.Dezember = 0
                        End If
                    Case WE
                        ' Weekend months use the same gate, on Q_h_b_Anteil_WE. Example: with type
                        ' 76 (eta_h_g 0.099) and a weekend output of 500, Q_h_g_WE is 49.5. With
                        ' Q_h_b_Anteil_WE at 0 it is 0, whatever the output.
                        If .Q_h_b_Anteil_WE.Januar > 0 Then
                            .Q_h_g_WE.Januar = .Q_h_outg_mit_Solarabzug_WE.Januar * eta_h_g
                        Else
                            .Q_h_g_WE.Januar = 0
                        End If
                        If .Q_h_b_Anteil_WE.Februar > 0 Then
                            .Q_h_g_WE.Februar = .Q_h_outg_mit_Solarabzug_WE.Februar * eta_h_g
                        Else
                            .Q_h_g_WE.Februar = 0
                        End If
                        If .Q_h_b_Anteil_WE.Maerz > 0 Then
                            .Q_h_g_WE.Maerz = .Q_h_outg_mit_Solarabzug_WE.Maerz * eta_h_g
                        Else
                            .Q_h_g_WE.Maerz = 0
                        End If
                        If .Q_h_b_Anteil_WE.April > 0 Then
                            .Q_h_g_WE.April = .Q_h_outg_mit_Solarabzug_WE.April * eta_h_g
                        Else
                            .Q_h_g_WE.April = 0
                        End If
                        If .Q_h_b_Anteil_WE.Mai > 0 Then
                            .Q_h_g_WE.Mai = .Q_h_outg_mit_Solarabzug_WE.Mai * eta_h_g
                        Else
                            .Q_h_g_WE.Mai = 0
                        End If
                        If .Q_h_b_Anteil_WE.Juni > 0 Then
                            .Q_h_g_WE.Juni = .Q_h_outg_mit_Solarabzug_WE.Juni * eta_h_g
                        Else
                            .Q_h_g_WE.Juni = 0
                        End If
                        If .Q_h_b_Anteil_WE.Juli > 0 Then
                            .Q_h_g_WE.Juli = .Q_h_outg_mit_Solarabzug_WE.Juli * eta_h_g
                        Else
                            .Q_h_g_WE.Juli = 0
                        End If
                        If .Q_h_b_Anteil_WE.August > 0 Then
                            .Q_h_g_WE.August = .Q_h_outg_mit_Solarabzug_WE.August * eta_h_g
                        Else
                            .Q_h_g_WE.August = 0
                        End If
                        If .Q_h_b_Anteil_WE.September > 0 Then
                            .Q_h_g_WE.September = .Q_h_outg_mit_Solarabzug_WE.September * eta_h_g
                        Else
                            .Q_h_g_WE.September = 0
                        End If
                        If .Q_h_b_Anteil_WE.Oktober > 0 Then
                            .Q_h_g_WE.Oktober = .Q_h_outg_mit_Solarabzug_WE.Oktober * eta_h_g
                        Else
                            .Q_h_g_WE.Oktober = 0
                        End If
                        If .Q_h_b_Anteil_WE.November > 0 Then
                            .Q_h_g_WE.November = .Q_h_outg_mit_Solarabzug_WE.November * eta_h_g
                        Else
                            .Q_h_g_WE.November = 0
                        End If
                        If .Q_h_b_Anteil_WE.Dezember > 0 Then
                            .Q_h_g_WE.Dezember = .Q_h_outg_mit_Solarabzug_WE.Dezember * eta_h_g
                        Else
                            .Q_h_g_WE.Dezember = 0
                        End If
                End Select
                ' Auxiliary energy is not calculated for hall heating. The field is replaced as a
                ' whole by Nullnummer(0), not month by month.
                Select Case Nutzung
                    ' This assignment and the losses block below do not read the output or Q_h_g
                    ' results above, so their position inside the With does not change what they
                    ' write.
                    Case Nutz
                        .Q_h_g_aux_Normal = Nullnummer(0)
                    Case WE
                        .Q_h_g_aux_WE = Nullnummer(0)
                End Select
                ' Generator losses are likewise not derived from the demand here. The whole field
                ' is replaced by Nullnummer(0).
                Select Case Nutzung
                    Case Nutz
                        .Q_h_g_l_Normal = Nullnummer(0)
                    Case WE
                        .Q_h_g_l_WE = Nullnummer(0)
                End Select

            End With

        Catch ex As Exception
            ' Throw with no operand rethrows the caught exception with its original stack trace.
            ' Fields already written before the failure keep their new values, since nothing is
            ' restored.
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Generator heat for luminous radiant heaters, from fixed heater data, the monthly outdoor
    ''' temperature and t_h_rL. Normal and weekend results use the same formula, so Q_h_g depends
    ''' only on climate and t_h_rL, not on the use profile. Q_h_b_Anteil drives only the auxiliary
    ''' energy.
    ''' </summary>
    Public Sub Berechnung_Heizung_Hellstrahler(Nutzung As VarNutzung)
        'Heizung nach Tabelle 27 - 31' bzw.Diagramm'
        Try
            ' Results are again read from and written to DLL_Zone_Ergebnisse. The only field from
            ' it that enters a formula here is Q_h_b_Anteil. Q_h_g, Q_h_g_aux and Q_h_g_l are
            ' written, while Q_h_outg_mit_Solarabzug is not touched by this method.
            With DLL_Zone_Ergebnisse
                Dim V As VarErgebnisse = Nothing
                Dim Erzeugnisse As VarErgebnisse = Nothing

                ' This is the same Nutzung selection as in the hall heating method, again with no
                ' Case Else, so any other Nutzung value leaves both locals as Nothing.
                Select Case Nutzung
                    Case Nutz
                        V = DLL_v_i_Erzeuger_Normal
                        Erzeugnisse = .V_HK_m_g_Normal
                    Case WE
                        V = DLL_v_i_Erzeuger_WE
                        Erzeugnisse = .V_HK_m_g_WE

                End Select

                ' As in the hall heating method, this check follows the selection, so for a zone 0
                ' generator the table result replaces V for both uses.
                If DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Zone = 0 Then
                    V = Tabelle_20_unbeheizt()
                End If

                'Hellstrahler
                Dim Strahlerheizleistung As Single = 10 'm3/h
                ' Fixed for every heater: 10 for the heater output (marked as m3/h above), the
                ' factor 0.361, and 18 as the temperature from which the outdoor temperature is
                ' subtracted.
                Dim eta_h As Single = 0.361
                ' Strahlerheizleistung and eta_h scale every monthly result linearly, so doubling
                ' eta_h doubles each Q_h_g. theta_a shifts the temperature difference instead:
                ' raising it by 1 adds 3.61 * t_h_rL / 1000 to each month.
                Dim theta_a As Single = 18

                ' t_h_rL and Konstante.Klimazone.Aussentemperatur have no leading dot, so neither
                ' is taken from DLL_Zone_Ergebnisse. Both must hold the monthly values for the
                ' current zone and climate before this runs.
                Select Case Nutzung
                    Case Nutz
                        ' Example: outdoor 3 and t_h_rL 400 give 10 * 0.361 * (18 - 3) * 400 /
                        ' 1000 = 21.66. A month warmer than 18 yields a negative value, and no
                        ' bound is applied.
                        .Q_h_g_Normal.Januar = Strahlerheizleistung * eta_h * (theta_a - Konstante.Klimazone.Aussentemperatur.Januar) * t_h_rL.Januar / 1000
                        .Q_h_g_Normal.Februar = Strahlerheizleistung * eta_h * (theta_a - Konstante.Klimazone.Aussentemperatur.Februar) * t_h_rL.Februar / 1000
                        .Q_h_g_Normal.Maerz = Strahlerheizleistung * eta_h * (theta_a - Konstante.Klimazone.Aussentemperatur.Maerz) * t_h_rL.Maerz / 1000
                        .Q_h_g_Normal.April = Strahlerheizleistung * eta_h * (theta_a - Konstante.Klimazone.Aussentemperatur.April) * t_h_rL.April / 1000
                        .Q_h_g_Normal.Mai = Strahlerheizleistung * eta_h * (theta_a - Konstante.Klimazone.Aussentemperatur.Mai) * t_h_rL.Mai / 1000
                        .Q_h_g_Normal.Juni = Strahlerheizleistung * eta_h * (theta_a - Konstante.Klimazone.Aussentemperatur.Juni) * t_h_rL.Juni / 1000
                        ' Example: a Juli outdoor temperature of 20 with t_h_rL 300 gives 10 *
                        ' 0.361 * (18 - 20) * 300 / 1000 = -2.166. Any month with t_h_rL 0 gives
                        ' 0, whatever the temperature.
                        .Q_h_g_Normal.Juli = Strahlerheizleistung * eta_h * (theta_a - Konstante.Klimazone.Aussentemperatur.Juli) * t_h_rL.Juli / 1000
                        .Q_h_g_Normal.August = Strahlerheizleistung * eta_h * (theta_a - Konstante.Klimazone.Aussentemperatur.August) * t_h_rL.August / 1000
                        .Q_h_g_Normal.September = Strahlerheizleistung * eta_h * (theta_a - Konstante.Klimazone.Aussentemperatur.September) * t_h_rL.September / 1000
                        .Q_h_g_Normal.Oktober = Strahlerheizleistung * eta_h * (theta_a - Konstante.Klimazone.Aussentemperatur.Oktober) * t_h_rL.Oktober / 1000
                        .Q_h_g_Normal.November = Strahlerheizleistung * eta_h * (theta_a - Konstante.Klimazone.Aussentemperatur.November) * t_h_rL.November / 1000
                        .Q_h_g_Normal.Dezember = Strahlerheizleistung * eta_h * (theta_a - Konstante.Klimazone.Aussentemperatur.Dezember) * t_h_rL.Dezember / 1000
                    ' Same formula as the Nutz branch. Changing one branch without the other makes
                    ' normal and weekend results differ.
                    Case WE
                        ' Only the target field depends on Nutzung here. Calling the method for
                        ' Nutz and then for WE with unchanged t_h_rL therefore writes equal values
                        ' into Q_h_g_Normal and Q_h_g_WE.
                        .Q_h_g_WE.Januar = Strahlerheizleistung * eta_h * (theta_a - Konstante.Klimazone.Aussentemperatur.Januar) * t_h_rL.Januar / 1000
                        .Q_h_g_WE.Februar = Strahlerheizleistung * eta_h * (theta_a - Konstante.Klimazone.Aussentemperatur.Februar) * t_h_rL.Februar / 1000
                        .Q_h_g_WE.Maerz = Strahlerheizleistung * eta_h * (theta_a - Konstante.Klimazone.Aussentemperatur.Maerz) * t_h_rL.Maerz / 1000
                        .Q_h_g_WE.April = Strahlerheizleistung * eta_h * (theta_a - Konstante.Klimazone.Aussentemperatur.April) * t_h_rL.April / 1000
                        .Q_h_g_WE.Mai = Strahlerheizleistung * eta_h * (theta_a - Konstante.Klimazone.Aussentemperatur.Mai) * t_h_rL.Mai / 1000
                        .Q_h_g_WE.Juni = Strahlerheizleistung * eta_h * (theta_a - Konstante.Klimazone.Aussentemperatur.Juni) * t_h_rL.Juni / 1000
                        .Q_h_g_WE.Juli = Strahlerheizleistung * eta_h * (theta_a - Konstante.Klimazone.Aussentemperatur.Juli) * t_h_rL.Juli / 1000
                        .Q_h_g_WE.August = Strahlerheizleistung * eta_h * (theta_a - Konstante.Klimazone.Aussentemperatur.August) * t_h_rL.August / 1000
                        .Q_h_g_WE.September = Strahlerheizleistung * eta_h * (theta_a - Konstante.Klimazone.Aussentemperatur.September) * t_h_rL.September / 1000
                        .Q_h_g_WE.Oktober = Strahlerheizleistung * eta_h * (theta_a - Konstante.Klimazone.Aussentemperatur.Oktober) * t_h_rL.Oktober / 1000
                        .Q_h_g_WE.November = Strahlerheizleistung * eta_h * (theta_a - Konstante.Klimazone.Aussentemperatur.November) * t_h_rL.November / 1000
                        .Q_h_g_WE.Dezember = Strahlerheizleistung * eta_h * (theta_a - Konstante.Klimazone.Aussentemperatur.Dezember) * t_h_rL.Dezember / 1000
                End Select

                ' Auxiliary energy is 0.0006 of the monthly Q_h_b_Anteil, so 1000 gives 0.6. It
                ' does not depend on the Q_h_g just computed.
                Select Case Nutzung
                    ' No positivity gate is applied here, unlike the Q_h_g gate in the hall
                    ' heating method. A month with Q_h_b_Anteil 0 gets 0, and a negative
                    ' Q_h_b_Anteil gives a negative auxiliary energy: -500 gives -0.3.
                    Case Nutz
                        .Q_h_g_aux_Normal.Januar = 0.0006 * .Q_h_b_Anteil_Normal.Januar
                        .Q_h_g_aux_Normal.Februar = 0.0006 * .Q_h_b_Anteil_Normal.Februar
                        .Q_h_g_aux_Normal.Maerz = 0.0006 * .Q_h_b_Anteil_Normal.Maerz
                        .Q_h_g_aux_Normal.April = 0.0006 * .Q_h_b_Anteil_Normal.April
                        .Q_h_g_aux_Normal.Mai = 0.0006 * .Q_h_b_Anteil_Normal.Mai
                        .Q_h_g_aux_Normal.Juni = 0.0006 * .Q_h_b_Anteil_Normal.Juni
                        .Q_h_g_aux_Normal.Juli = 0.0006 * .Q_h_b_Anteil_Normal.Juli
                        .Q_h_g_aux_Normal.August = 0.0006 * .Q_h_b_Anteil_Normal.August
                        .Q_h_g_aux_Normal.September = 0.0006 * .Q_h_b_Anteil_Normal.September
                        .Q_h_g_aux_Normal.Oktober = 0.0006 * .Q_h_b_Anteil_Normal.Oktober
                        .Q_h_g_aux_Normal.November = 0.0006 * .Q_h_b_Anteil_Normal.November
                        .Q_h_g_aux_Normal.Dezember = 0.0006 * .Q_h_b_Anteil_Normal.Dezember
                    ' Weekend auxiliary energy applies the same factor to Q_h_b_Anteil_WE, so a
                    ' weekend Q_h_b_Anteil of 2500 gives 1.5.
                    Case WE
                        .Q_h_g_aux_WE.Januar = 0.0006 * .Q_h_b_Anteil_WE.Januar
                        .Q_h_g_aux_WE.Februar = 0.0006 * .Q_h_b_Anteil_WE.Februar
                        .Q_h_g_aux_WE.Maerz = 0.0006 * .Q_h_b_Anteil_WE.Maerz
                        .Q_h_g_aux_WE.April = 0.0006 * .Q_h_b_Anteil_WE.April
                        .Q_h_g_aux_WE.Mai = 0.0006 * .Q_h_b_Anteil_WE.Mai
                        .Q_h_g_aux_WE.Juni = 0.0006 * .Q_h_b_Anteil_WE.Juni
                        .Q_h_g_aux_WE.Juli = 0.0006 * .Q_h_b_Anteil_WE.Juli
                        .Q_h_g_aux_WE.August = 0.0006 * .Q_h_b_Anteil_WE.August
                        .Q_h_g_aux_WE.September = 0.0006 * .Q_h_b_Anteil_WE.September
                        .Q_h_g_aux_WE.Oktober = 0.0006 * .Q_h_b_Anteil_WE.Oktober
                        .Q_h_g_aux_WE.November = 0.0006 * .Q_h_b_Anteil_WE.November
                        .Q_h_g_aux_WE.Dezember = 0.0006 * .Q_h_b_Anteil_WE.Dezember
                End Select
                ' Generator losses are not calculated for radiant heaters either. The field is
                ' replaced by Nullnummer(0).
                Select Case Nutzung
                    ' Unlike Q_h_g_aux, which is filled month by month above, the losses field is
                    ' replaced as a whole, just as in the hall heating method.
                    Case Nutz
                        .Q_h_g_l_Normal = Nullnummer(0)
                    Case WE
                        .Q_h_g_l_WE = Nullnummer(0)
                End Select

            End With

        Catch ex As Exception
            ' As in the hall heating method, the exception is rethrown unchanged. Q_h_g or
            ' Q_h_g_aux months already written before the failure stay written.
            Throw
        End Try

    End Sub

#End Region


End Class
