' Provides fixed lookup tables and short closed-form equations for a heat pump calculation. It
' covers a monthly temperature table keyed on a generator type code, a ratio of two Carnot
' efficiencies, a part-load ratio with a lower floor, two COP correction adjustments driven by
' part-load ratios, and a capacity correction table keyed on two integer temperature spreads. The
' functions hold no shared state and do not call each other. Each result depends only on its
' arguments, so they can be called in any order. Unmatched table keys fall back to a fixed default
' instead of raising an error.
Partial Public Class Class_18599_5_2025

    ''' <summary>
    ''' Looks up a value by exact match on a generator type code and a month from 1 to 12. Six codes
    ''' have data: 125, 126, 127, 133, 128 and 134. Any other code, or a month outside 1 to 12,
    ''' keeps the 0 set at the start. A caller cannot tell that 0 from a real table entry, because
    ''' code 133 also returns 0 for April and December. Example: code 128 with month 7 returns 11.9.
    ''' </summary>
    Function Function_WP14825_Tabelle_38(Erzeuger_Typ As Integer, Monat As Integer) As Single
        ' Berechnung der mittleren Sole- bzw. Wasseraustrittstemperatur nach Tabelle 38

        Function_WP14825_Tabelle_38 = 0 'Some Initializiation

        ' Codes are compared with exact Integer equality, so the order of the ElseIf branches does
        ' not change any result. Results are Single, so a literal such as 1.9 is stored as the
        ' nearest binary float and should not be compared exactly against a decimal constant.
        If Erzeuger_Typ = 125 Then
            ' Months are 1-based with January as 1. A month of 0 or 13 matches no branch, and the
            ' function returns the initial 0.
            If Monat = 1 Then
                Function_WP14825_Tabelle_38 = 1
            ElseIf Monat = 2 Then
                Function_WP14825_Tabelle_38 = 1.9
            ElseIf Monat = 3 Then
                Function_WP14825_Tabelle_38 = 4.7
            ElseIf Monat = 4 Then
                Function_WP14825_Tabelle_38 = 9.2
            ElseIf Monat = 5 Then
                Function_WP14825_Tabelle_38 = 14.1
            ElseIf Monat = 6 Then
                Function_WP14825_Tabelle_38 = 16.7
            ElseIf Monat = 7 Then
                Function_WP14825_Tabelle_38 = 19
            ElseIf Monat = 8 Then
                Function_WP14825_Tabelle_38 = 18.6
            ElseIf Monat = 9 Then
                Function_WP14825_Tabelle_38 = 14.3
            ElseIf Monat = 10 Then
                Function_WP14825_Tabelle_38 = 9.5
            ElseIf Monat = 11 Then
                Function_WP14825_Tabelle_38 = 4.1
            ElseIf Monat = 12 Then
                Function_WP14825_Tabelle_38 = 0.9
            End If
        ElseIf Erzeuger_Typ = 126 Then
            If Monat = 1 Then
                Function_WP14825_Tabelle_38 = 1.7
            ElseIf Monat = 2 Then
                Function_WP14825_Tabelle_38 = 1.8
            ElseIf Monat = 3 Then
                Function_WP14825_Tabelle_38 = 2.2
            ElseIf Monat = 4 Then
                Function_WP14825_Tabelle_38 = 2.9
            ElseIf Monat = 5 Then
                Function_WP14825_Tabelle_38 = 3.6
            ElseIf Monat = 6 Then
                Function_WP14825_Tabelle_38 = 4
            ElseIf Monat = 7 Then
                Function_WP14825_Tabelle_38 = 4.4
            ElseIf Monat = 8 Then
                Function_WP14825_Tabelle_38 = 4.3
            ElseIf Monat = 9 Then
                Function_WP14825_Tabelle_38 = 3.6
            ElseIf Monat = 10 Then
                Function_WP14825_Tabelle_38 = 2.9
            ElseIf Monat = 11 Then
                Function_WP14825_Tabelle_38 = 2.1
            ElseIf Monat = 12 Then
                Function_WP14825_Tabelle_38 = 1.6
            End If
        ElseIf Erzeuger_Typ = 127 Then
            ' Every month of code 127 is exactly 2 below the same month of code 126, for example
            ' 1.7 becomes -0.3 and 4.4 becomes 2.4. This makes January, February and December
            ' negative, so a negative result here is valid data and not an error.
            If Monat = 1 Then
                Function_WP14825_Tabelle_38 = -0.3
            ElseIf Monat = 2 Then
                Function_WP14825_Tabelle_38 = -0.2
            ElseIf Monat = 3 Then
                Function_WP14825_Tabelle_38 = 0.2
            ElseIf Monat = 4 Then
                Function_WP14825_Tabelle_38 = 0.9
            ElseIf Monat = 5 Then
                Function_WP14825_Tabelle_38 = 1.6
            ElseIf Monat = 6 Then
                Function_WP14825_Tabelle_38 = 2
            ElseIf Monat = 7 Then
                Function_WP14825_Tabelle_38 = 2.4
            ElseIf Monat = 8 Then
                Function_WP14825_Tabelle_38 = 2.3
            ElseIf Monat = 9 Then
                Function_WP14825_Tabelle_38 = 1.6
            ElseIf Monat = 10 Then
                Function_WP14825_Tabelle_38 = 0.9
            ElseIf Monat = 11 Then
                Function_WP14825_Tabelle_38 = 0.1
            ElseIf Monat = 12 Then
                Function_WP14825_Tabelle_38 = -0.4
            End If
        ElseIf Erzeuger_Typ = 133 Then
            ' Code 133 is a stepped series rather than a smooth curve: -2 for January to March, 15
            ' for July to September, and whole numbers in between.
            If Monat = 1 Then
                Function_WP14825_Tabelle_38 = -2
            ElseIf Monat = 2 Then
                Function_WP14825_Tabelle_38 = -2
            ElseIf Monat = 3 Then
                Function_WP14825_Tabelle_38 = -2
            ElseIf Monat = 4 Then
                Function_WP14825_Tabelle_38 = 0
            ElseIf Monat = 5 Then
                Function_WP14825_Tabelle_38 = 5
            ElseIf Monat = 6 Then
                Function_WP14825_Tabelle_38 = 10
            ElseIf Monat = 7 Then
                Function_WP14825_Tabelle_38 = 15
            ElseIf Monat = 8 Then
                Function_WP14825_Tabelle_38 = 15
            ElseIf Monat = 9 Then
                Function_WP14825_Tabelle_38 = 15
            ElseIf Monat = 10 Then
                Function_WP14825_Tabelle_38 = 10
            ElseIf Monat = 11 Then
                Function_WP14825_Tabelle_38 = 5
            ElseIf Monat = 12 Then
                Function_WP14825_Tabelle_38 = 0
            End If
        ElseIf Erzeuger_Typ = 128 Then
            ' Code 128 varies little over the year, staying between 9.4 in December and 11.9 in
            ' July.
            If Monat = 1 Then
                Function_WP14825_Tabelle_38 = 9.5
            ElseIf Monat = 2 Then
                Function_WP14825_Tabelle_38 = 9.6
            ElseIf Monat = 3 Then
                Function_WP14825_Tabelle_38 = 10
            ElseIf Monat = 4 Then
                Function_WP14825_Tabelle_38 = 10.6
            ElseIf Monat = 5 Then
                Function_WP14825_Tabelle_38 = 11.2
            ElseIf Monat = 6 Then
                Function_WP14825_Tabelle_38 = 11.6
            ElseIf Monat = 7 Then
                Function_WP14825_Tabelle_38 = 11.9
            ElseIf Monat = 8 Then
                Function_WP14825_Tabelle_38 = 11.8
            ElseIf Monat = 9 Then
                Function_WP14825_Tabelle_38 = 11.2
            ElseIf Monat = 10 Then
                Function_WP14825_Tabelle_38 = 10.6
            ElseIf Monat = 11 Then
                Function_WP14825_Tabelle_38 = 9.9
            ElseIf Monat = 12 Then
                Function_WP14825_Tabelle_38 = 9.4
            End If
        ElseIf Erzeuger_Typ = 134 Then
            ' Every month of code 134 is exactly 1 below the same month of code 126, for example
            ' 1.7 becomes 0.7 and 4.3 becomes 3.3. Keep these offsets in step if either row is
            ' edited.
            If Monat = 1 Then
                Function_WP14825_Tabelle_38 = 0.7
            ElseIf Monat = 2 Then
                Function_WP14825_Tabelle_38 = 0.8
            ElseIf Monat = 3 Then
                Function_WP14825_Tabelle_38 = 1.2
            ElseIf Monat = 4 Then
                Function_WP14825_Tabelle_38 = 1.9
            ElseIf Monat = 5 Then
                Function_WP14825_Tabelle_38 = 2.6
            ElseIf Monat = 6 Then
                Function_WP14825_Tabelle_38 = 3
            ElseIf Monat = 7 Then
                Function_WP14825_Tabelle_38 = 3.4
            ElseIf Monat = 8 Then
                Function_WP14825_Tabelle_38 = 3.3
            ElseIf Monat = 9 Then
                Function_WP14825_Tabelle_38 = 2.6
            ElseIf Monat = 10 Then
                Function_WP14825_Tabelle_38 = 1.9
            ElseIf Monat = 11 Then
                Function_WP14825_Tabelle_38 = 1.1
            ElseIf Monat = 12 Then
                Function_WP14825_Tabelle_38 = 0.6
            End If
        End If

    End Function

    ''' <summary>
    ''' Returns the Carnot COP at the operating point divided by the Carnot COP at the reference
    ''' point. theta_diff_PP is added to each sink temperature and subtracted from each source
    ''' temperature. Only the sink temperatures are converted to kelvin with 273.15, because the
    ''' lifts are differences. Example: Vorlauftemperatur 35, Quellentemperatur 0, theta_VL_PP 35,
    ''' theta_e_PP 2, theta_diff_PP 5. Both kelvin terms are 313.15, the reference lift is 40 - (-3)
    ''' = 43 and the operating lift is 40 - (-5) = 45, so the result is 43/45 ≈ 0.956. If
    ''' Vorlauftemperatur + 2·theta_diff_PP equals Quellentemperatur, Single division by zero gives
    ''' infinity or NaN rather than an exception.
    ''' </summary>
    Function Function_WP14825_Gleichung_B_72(ByVal Quellentemperatur As Single, ByVal Vorlauftemperatur As Single, ByVal theta_e_PP As Single, ByVal theta_VL_PP As Single, ByVal theta_diff_PP As Single) As Single
        ' Berechnung der Carnot-Temperaturdifferenz (Berechnung bivalenter und Verdampfungstemperatur (Modus ...)
        Function_WP14825_Gleichung_B_72 = (273.15 + (Vorlauftemperatur + theta_diff_PP)) * (theta_VL_PP + theta_diff_PP - (theta_e_PP - theta_diff_PP)) / ((273.15 + (theta_VL_PP + theta_diff_PP)) * (Vorlauftemperatur + theta_diff_PP - (Quellentemperatur - theta_diff_PP)))

    End Function

    ''' <summary>
    ''' Computes the part-load ratio as Q_h_outg_sng divided by Q_h_outg_sng_max, raised to at least
    ''' beta_min. There is no upper limit, so an output above the maximum gives a ratio above 1.
    ''' </summary>
    Function Function_WP14825_Gleichung_B_77(ByVal beta_min As Single, ByVal Q_h_outg_sng_max As Single, ByVal Q_h_outg_sng As Single)
        ' Berechnung des COP-Korrekturfaktors hinsichtlich der Aufteilung Kompressor-Heizstab (Teillastfaktor)
        If Q_h_outg_sng_max > 0 Then
            ' Example: with beta_min 0.3, an output of 2 against a maximum of 8 gives 0.25, which
            ' is raised to 0.3. An output of 6 against 8 gives 0.75, which is returned unchanged.
            Function_WP14825_Gleichung_B_77 = System.Math.Max(beta_min, Q_h_outg_sng / Q_h_outg_sng_max)
        Else
            ' A zero or negative maximum returns 0 instead of dividing. This 0 lies below
            ' beta_min, so a caller can recognise the no-capacity case.
            Function_WP14825_Gleichung_B_77 = 0
        End If
    End Function

    ''' <summary>
    ''' Adjusts the COP correction value linearly around the optimal part-load ratio beta_opt. At
    ''' beta_hp = beta_opt it returns COP_cor_TK_beta_opt unchanged. Above beta_opt the value drops
    ''' linearly to 0.4 less at beta_hp = 1. Below beta_opt it drops linearly to 0.6 less at beta_hp
    ''' = beta_min. Inputs outside these bounds are not clamped, so the deductions grow past 0.4 or
    ''' 0.6.
    ''' </summary>
    Function Function_WP14825_Gleichung_B_78(ByVal beta_min As Single, ByVal beta_opt As Single, ByVal COP_cor_TK_beta_opt As Single, ByVal beta_hp As Single)
        ' Berechnung des Teillastverhältnis bei dem die WP jeweils betrieben wird (abhängig vom Verhältnis Mindestlast / Optimale Last)

        If beta_min = beta_opt Then
            Function_WP14825_Gleichung_B_78 = COP_cor_TK_beta_opt
        Else
            ' Because the test uses <=, beta_hp equal to beta_opt takes this branch with a zero
            ' deduction. If beta_opt is 1, this branch divides by zero in Single arithmetic.
            If beta_opt <= beta_hp Then
                ' Example: beta_opt 0.5, COP_cor_TK_beta_opt 1.0 and beta_hp 0.75 give 1.0 -
                ' 0.25/0.5·0.4 = 0.8.
                Function_WP14825_Gleichung_B_78 = COP_cor_TK_beta_opt - (beta_hp - beta_opt) / (1 - beta_opt) * 0.4
            Else
                ' Example: beta_min 0.2, beta_opt 0.5, COP_cor_TK_beta_opt 1.0 and beta_hp 0.35
                ' give 1.0 - 0.15/0.3·0.6 = 0.7.
                Function_WP14825_Gleichung_B_78 = COP_cor_TK_beta_opt - (beta_opt - beta_hp) / (beta_opt - beta_min) * 0.6
            End If
        End If
    End Function

    ''' <summary>
    ''' Uses the same equality test as Function_WP14825_Gleichung_B_78 but with no beta_hp argument.
    ''' It always applies the full lower deduction, which is the value B_78 gives when beta_hp
    ''' equals beta_min.
    ''' </summary>
    Function Function_WP14825_Gleichung_B_79(ByVal beta_min As Single, ByVal beta_opt As Single, ByVal COP_cor_TK_beta_opt As Single)
        ' Berechnung des Teillastverhältnis bei dem die WP jeweils betrieben wird (abhängig vom Verhältnis Mindestlast / Optimale Last)

        If beta_min = beta_opt Then
            ' Equal minimum and optimal ratios leave no part-load range, so the correction value
            ' passes through unchanged.
            Function_WP14825_Gleichung_B_79 = COP_cor_TK_beta_opt
        Else
            ' The fixed 0.6 matches the lower-branch factor in Function_WP14825_Gleichung_B_78,
            ' and the two should change together.
            Function_WP14825_Gleichung_B_79 = COP_cor_TK_beta_opt - 0.6
        End If
    End Function

    ''' <summary>
    ''' Returns a capacity correction factor by exact match on two integer spreads: Delta_theta_op
    ''' from 3 to 10 and Delta_theta_Norm from 3 to 15. Each entry depends only on the difference
    ''' Delta_theta_op - Delta_theta_Norm: 0 gives 1, +1 gives 1.01, -1 gives 0.99, and so on down
    ''' to 0.877 at -12. Example: op 7 and Norm 10 give a difference of -3, and the result is 0.969,
    ''' the same as op 3 with Norm 6. The spreads are Integer, so a fractional spread must be
    ''' converted before the call.
    ''' </summary>
    Function Function_WP14825_Tabelle_35(ByVal Delta_theta_op As Integer, ByVal Delta_theta_Norm As Integer) As Single
        ' Berechnung des Leistungskorrekturfaktor angepasst auf den so ermittelten Effektivwert

        Function_WP14825_Tabelle_35 = 1.02 'Default Wert
        ' No interpolation is done. Only whole-number pairs inside the table ranges replace the
        ' 1.02 default set above.
        If Delta_theta_op = 3 Then
            If Delta_theta_Norm = 3 Then
                Function_WP14825_Tabelle_35 = 1
            ElseIf Delta_theta_Norm = 4 Then
                Function_WP14825_Tabelle_35 = 0.99
            ElseIf Delta_theta_Norm = 5 Then
                Function_WP14825_Tabelle_35 = 0.98
            ElseIf Delta_theta_Norm = 6 Then
                Function_WP14825_Tabelle_35 = 0.969
            ElseIf Delta_theta_Norm = 7 Then
                Function_WP14825_Tabelle_35 = 0.959
            ElseIf Delta_theta_Norm = 8 Then
                Function_WP14825_Tabelle_35 = 0.949
            ElseIf Delta_theta_Norm = 9 Then
                Function_WP14825_Tabelle_35 = 0.939
            ElseIf Delta_theta_Norm = 10 Then
                Function_WP14825_Tabelle_35 = 0.928
            ElseIf Delta_theta_Norm = 11 Then
                Function_WP14825_Tabelle_35 = 0.918
            ElseIf Delta_theta_Norm = 12 Then
                Function_WP14825_Tabelle_35 = 0.909
            ElseIf Delta_theta_Norm = 13 Then
                Function_WP14825_Tabelle_35 = 0.898
            ElseIf Delta_theta_Norm = 14 Then
                Function_WP14825_Tabelle_35 = 0.887
            ElseIf Delta_theta_Norm = 15 Then
                ' A Delta_theta_Norm above 15 or below 3 matches no inner branch in any row and
                ' leaves the 1.02 default, not a value near the rest of the row.
                Function_WP14825_Tabelle_35 = 0.877
            End If
        ElseIf Delta_theta_op = 4 Then
            If Delta_theta_Norm = 3 Then
                Function_WP14825_Tabelle_35 = 1.01
            ElseIf Delta_theta_Norm = 4 Then
                Function_WP14825_Tabelle_35 = 1
            ElseIf Delta_theta_Norm = 5 Then
                Function_WP14825_Tabelle_35 = 0.99
            ElseIf Delta_theta_Norm = 6 Then
                Function_WP14825_Tabelle_35 = 0.98
            ElseIf Delta_theta_Norm = 7 Then
                Function_WP14825_Tabelle_35 = 0.969
            ElseIf Delta_theta_Norm = 8 Then
                Function_WP14825_Tabelle_35 = 0.959
            ElseIf Delta_theta_Norm = 9 Then
                Function_WP14825_Tabelle_35 = 0.949
            ElseIf Delta_theta_Norm = 10 Then
                Function_WP14825_Tabelle_35 = 0.939
            ElseIf Delta_theta_Norm = 11 Then
                Function_WP14825_Tabelle_35 = 0.928
            ElseIf Delta_theta_Norm = 12 Then
                Function_WP14825_Tabelle_35 = 0.918
            ElseIf Delta_theta_Norm = 13 Then
                Function_WP14825_Tabelle_35 = 0.909
            ElseIf Delta_theta_Norm = 14 Then
                Function_WP14825_Tabelle_35 = 0.898
            ElseIf Delta_theta_Norm = 15 Then
                Function_WP14825_Tabelle_35 = 0.887
            End If
        ElseIf Delta_theta_op = 5 Then
            If Delta_theta_Norm = 3 Then
                ' This entry equals the 1.02 default, so the result alone cannot show whether a
                ' pair was found in the table.
                Function_WP14825_Tabelle_35 = 1.02
            ElseIf Delta_theta_Norm = 4 Then
                Function_WP14825_Tabelle_35 = 1.01
            ElseIf Delta_theta_Norm = 5 Then
                Function_WP14825_Tabelle_35 = 1
            ElseIf Delta_theta_Norm = 6 Then
                Function_WP14825_Tabelle_35 = 0.99
            ElseIf Delta_theta_Norm = 7 Then
                Function_WP14825_Tabelle_35 = 0.98
            ElseIf Delta_theta_Norm = 8 Then
                Function_WP14825_Tabelle_35 = 0.969
            ElseIf Delta_theta_Norm = 9 Then
                Function_WP14825_Tabelle_35 = 0.959
            ElseIf Delta_theta_Norm = 10 Then
                Function_WP14825_Tabelle_35 = 0.949
            ElseIf Delta_theta_Norm = 11 Then
                Function_WP14825_Tabelle_35 = 0.939
            ElseIf Delta_theta_Norm = 12 Then
                Function_WP14825_Tabelle_35 = 0.928
            ElseIf Delta_theta_Norm = 13 Then
                Function_WP14825_Tabelle_35 = 0.918
            ElseIf Delta_theta_Norm = 14 Then
                Function_WP14825_Tabelle_35 = 0.909
            ElseIf Delta_theta_Norm = 15 Then
                Function_WP14825_Tabelle_35 = 0.898
            End If
        ElseIf Delta_theta_op = 6 Then
            If Delta_theta_Norm = 3 Then
                Function_WP14825_Tabelle_35 = 1.031
            ElseIf Delta_theta_Norm = 4 Then
                Function_WP14825_Tabelle_35 = 1.02
            ElseIf Delta_theta_Norm = 5 Then
                Function_WP14825_Tabelle_35 = 1.01
            ElseIf Delta_theta_Norm = 6 Then
                Function_WP14825_Tabelle_35 = 1
            ElseIf Delta_theta_Norm = 7 Then
                Function_WP14825_Tabelle_35 = 0.99
            ElseIf Delta_theta_Norm = 8 Then
                Function_WP14825_Tabelle_35 = 0.98
            ElseIf Delta_theta_Norm = 9 Then
                Function_WP14825_Tabelle_35 = 0.969
            ElseIf Delta_theta_Norm = 10 Then
                Function_WP14825_Tabelle_35 = 0.959
            ElseIf Delta_theta_Norm = 11 Then
                Function_WP14825_Tabelle_35 = 0.949
            ElseIf Delta_theta_Norm = 12 Then
                Function_WP14825_Tabelle_35 = 0.939
            ElseIf Delta_theta_Norm = 13 Then
                Function_WP14825_Tabelle_35 = 0.928
            ElseIf Delta_theta_Norm = 14 Then
                Function_WP14825_Tabelle_35 = 0.918
            ElseIf Delta_theta_Norm = 15 Then
                Function_WP14825_Tabelle_35 = 0.909
            End If
        ElseIf Delta_theta_op = 7 Then
            If Delta_theta_Norm = 3 Then
                Function_WP14825_Tabelle_35 = 1.041
            ElseIf Delta_theta_Norm = 4 Then
                Function_WP14825_Tabelle_35 = 1.031
            ElseIf Delta_theta_Norm = 5 Then
                Function_WP14825_Tabelle_35 = 1.02
            ElseIf Delta_theta_Norm = 6 Then
                Function_WP14825_Tabelle_35 = 1.01
            ElseIf Delta_theta_Norm = 7 Then
                Function_WP14825_Tabelle_35 = 1
            ElseIf Delta_theta_Norm = 8 Then
                Function_WP14825_Tabelle_35 = 0.99
            ElseIf Delta_theta_Norm = 9 Then
                Function_WP14825_Tabelle_35 = 0.98
            ElseIf Delta_theta_Norm = 10 Then
                Function_WP14825_Tabelle_35 = 0.969
            ElseIf Delta_theta_Norm = 11 Then
                Function_WP14825_Tabelle_35 = 0.959
            ElseIf Delta_theta_Norm = 12 Then
                Function_WP14825_Tabelle_35 = 0.949
            ElseIf Delta_theta_Norm = 13 Then
                Function_WP14825_Tabelle_35 = 0.939
            ElseIf Delta_theta_Norm = 14 Then
                Function_WP14825_Tabelle_35 = 0.928
            ElseIf Delta_theta_Norm = 15 Then
                Function_WP14825_Tabelle_35 = 0.918
            End If
        ElseIf Delta_theta_op = 8 Then
            If Delta_theta_Norm = 3 Then
                Function_WP14825_Tabelle_35 = 1.051
            ElseIf Delta_theta_Norm = 4 Then
                Function_WP14825_Tabelle_35 = 1.041
            ElseIf Delta_theta_Norm = 5 Then
                Function_WP14825_Tabelle_35 = 1.031
            ElseIf Delta_theta_Norm = 6 Then
                Function_WP14825_Tabelle_35 = 1.02
            ElseIf Delta_theta_Norm = 7 Then
                Function_WP14825_Tabelle_35 = 1.01
            ElseIf Delta_theta_Norm = 8 Then
                Function_WP14825_Tabelle_35 = 1
            ElseIf Delta_theta_Norm = 9 Then
                Function_WP14825_Tabelle_35 = 0.99
            ElseIf Delta_theta_Norm = 10 Then
                Function_WP14825_Tabelle_35 = 0.98
            ElseIf Delta_theta_Norm = 11 Then
                Function_WP14825_Tabelle_35 = 0.969
            ElseIf Delta_theta_Norm = 12 Then
                Function_WP14825_Tabelle_35 = 0.959
            ElseIf Delta_theta_Norm = 13 Then
                Function_WP14825_Tabelle_35 = 0.949
            ElseIf Delta_theta_Norm = 14 Then
                Function_WP14825_Tabelle_35 = 0.939
            ElseIf Delta_theta_Norm = 15 Then
                Function_WP14825_Tabelle_35 = 0.928
            End If
        ElseIf Delta_theta_op = 9 Then
            If Delta_theta_Norm = 3 Then
                Function_WP14825_Tabelle_35 = 1.061
            ElseIf Delta_theta_Norm = 4 Then
                Function_WP14825_Tabelle_35 = 1.051
            ElseIf Delta_theta_Norm = 5 Then
                Function_WP14825_Tabelle_35 = 1.041
            ElseIf Delta_theta_Norm = 6 Then
                Function_WP14825_Tabelle_35 = 1.031
            ElseIf Delta_theta_Norm = 7 Then
                Function_WP14825_Tabelle_35 = 1.02
            ElseIf Delta_theta_Norm = 8 Then
                Function_WP14825_Tabelle_35 = 1.01
            ElseIf Delta_theta_Norm = 9 Then
                Function_WP14825_Tabelle_35 = 1
            ElseIf Delta_theta_Norm = 10 Then
                Function_WP14825_Tabelle_35 = 0.99
            ElseIf Delta_theta_Norm = 11 Then
                Function_WP14825_Tabelle_35 = 0.98
            ElseIf Delta_theta_Norm = 12 Then
                Function_WP14825_Tabelle_35 = 0.969
            ElseIf Delta_theta_Norm = 13 Then
                Function_WP14825_Tabelle_35 = 0.959
            ElseIf Delta_theta_Norm = 14 Then
                Function_WP14825_Tabelle_35 = 0.949
            ElseIf Delta_theta_Norm = 15 Then
                Function_WP14825_Tabelle_35 = 0.939
            End If
        ElseIf Delta_theta_op = 10 Then
            ' This is the highest Delta_theta_op row. An op spread of 11 or more skips every
            ' branch and returns the 1.02 default, even though this row already reaches 1.072 for
            ' Norm 3.
            If Delta_theta_Norm = 3 Then
                Function_WP14825_Tabelle_35 = 1.072
            ElseIf Delta_theta_Norm = 4 Then
                Function_WP14825_Tabelle_35 = 1.061
            ElseIf Delta_theta_Norm = 5 Then
                Function_WP14825_Tabelle_35 = 1.051
            ElseIf Delta_theta_Norm = 6 Then
                Function_WP14825_Tabelle_35 = 1.041
            ElseIf Delta_theta_Norm = 7 Then
                Function_WP14825_Tabelle_35 = 1.031
            ElseIf Delta_theta_Norm = 8 Then
                Function_WP14825_Tabelle_35 = 1.02
            ElseIf Delta_theta_Norm = 9 Then
                Function_WP14825_Tabelle_35 = 1.01
            ElseIf Delta_theta_Norm = 10 Then
                Function_WP14825_Tabelle_35 = 1
            ElseIf Delta_theta_Norm = 11 Then
                Function_WP14825_Tabelle_35 = 0.99
            ElseIf Delta_theta_Norm = 12 Then
                Function_WP14825_Tabelle_35 = 0.98
            ElseIf Delta_theta_Norm = 13 Then
                Function_WP14825_Tabelle_35 = 0.969
            ElseIf Delta_theta_Norm = 14 Then
                Function_WP14825_Tabelle_35 = 0.959
            ElseIf Delta_theta_Norm = 15 Then
                ' The last entry of the last row is the difference of -5, giving 0.949, the same
                ' value as op 3 with Norm 8.
                Function_WP14825_Tabelle_35 = 0.949
            End If
        End If
    End Function

End Class
