' Monthly formulas and a lookup table for water heating by a heat pump, each computing one number
' from its arguments alone. The functions keep no state and call one another nowhere; parameter
' names recur across signatures, so run times such as t_w_gen_op_sng and t_w_gen_op_combi, the
' quantities Q_w_Stern_outg and Q_w_bu, and the two heating powers line up from one formula to the
' next. Option Strict Off lets Double intermediate results narrow silently to the Single return
' values.
Option Strict Off
Option Explicit On

Partial Public Class Class_18599_8_2025

    '6.5.3.5	Wärmeverluste von Wärmeerzeugersystemen zur Trinkwassererwärmung

    Function Function_WP14825_Gleichung_6_5_5_3(Q_w_Stern_outg As Single, d_mth As Single, Aufheizzeit As Single) As Single

        ' Spreads the monthly quantity over the days of the month and the heating time per day,
        ' e.g. 300 / 30 / 2 = 5. A zero divisor gives Infinity or NaN in Single arithmetic, not an
        ' exception.
        Function_WP14825_Gleichung_6_5_5_3 = Q_w_Stern_outg / d_mth / Aufheizzeit

    End Function

    ''' <summary>
    ''' Nested lookup: the outer Select picks one of the generator types 125, 126, 127, 128, 130 or
    ''' 131, the inner one picks month 1 to 12. The order of the Case blocks does not matter because
    ''' each type matches only one block.
    ''' </summary>
    Function Function_WP14825_Tabelle_22(Erzeuger_Typ As Integer,
                                         Monat As Integer) As Single

        ' Default for any other type or for a month outside 1 to 12. Type 130 also returns 0 in
        ' months 4 and 12, so a caller cannot tell a real zero from a missing entry.
        Function_WP14825_Tabelle_22 = 0

        Select Case Erzeuger_Typ

            Case 125

                Select Case Monat
                    Case 1
                        Function_WP14825_Tabelle_22 = 1.0
                    Case 2
                        Function_WP14825_Tabelle_22 = 1.9
                    Case 3
                        Function_WP14825_Tabelle_22 = 4.7
                    Case 4
                        Function_WP14825_Tabelle_22 = 9.2
                    Case 5
                        Function_WP14825_Tabelle_22 = 14.1
                    Case 6
                        Function_WP14825_Tabelle_22 = 16.7
                    Case 7
                        Function_WP14825_Tabelle_22 = 19.0
                    Case 8
                        Function_WP14825_Tabelle_22 = 18.6
                    Case 9
                        Function_WP14825_Tabelle_22 = 14.3
                    Case 10
                        Function_WP14825_Tabelle_22 = 9.5
                    Case 11
                        Function_WP14825_Tabelle_22 = 4.1
                    Case 12
                        Function_WP14825_Tabelle_22 = 0.9
                End Select

            Case 126
                Select Case Monat
                    Case 1
                        Function_WP14825_Tabelle_22 = 1.7
                    Case 2
                        Function_WP14825_Tabelle_22 = 1.8
                    Case 3
                        Function_WP14825_Tabelle_22 = 2.2
                    Case 4
                        Function_WP14825_Tabelle_22 = 2.9
                    Case 5
                        Function_WP14825_Tabelle_22 = 3.6
                    Case 6
                        Function_WP14825_Tabelle_22 = 4.0
                    Case 7
                        Function_WP14825_Tabelle_22 = 4.4
                    Case 8
                        Function_WP14825_Tabelle_22 = 4.3
                    Case 9
                        Function_WP14825_Tabelle_22 = 3.6
                    Case 10
                        Function_WP14825_Tabelle_22 = 2.9
                    Case 11
                        Function_WP14825_Tabelle_22 = 2.1
                    Case 12
                        Function_WP14825_Tabelle_22 = 1.6
                End Select

            Case 127
                Select Case Monat
                    Case 1
                        Function_WP14825_Tabelle_22 = -0.3
                    Case 2
                        Function_WP14825_Tabelle_22 = -0.2
                    Case 3
                        Function_WP14825_Tabelle_22 = 0.2
                    Case 4
                        Function_WP14825_Tabelle_22 = 0.9
                    Case 5
                        Function_WP14825_Tabelle_22 = 1.6
                    Case 6
                        Function_WP14825_Tabelle_22 = 2.0
                    Case 7
                        Function_WP14825_Tabelle_22 = 2.4
                    Case 8
                        Function_WP14825_Tabelle_22 = 2.3
                    Case 9
                        Function_WP14825_Tabelle_22 = 1.6
                    Case 10
                        Function_WP14825_Tabelle_22 = 0.9
                    Case 11
                        Function_WP14825_Tabelle_22 = 0.1
                    Case 12
                        Function_WP14825_Tabelle_22 = -0.4
                End Select

            Case 130

                Select Case Monat
                    Case 1
                        Function_WP14825_Tabelle_22 = -2
                    Case 2
                        Function_WP14825_Tabelle_22 = -2
                    Case 3
                        Function_WP14825_Tabelle_22 = -2
                    Case 4
                        Function_WP14825_Tabelle_22 = 0
                    Case 5
                        Function_WP14825_Tabelle_22 = 5
                    Case 6
                        Function_WP14825_Tabelle_22 = 10
                    Case 7
                        Function_WP14825_Tabelle_22 = 15
                    Case 8
                        Function_WP14825_Tabelle_22 = 15
                    Case 9
                        Function_WP14825_Tabelle_22 = 15
                    Case 10
                        Function_WP14825_Tabelle_22 = 10
                    Case 11
                        Function_WP14825_Tabelle_22 = 5
                    Case 12
                        Function_WP14825_Tabelle_22 = 0
                End Select

            Case 128
                Select Case Monat
                    Case 1
                        Function_WP14825_Tabelle_22 = 9.5
                    Case 2
                        Function_WP14825_Tabelle_22 = 9.6
                    Case 3
                        Function_WP14825_Tabelle_22 = 10.0
                    Case 4
                        Function_WP14825_Tabelle_22 = 10.6
                    Case 5
                        Function_WP14825_Tabelle_22 = 11.2
                    Case 6
                        Function_WP14825_Tabelle_22 = 11.6
                    Case 7
                        Function_WP14825_Tabelle_22 = 11.9
                    Case 8
                        Function_WP14825_Tabelle_22 = 11.8
                    Case 9
                        Function_WP14825_Tabelle_22 = 11.2
                    Case 10
                        Function_WP14825_Tabelle_22 = 10.6
                    Case 11
                        Function_WP14825_Tabelle_22 = 9.9
                    Case 12
                        Function_WP14825_Tabelle_22 = 9.4
                End Select
            Case 131

                Select Case Monat
                    Case 1
                        Function_WP14825_Tabelle_22 = 0.7
                    Case 2
                        Function_WP14825_Tabelle_22 = 0.8
                    Case 3
                        Function_WP14825_Tabelle_22 = 1.2
                    Case 4
                        Function_WP14825_Tabelle_22 = 1.9
                    Case 5
                        Function_WP14825_Tabelle_22 = 2.6
                    Case 6
                        Function_WP14825_Tabelle_22 = 3.0
                    Case 7
                        Function_WP14825_Tabelle_22 = 3.4
                    Case 8
                        Function_WP14825_Tabelle_22 = 3.3
                    Case 9
                        Function_WP14825_Tabelle_22 = 2.6
                    Case 10
                        Function_WP14825_Tabelle_22 = 1.9
                    Case 11
                        Function_WP14825_Tabelle_22 = 1.1
                    Case 12
                        Function_WP14825_Tabelle_22 = 0.6
                End Select

        End Select

    End Function

    Function Function_WP14825_Gleichung_B_72(Quellentemperatur As Single,
                                         Vorlauftemperatur As Single,
                                         theta_e_PP As Single,
                                         theta_VL_PP As Single,
                                         theta_diff_PP As Single) As Single

        ' Ratio of two Carnot-style figures, hot level in kelvin over the lift. The actual pair is
        ' flow and source temperature, the reference pair is theta_VL_PP and theta_e_PP, and
        ' theta_diff_PP widens both lifts. Example: source 7, flow 35, reference 2/35, diff 5
        ' gives (313.15 * 43) / (313.15 * 38) = 43/38 ≈ 1.13, so a warmer source raises the ratio
        ' above 1. A lift of zero divides by zero.
        Function_WP14825_Gleichung_B_72 = ((273.15 + (Vorlauftemperatur + theta_diff_PP)) * (theta_VL_PP + theta_diff_PP - (theta_e_PP - theta_diff_PP))) / ((273.15 + (theta_VL_PP + theta_diff_PP)) * (Vorlauftemperatur + theta_diff_PP - (Quellentemperatur - theta_diff_PP)))

    End Function

    Function Function_WP14825_Gleichung_82(d_mth As Single, t_off_HP As Single, t_op As Single) As Single

        ' Scales days times daily operating time by the share of a 24 h day not blocked. Example:
        ' t_off_HP = 6, d_mth = 30, t_op = 1 gives 0.75 * 30 * 1 = 22.5. Values of t_off_HP above
        ' 24 make the result negative.
        Function_WP14825_Gleichung_82 = (1 - t_off_HP / 24) * d_mth * t_op

    End Function

    Function Function_WP14825_Gleichung_83(Q_w_Stern_outg As Single,
                                           theta_upper_HP As Single,
                                           theta_WW_Soll As Single,
                                           theta_K As Single) As Single

        ' Share of the demand for the rise from theta_upper_HP up to the set point, relative to
        ' the rise from theta_K. It is 0 once theta_upper_HP reaches the set point. Example: 100 *
        ' (60 − 55) / (60 − 10) = 10. Set point equal to theta_K divides by zero.
        Function_WP14825_Gleichung_83 = Q_w_Stern_outg * (Math.Max(theta_WW_Soll - theta_upper_HP, 0.0F) / (theta_WW_Soll - theta_K))

    End Function

    Function Function_WP14825_Gleichung_84(Betriebsart As Single,
                                           Q_w_Stern_outg As Single,
                                           Heizleistung_combi As Single,
                                           Q_w_bu As Single) As Single

        ' Betriebsart is a Single compared with 1; any other value, including fractions near 1,
        ' takes the zero branch.
        If Betriebsart = 1 Then

            ' Time for the combined mode to cover what remains after Q_w_bu. Example: (500 − 100)
            ' / 8 = 50.
            Function_WP14825_Gleichung_84 = (Q_w_Stern_outg - Q_w_bu) / Heizleistung_combi

        Else

            Function_WP14825_Gleichung_84 = 0

        End If

    End Function

    Function Function_WP14825_Gleichung_85(Q_w_Stern_outg As Single,
                                           Heizleistung_sng As Single,
                                           Heizleistung_combi As Single,
                                           Q_w_bu As Single,
                                           t_op_max As Single,
                                           t_w_gen_prel_combi As Single) As Single

        ' Keeps the preliminary combi time when the single mode could run long enough. Example:
        ' t_op_max = 60, preliminary 50 returns 50.
        If t_op_max >= t_w_gen_prel_combi Then

            Function_WP14825_Gleichung_85 = t_w_gen_prel_combi

        Else

            ' Otherwise it splits the remainder: single mode runs t_op_max and combi covers the
            ' rest at its extra power, floored at 0. Example: (500 − 100 − 4 * 40) / (8 − 4) = 60.
            ' Equal powers divide by zero.
            Function_WP14825_Gleichung_85 = Math.Max((Q_w_Stern_outg - Q_w_bu - Heizleistung_sng * t_op_max) / (Heizleistung_combi - Heizleistung_sng), 0.0F)

        End If

    End Function

    Function Function_WP14825_Gleichung_87(Q_w_Stern_outg As Single,
                                           Heizleistung_sng As Single,
                                           Heizleistung_combi As Single,
                                           Q_w_bu As Single,
                                           t_op_max As Single,
                                           t_w_gen_op_combi As Single) As Single

        ' Single-mode time for what backup and combi time leave over, capped at t_op_max. Example:
        ' (500 − 100 − 8 * 30) / 4 = 40, min with 40 gives 40. Only the upper bound is applied, so
        ' a negative remainder passes through.
        Function_WP14825_Gleichung_87 = Math.Min((Q_w_Stern_outg - Q_w_bu - Heizleistung_combi * t_w_gen_op_combi) / Heizleistung_sng, t_op_max)

    End Function

    Function Function_WP14825_Gleichung_88(Q_w_Stern_outg As Single,
                                           Q_w_bu As Single,
                                           Q_w_f_bu_t As Single) As Single

        ' Backup share of the demand. Example: (100 + 20) / 500 = 0.24. A zero demand gives
        ' Infinity or NaN.
        Function_WP14825_Gleichung_88 = (Q_w_bu + Q_w_f_bu_t) / Q_w_Stern_outg

    End Function

    Function Function_WP14825_Gleichung_89(Q_w_Stern_outg As Single,
                                           Heizleistung_sng As Single,
                                           Heizleistung_combi As Single,
                                           Q_w_bu As Single,
                                           t_w_gen_op_sng As Single,
                                           t_w_gen_op_combi As Single) As Single

        ' Demand left uncovered after backup and both operating modes, never below 0. Example: 500
        ' − 100 − 4 * 40 − 8 * 30 = 0.
        Function_WP14825_Gleichung_89 = Math.Max(Q_w_Stern_outg - Q_w_bu - Heizleistung_sng * t_w_gen_op_sng - Heizleistung_combi * t_w_gen_op_combi, 0.0F)

    End Function

    Function Function_WP14825_Gleichung_90(COP_sng As Single,
                                           Heizleistung_sng As Single,
                                           COP_combi As Single,
                                           Heizleistung_combi As Single,
                                           t_w_gen_op_sng As Single,
                                           t_w_gen_op_combi As Single,
                                           ByVal faktor_n As Single) As Single

        ' Divides each mode's heat, power times run time, by that mode's COP. The combi power is
        ' first divided by faktor_n. Example: 4 * 40 / 3 ≈ 53.3 plus 8 / 2 * 30 / 2.5 = 48 gives ≈
        ' 101.3. COP_sng, COP_combi or faktor_n of zero gives Infinity or NaN.
        Function_WP14825_Gleichung_90 = (Heizleistung_sng * t_w_gen_op_sng) / COP_sng + (Heizleistung_combi / faktor_n * t_w_gen_op_combi) / COP_combi

    End Function

    Function Function_WP14825_Gleichung_93(P_Prim As Single,
                                           t_w_gen_op_sng As Single,
                                           t_w_gen_op_combi As Single) As Single

        ' Multiplies P_Prim scaled by 1/1000 by the total run time of both modes, then floors at
        ' 0, so negative times or power yield 0. Example: 20 * 0.001 * (40 + 30) = 1.4. The 0.001
        ' literal makes this Double arithmetic, narrowed to Single on return.
        Function_WP14825_Gleichung_93 = Math.Max(P_Prim * 0.001 * (t_w_gen_op_sng + t_w_gen_op_combi), 0.0)

    End Function

    Function Function_WP14825_Gleichung_95(Q_w_Stern_outg As Single,
                                           K_bu As Single) As Single

        ' Plain scaling of the demand by K_bu, e.g. 500 * 0.1 = 50.
        Function_WP14825_Gleichung_95 = Q_w_Stern_outg * K_bu

    End Function

End Class
