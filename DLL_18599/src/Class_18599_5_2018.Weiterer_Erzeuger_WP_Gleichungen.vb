' Supplies the heating calculation with lookup tables and piecewise-linear formulas. Two functions
' interpolate bilinearly in two-dimensional tables held as Select Case blocks, and one returns a
' factor by exact match on tilt and orientation. The others evaluate three-branch expressions over
' degree-hour inputs, interpolate between reference values at sink temperatures 35, 45 and 55, or
' sum a month column of theta_Anzahl_WP. The functions assign only to their own locals and never
' call one another, so none depends on another having run first. Function_WP_Gleichung_B5 returns
' (HDH_theta_bp - HDH_theta_uG + DH_theta_uG) / HDH_theta_HG; Function_WP_Gleichung_101 returns a
' (theta_i_h_soll - theta_bp) * (HH - HH_theta_ug + H_theta_ug) / HDH_theta_HG term;
' Function_WP_Gleichung_96 combines the first and subtracts the second.
Option Explicit On

Partial Public Class Class_18599_5_2018

    Public Sub Berechnung_Heizung_weiterer_Erzeuger(Nutzung As VarNutzung)

    End Sub

    'Berechnung_Wärmeabgabe_Fußboden / Heizkörper

    'DIN/TS 18599-5 2018 Tabelle 27 Übertemperaturen Fußboden- und Wandheizung
    Public Function Function_Tabelle_27(ByVal slr As Single,
                                          ByVal f_K_w_a As Single) As Single

        ' N_K_slr_eq_1 and N_K_slr_eq_2 are the lower and upper slr breakpoints of the band
        ' containing slr. The final interpolation along slr runs between them, and their
        ' difference is its divisor.
        Dim N_K_slr_eq_1 As Single = 0
        Dim N_K_slr_eq_2 As Single = 0

        ' Going by how the second Select uses them, Delta_theta_F_1, Delta_theta_F_2,
        ' Delta_theta_W_1 and Delta_theta_W_2 are the table row at N_K_slr_eq_1, read at the
        ' f_K_w_a columns 0.1, 0.2, 0.3 and 0.5 in that order.
        Dim Delta_theta_F_1 As Single = 0
        Dim Delta_theta_F_2 As Single = 0

        Dim Delta_theta_W_1 As Single = 0
        Dim Delta_theta_W_2 As Single = 0

        ' Despite their names, Delta_Delta_theta_NV, f_K_w_1, Delta_Delta_theta_NV_y and f_K_w_2
        ' are the row at N_K_slr_eq_2 for the same four columns. Each band's upper row repeats the
        ' next band's lower row, so adjacent bands agree at their shared breakpoint and the result
        ' has no jump there.
        Dim Delta_Delta_theta_NV As Single = 0
        Dim f_K_w_1 As Single = 0

        Dim Delta_Delta_theta_NV_y As Single = 0
        Dim f_K_w_2 As Single = 0

        'Zwischenrechnung

        Select Case slr
            ' Case ranges include both ends and VB takes the first match, so a value exactly on a
            ' shared breakpoint lands in the lower band; both bands hold the same row there. An
            ' slr below 0.00025 matches no case, leaves all eight values at 0, and the function
            ' then returns 0.
            Case 0.00025 To 0.0005
                N_K_slr_eq_1 = 0.00025
                N_K_slr_eq_2 = 0.0005
                Delta_theta_F_1 = 1.569
                Delta_theta_F_2 = 1.751
                Delta_theta_W_1 = 1.957
                Delta_theta_W_2 = 2.213
                Delta_Delta_theta_NV = 1.312
                f_K_w_1 = 1.466
                Delta_Delta_theta_NV_y = 1.634
                f_K_w_2 = 1.852
            Case 0.0005 To 0.00075
                N_K_slr_eq_1 = 0.0005
                N_K_slr_eq_2 = 0.00075
                Delta_theta_F_1 = 1.312
                Delta_theta_F_2 = 1.466
                Delta_theta_W_1 = 1.634
                Delta_theta_W_2 = 1.852
                Delta_Delta_theta_NV = 1.162
                f_K_w_1 = 1.3
                Delta_Delta_theta_NV_y = 1.446
                f_K_w_2 = 1.642
            Case 0.00075 To 0.001
                N_K_slr_eq_1 = 0.00075
                N_K_slr_eq_2 = 0.001
                Delta_theta_F_1 = 1.162
                Delta_theta_F_2 = 1.3
                Delta_theta_W_1 = 1.446
                Delta_theta_W_2 = 1.642
                Delta_Delta_theta_NV = 1.056
                f_K_w_1 = 1.182
                Delta_Delta_theta_NV_y = 1.312
                f_K_w_2 = 1.492
            Case 0.001 To 0.00125
                N_K_slr_eq_1 = 0.001
                N_K_slr_eq_2 = 0.00125
                Delta_theta_F_1 = 1.056
                Delta_theta_F_2 = 1.182
                Delta_theta_W_1 = 1.312
                Delta_theta_W_2 = 1.492
                Delta_Delta_theta_NV = 0.973
                f_K_w_1 = 1.091
                Delta_Delta_theta_NV_y = 1.208
                f_K_w_2 = 1.376
            Case 0.00125 To 0.0015
                N_K_slr_eq_1 = 0.00125
                N_K_slr_eq_2 = 0.0015
                Delta_theta_F_1 = 0.973
                Delta_theta_F_2 = 1.091
                Delta_theta_W_1 = 1.208
                Delta_theta_W_2 = 1.376
                Delta_Delta_theta_NV = 0.906
                f_K_w_1 = 1.016
                Delta_Delta_theta_NV_y = 1.124
                f_K_w_2 = 1.281
            Case 0.0015 To 0.00175
                N_K_slr_eq_1 = 0.0015
                N_K_slr_eq_2 = 0.00175
                Delta_theta_F_1 = 0.906
                Delta_theta_F_2 = 1.016
                Delta_theta_W_1 = 1.124
                Delta_theta_W_2 = 1.281
                Delta_Delta_theta_NV = 0.849
                f_K_w_1 = 0.953
                Delta_Delta_theta_NV_y = 1.052
                f_K_w_2 = 1.201
            Case 0.00175 To 0.002
                N_K_slr_eq_1 = 0.00175
                N_K_slr_eq_2 = 0.002
                Delta_theta_F_1 = 0.849
                Delta_theta_F_2 = 0.953
                Delta_theta_W_1 = 1.052
                Delta_theta_W_2 = 1.201
                Delta_Delta_theta_NV = 0.799
                f_K_w_1 = 0.898
                Delta_Delta_theta_NV_y = 0.99
                f_K_w_2 = 1.132
            Case 0.002 To 0.0025
                N_K_slr_eq_1 = 0.002
                N_K_slr_eq_2 = 0.0025
                Delta_theta_F_1 = 0.799
                Delta_theta_F_2 = 0.898
                Delta_theta_W_1 = 0.99
                Delta_theta_W_2 = 1.132
                Delta_Delta_theta_NV = 0.717
                f_K_w_1 = 0.807
                Delta_Delta_theta_NV_y = 0.886
                f_K_w_2 = 1.016
            Case 0.0025 To 0.003
                N_K_slr_eq_1 = 0.0025
                N_K_slr_eq_2 = 0.003
                Delta_theta_F_1 = 0.717
                Delta_theta_F_2 = 0.807
                Delta_theta_W_1 = 0.886
                Delta_theta_W_2 = 1.016
                Delta_Delta_theta_NV = 0.649
                f_K_w_1 = 0.732
                Delta_Delta_theta_NV_y = 0.801
                f_K_w_2 = 0.921
            Case 0.003 To 0.0035
                N_K_slr_eq_1 = 0.003
                N_K_slr_eq_2 = 0.0035
                Delta_theta_F_1 = 0.649
                Delta_theta_F_2 = 0.732
                Delta_theta_W_1 = 0.801
                Delta_theta_W_2 = 0.921
                Delta_Delta_theta_NV = 0.592
                f_K_w_1 = 0.669
                Delta_Delta_theta_NV_y = 0.73
                f_K_w_2 = 0.841
            Case 0.0035 To 0.004
                N_K_slr_eq_1 = 0.0035
                N_K_slr_eq_2 = 0.004
                Delta_theta_F_1 = 0.592
                Delta_theta_F_2 = 0.669
                Delta_theta_W_1 = 0.73
                Delta_theta_W_2 = 0.841
                Delta_Delta_theta_NV = 0.543
                f_K_w_1 = 0.614
                Delta_Delta_theta_NV_y = 0.667
                f_K_w_2 = 0.771
            Case 0.004 To 0.0045
                N_K_slr_eq_1 = 0.004
                N_K_slr_eq_2 = 0.0045
                Delta_theta_F_1 = 0.543
                Delta_theta_F_2 = 0.614
                Delta_theta_W_1 = 0.667
                Delta_theta_W_2 = 0.771
                Delta_Delta_theta_NV = 0.499
                f_K_w_1 = 0.566
                Delta_Delta_theta_NV_y = 0.613
                f_K_w_2 = 0.71
            Case 0.0045 To 0.005
                N_K_slr_eq_1 = 0.0045
                N_K_slr_eq_2 = 0.005
                Delta_theta_F_1 = 0.499
                Delta_theta_F_2 = 0.566
                Delta_theta_W_1 = 0.613
                Delta_theta_W_2 = 0.71
                Delta_Delta_theta_NV = 0.46
                f_K_w_1 = 0.522
                Delta_Delta_theta_NV_y = 0.564
                f_K_w_2 = 0.655
            ' Above 0.005 both breakpoints and both rows are set to the 0.005 row. delta_f_K_w_34
            ' then becomes 0 and the return skips the slr interpolation, holding the result at the
            ' last row instead of extrapolating.
            Case Is > 0.005
                N_K_slr_eq_1 = 0.005
                N_K_slr_eq_2 = 0.005
                Delta_theta_F_1 = 0.46
                Delta_theta_F_2 = 0.522
                Delta_theta_W_1 = 0.564
                Delta_theta_W_2 = 0.655
                Delta_Delta_theta_NV = 0.46
                f_K_w_1 = 0.522
                Delta_Delta_theta_NV_y = 0.564
                f_K_w_2 = 0.655
        End Select

        ' f_K_w_3 and f_K_w_4 bracket f_K_w_a, and delta_f_K_w is their spacing (0.1, or 0.2 for
        ' the last interval). temp_1 and temp_2 take the lower-row values at those columns;
        ' delta_slr and temp_3 take the upper-row values, despite the names.
        Dim f_K_w_3 As Single = 0
        Dim f_K_w_4 As Single = 0
        Dim delta_f_K_w As Single = 0
        Dim temp_1 As Single = 0
        Dim temp_2 As Single = 0
        Dim delta_slr As Single = 0
        Dim temp_3 As Single = 0

        ' An f_K_w_a below 0.1 matches no case: all temps and delta_f_K_w stay 0, both guarded
        ' expressions yield 0, and the function returns 0 whatever slr is.
        Select Case f_K_w_a
            Case 0.1 To 0.2
                f_K_w_3 = 0.1
                f_K_w_4 = 0.2
                delta_f_K_w = 0.1
                temp_1 = Delta_theta_F_1
                temp_2 = Delta_theta_F_2
                delta_slr = Delta_Delta_theta_NV
                temp_3 = f_K_w_1
            Case 0.2 To 0.3
                f_K_w_3 = 0.2
                f_K_w_4 = 0.3
                delta_f_K_w = 0.1
                temp_1 = Delta_theta_F_2
                temp_2 = Delta_theta_W_1
                delta_slr = f_K_w_1
                temp_3 = Delta_Delta_theta_NV_y
            Case 0.3 To 0.5
                f_K_w_3 = 0.3
                f_K_w_4 = 0.5
                delta_f_K_w = 0.2
                temp_1 = Delta_theta_W_1
                temp_2 = Delta_theta_W_2
                delta_slr = Delta_Delta_theta_NV_y
                temp_3 = f_K_w_2
            ' Above 0.5 both columns collapse onto the 0.5 column and delta_f_K_w is 0. The column
            ' interpolation is skipped and each row returns its 0.5 value.
            Case Is > 0.5
                f_K_w_3 = 0.5
                f_K_w_4 = 0.5
                delta_f_K_w = 0
                temp_1 = Delta_theta_W_2
                temp_2 = Delta_theta_W_2
                delta_slr = f_K_w_2
                temp_3 = f_K_w_2
        End Select

        Dim Delta_theta_1 As Single = 0
        Dim Delta_theta_2 As Single = 0
        Dim delta_f_K_w_34 As Single = 0

        ' First step of the bilinear scheme: interpolate along f_K_w_a within the lower row
        ' (Delta_theta_1) and the upper row (Delta_theta_2). The If keeps the zero spacing of the
        ' clamped case out of the division.
        Delta_theta_1 = If(delta_f_K_w = 0, temp_1, temp_1 + (temp_2 - temp_1) / delta_f_K_w * (f_K_w_a - f_K_w_3))
        Delta_theta_2 = If(delta_f_K_w = 0, delta_slr, delta_slr + (temp_3 - delta_slr) / delta_f_K_w * (f_K_w_a - f_K_w_3))

        ' Width of the slr band: 0.00025 or 0.0005 inside the table, 0 when slr is above 0.005.
        delta_f_K_w_34 = N_K_slr_eq_2 - N_K_slr_eq_1

        ' Second step, along slr. For slr 0.0006 and f_K_w_a 0.25, the band 0.0005 to 0.00075 and
        ' the columns 0.2 to 0.3 are chosen. Delta_theta_1 = 1.466 + 0.168 / 0.1 * 0.05 = 1.55 and
        ' Delta_theta_2 = 1.3 + 0.146 / 0.1 * 0.05 = 1.373. The result is 1.55 + (1.373 - 1.55) /
        ' 0.00025 * 0.0001 ≈ 1.479.
        Return If(delta_f_K_w_34 = 0, Delta_theta_1, Delta_theta_1 + (Delta_theta_2 - Delta_theta_1) / delta_f_K_w_34 * (slr - N_K_slr_eq_1))


    End Function

    ''' <summary>
    ''' Returns a factor by bilinear interpolation in a table with rows at v_h 20, 30, … 80 and
    ''' columns at slr 0.00025, 0.00035, 0.0006, 0.001, 0.004 and 0.006. Inputs above the last row
    ''' or column are held at it; inputs below the first give 0.
    ''' </summary>
    Public Function Function_Tabelle_29(ByVal slr As Single,
                                          ByVal v_h As Single) As Single

        ' Lower and upper v_h breakpoints of the chosen band, always 10 apart inside the table and
        ' equal when v_h is above 80.
        Dim theta_v_w_LL_1 As Single = 0
        Dim theta_v_w_LL_2 As Single = 0
        Dim f_Delta_theta_v1 As Single = 0 'Correction Factor 1 of reference temperature difference
        Dim f_Delta_theta_v2 As Single = 0 'Correction Factor 2 of reference temperature difference
        ' Together with the two commented factors above, f_Delta_theta_v1 to v6 are the row at
        ' theta_v_w_LL_1 for the six slr columns in ascending order. f_Delta_theta_v7 to v12 are
        ' the row at theta_v_w_LL_2; each band's upper row repeats the next band's lower row.
        Dim f_Delta_theta_v3 As Single = 0
        Dim f_Delta_theta_v4 As Single = 0
        Dim f_Delta_theta_v5 As Single = 0
        Dim f_Delta_theta_v6 As Single = 0
        Dim f_Delta_theta_v7 As Single = 0
        Dim f_Delta_theta_v8 As Single = 0
        Dim f_Delta_theta_v9 As Single = 0
        Dim f_Delta_theta_v10 As Single = 0
        Dim f_Delta_theta_v11 As Single = 0
        Dim f_Delta_theta_v12 As Single = 0

        ' A v_h below 20 matches no case, so all twelve factors and both breakpoints stay 0. Both
        ' interpolations then produce 0, and that is what the function returns.
        Select Case v_h
            Case 20 To 30
                theta_v_w_LL_1 = 20
                theta_v_w_LL_2 = 30
                f_Delta_theta_v1 = 1.028
                f_Delta_theta_v2 = 1.034
                f_Delta_theta_v3 = 1.05
                f_Delta_theta_v4 = 1.076
                f_Delta_theta_v5 = 1.09
                f_Delta_theta_v6 = 1.104
                f_Delta_theta_v7 = 1.014
                f_Delta_theta_v8 = 1.017
                f_Delta_theta_v9 = 1.025
                f_Delta_theta_v10 = 1.038
                f_Delta_theta_v11 = 1.045
                f_Delta_theta_v12 = 1.052
            Case 30 To 40
                theta_v_w_LL_1 = 30
                theta_v_w_LL_2 = 40
                f_Delta_theta_v1 = 1.014
                f_Delta_theta_v2 = 1.017
                f_Delta_theta_v3 = 1.025
                f_Delta_theta_v4 = 1.038
                f_Delta_theta_v5 = 1.045
                f_Delta_theta_v6 = 1.052
                f_Delta_theta_v7 = 1.0
                f_Delta_theta_v8 = 1.0
                f_Delta_theta_v9 = 1.0
                f_Delta_theta_v10 = 1.0
                f_Delta_theta_v11 = 1.0
                f_Delta_theta_v12 = 1.0
            Case 40 To 50
                theta_v_w_LL_1 = 40
                theta_v_w_LL_2 = 50
                f_Delta_theta_v1 = 1.0
                f_Delta_theta_v2 = 1.0
                f_Delta_theta_v3 = 1.0
                f_Delta_theta_v4 = 1.0
                f_Delta_theta_v5 = 1.0
                f_Delta_theta_v6 = 1.0
                f_Delta_theta_v7 = 0.986
                f_Delta_theta_v8 = 0.983
                f_Delta_theta_v9 = 0.975
                f_Delta_theta_v10 = 0.962
                f_Delta_theta_v11 = 0.955
                f_Delta_theta_v12 = 0.948
            Case 50 To 60
                theta_v_w_LL_1 = 50
                theta_v_w_LL_2 = 60
                f_Delta_theta_v1 = 0.986
                f_Delta_theta_v2 = 0.983
                f_Delta_theta_v3 = 0.975
                f_Delta_theta_v4 = 0.962
                f_Delta_theta_v5 = 0.955
                f_Delta_theta_v6 = 0.948
                f_Delta_theta_v7 = 0.972
                f_Delta_theta_v8 = 0.966
                f_Delta_theta_v9 = 0.95
                f_Delta_theta_v10 = 0.924
                f_Delta_theta_v11 = 0.91
                f_Delta_theta_v12 = 0.896
            Case 60 To 70
                theta_v_w_LL_1 = 60
                theta_v_w_LL_2 = 70
                f_Delta_theta_v1 = 0.972
                f_Delta_theta_v2 = 0.966
                f_Delta_theta_v3 = 0.95
                f_Delta_theta_v4 = 0.924
                f_Delta_theta_v5 = 0.91
                f_Delta_theta_v6 = 0.896
                f_Delta_theta_v7 = 0.959
                f_Delta_theta_v8 = 0.949
                f_Delta_theta_v9 = 0.925
                f_Delta_theta_v10 = 0.886
                f_Delta_theta_v11 = 0.865
                f_Delta_theta_v12 = 0.844
            Case 70 To 80
                theta_v_w_LL_1 = 70
                theta_v_w_LL_2 = 80
                f_Delta_theta_v1 = 0.959
                f_Delta_theta_v2 = 0.949
                f_Delta_theta_v3 = 0.925
                f_Delta_theta_v4 = 0.886
                f_Delta_theta_v5 = 0.865
                f_Delta_theta_v6 = 0.844
                f_Delta_theta_v7 = 0.945
                f_Delta_theta_v8 = 0.932
                f_Delta_theta_v9 = 0.9
                f_Delta_theta_v10 = 0.848
                f_Delta_theta_v11 = 0.82
                f_Delta_theta_v12 = 0.792
            ' Above 80 both rows are the 80 row and both breakpoints are 80. The band width
            ' becomes 0 and the return skips the v_h interpolation.
            Case Is > 80
                theta_v_w_LL_1 = 80
                theta_v_w_LL_2 = 80
                f_Delta_theta_v1 = 0.945
                f_Delta_theta_v2 = 0.932
                f_Delta_theta_v3 = 0.9
                f_Delta_theta_v4 = 0.848
                f_Delta_theta_v5 = 0.82
                f_Delta_theta_v6 = 0.792
                f_Delta_theta_v7 = 0.945
                f_Delta_theta_v8 = 0.932
                f_Delta_theta_v9 = 0.9
                f_Delta_theta_v10 = 0.848
                f_Delta_theta_v11 = 0.82
                f_Delta_theta_v12 = 0.792
        End Select

        ' theta_slr_LL_1 and theta_slr_LL_2 bracket slr. The four f_Delta_theta_slr values are the
        ' two neighbouring columns taken from the lower row (LL1) and from the upper row (LL2).
        Dim theta_slr_LL_1 As Single = 0
        Dim theta_slr_LL_2 As Single
        Dim delta_theta_slr_LL1_LL2 As Single = 0
        Dim f_Delta_theta_slr1_LL1 As Single = 0
        Dim f_Delta_theta_slr2_LL1 As Single = 0
        Dim f_Delta_theta_slr1_LL2 As Single = 0
        Dim f_Delta_theta_slr2_LL2 As Single = 0


        ' For the k-th slr band the code takes columns k and k+1 from the lower row
        ' (f_Delta_theta_v k, k+1) and from the upper row (v k+6, k+7). An slr below 0.00025
        ' matches no case, so the width stays 0, both row values are 0 and the function returns 0.
        Select Case slr
            'DIN/TS 18599-5 2018 B.39 Coefficients for the calculation of additional temperature difference with a low return temperature level
            Case 0.00025 To 0.00035
                theta_slr_LL_1 = 0.00025
                theta_slr_LL_2 = 0.00035
                delta_theta_slr_LL1_LL2 = theta_slr_LL_2 - theta_slr_LL_1
                f_Delta_theta_slr1_LL1 = f_Delta_theta_v1
                f_Delta_theta_slr2_LL1 = f_Delta_theta_v2
                f_Delta_theta_slr1_LL2 = f_Delta_theta_v7
                f_Delta_theta_slr2_LL2 = f_Delta_theta_v8
            Case 0.00035 To 0.0006
                theta_slr_LL_1 = 0.00035
                theta_slr_LL_2 = 0.0006
                delta_theta_slr_LL1_LL2 = theta_slr_LL_2 - theta_slr_LL_1
                f_Delta_theta_slr1_LL1 = f_Delta_theta_v2
                f_Delta_theta_slr2_LL1 = f_Delta_theta_v3
                f_Delta_theta_slr1_LL2 = f_Delta_theta_v8
                f_Delta_theta_slr2_LL2 = f_Delta_theta_v9
            Case 0.0006 To 0.001
                theta_slr_LL_1 = 0.0006
                theta_slr_LL_2 = 0.001
                delta_theta_slr_LL1_LL2 = theta_slr_LL_2 - theta_slr_LL_1
                f_Delta_theta_slr1_LL1 = f_Delta_theta_v3
                f_Delta_theta_slr2_LL1 = f_Delta_theta_v4
                f_Delta_theta_slr1_LL2 = f_Delta_theta_v9
                f_Delta_theta_slr2_LL2 = f_Delta_theta_v10
            Case 0.001 To 0.004
                theta_slr_LL_1 = 0.001
                theta_slr_LL_2 = 0.004
                delta_theta_slr_LL1_LL2 = theta_slr_LL_2 - theta_slr_LL_1
                f_Delta_theta_slr1_LL1 = f_Delta_theta_v4
                f_Delta_theta_slr2_LL1 = f_Delta_theta_v5
                f_Delta_theta_slr1_LL2 = f_Delta_theta_v10
                f_Delta_theta_slr2_LL2 = f_Delta_theta_v11
            Case 0.004 To 0.006
                theta_slr_LL_1 = 0.004
                theta_slr_LL_2 = 0.006
                delta_theta_slr_LL1_LL2 = theta_slr_LL_2 - theta_slr_LL_1
                f_Delta_theta_slr1_LL1 = f_Delta_theta_v5
                f_Delta_theta_slr2_LL1 = f_Delta_theta_v6
                f_Delta_theta_slr1_LL2 = f_Delta_theta_v11
                f_Delta_theta_slr2_LL2 = f_Delta_theta_v12
            ' Above 0.006 both columns are the last one and the width is 0. Each row then returns
            ' its 0.006 value unchanged.
            Case Is > 0.006
                theta_slr_LL_1 = 0.006
                theta_slr_LL_2 = 0.006
                delta_theta_slr_LL1_LL2 = theta_slr_LL_2 - theta_slr_LL_1
                f_Delta_theta_slr1_LL1 = f_Delta_theta_v6
                f_Delta_theta_slr2_LL1 = f_Delta_theta_v6
                f_Delta_theta_slr1_LL2 = f_Delta_theta_v12
                f_Delta_theta_slr2_LL2 = f_Delta_theta_v12
        End Select

        Dim Delta_theta_v1 As Single = 0
        Dim Delta_theta_v2 As Single = 0
        Dim f_Delta_theta_slr_LL2 As Single = 0

        'Tabelle B.39 with linear interpolation
        'Delta_theta_v_1
        Delta_theta_v1 = If(delta_theta_slr_LL1_LL2 = 0, f_Delta_theta_slr1_LL1, f_Delta_theta_slr1_LL1 + (f_Delta_theta_slr2_LL1 - f_Delta_theta_slr1_LL1) / delta_theta_slr_LL1_LL2 * (slr - theta_slr_LL_1))
        'Delta_theta_v_2
        Delta_theta_v2 = If(delta_theta_slr_LL1_LL2 = 0, f_Delta_theta_slr1_LL2, f_Delta_theta_slr1_LL2 + (f_Delta_theta_slr2_LL2 - f_Delta_theta_slr1_LL2) / delta_theta_slr_LL1_LL2 * (slr - theta_slr_LL_1))
        ' Despite its name, this holds the v_h band width (10, or 0 when clamped), not a factor;
        ' it is the divisor of the last interpolation.
        f_Delta_theta_slr_LL2 = theta_v_w_LL_2 - theta_v_w_LL_1

        ' For slr 0.002 and v_h 45, the band 40 to 50 and the columns 0.001 to 0.004 are chosen.
        ' The lower row gives 1.0 at both columns, so Delta_theta_v1 = 1.0. Delta_theta_v2 = 0.962
        ' + (0.955 - 0.962) / 0.003 * 0.001 ≈ 0.9597. The result is 1.0 + (0.9597 - 1.0) / 10 * 5
        ' ≈ 0.9798.
        Return If(f_Delta_theta_slr_LL2 = 0, Delta_theta_v1, Delta_theta_v1 + (Delta_theta_v2 - Delta_theta_v1) / f_Delta_theta_slr_LL2 * (v_h - theta_v_w_LL_1))


    End Function

    ''' <summary>
    ''' Looks up a factor by exact match on Ausrichtung (15 listed values from -90 to 90) and
    ''' Neigung (the ten tilts 0 to 90 listed in each branch), without interpolating. Tilt 0 gives
    ''' 0.66 for every orientation. Any pair not listed never assigns the function name, so the
    ''' Single default 0 is returned.
    ''' </summary>
    Public Function Function_Neigung_Ausrichtung_HZ(ByVal Neigung As Single,
                                                    ByVal Ausrichtung As Single) As Single

        ' Comparisons use = on Single. Inputs must equal a listed value exactly: 22.5 and 67.5 are
        ' exact in binary and match, but an orientation of 30 or a tilt of 35 falls through every
        ' branch and returns 0.
        If Ausrichtung = -90 Then
            Select Case Neigung
                Case 0
                    Function_Neigung_Ausrichtung_HZ = 0.66
                Case 15
                    Function_Neigung_Ausrichtung_HZ = 0.66
                Case 25
                    Function_Neigung_Ausrichtung_HZ = 0.653
                Case 30
                    Function_Neigung_Ausrichtung_HZ = 0.65
                Case 40
                    Function_Neigung_Ausrichtung_HZ = 0.643
                Case 45
                    Function_Neigung_Ausrichtung_HZ = 0.64
                Case 50
                    Function_Neigung_Ausrichtung_HZ = 0.633
                Case 60
                    Function_Neigung_Ausrichtung_HZ = 0.62
                Case 75
                    Function_Neigung_Ausrichtung_HZ = 0.56
                Case 90
                    Function_Neigung_Ausrichtung_HZ = 0.49
            End Select
        ElseIf Ausrichtung = -67.5 Then
            Select Case Neigung
                Case 0
                    Function_Neigung_Ausrichtung_HZ = 0.66
                Case 15
                    Function_Neigung_Ausrichtung_HZ = 0.713
                Case 25
                    Function_Neigung_Ausrichtung_HZ = 0.736
                Case 30
                    Function_Neigung_Ausrichtung_HZ = 0.748
                Case 40
                    Function_Neigung_Ausrichtung_HZ = 0.761
                Case 45
                    Function_Neigung_Ausrichtung_HZ = 0.768
                Case 50
                    Function_Neigung_Ausrichtung_HZ = 0.763
                Case 60
                    Function_Neigung_Ausrichtung_HZ = 0.755
                Case 75
                    Function_Neigung_Ausrichtung_HZ = 0.71
                Case 90
                    Function_Neigung_Ausrichtung_HZ = 0.625
            End Select
        ElseIf Ausrichtung = -60 Then
            Select Case Neigung
                Case 0
                    Function_Neigung_Ausrichtung_HZ = 0.66
                Case 15
                    Function_Neigung_Ausrichtung_HZ = 0.73
                Case 25
                    Function_Neigung_Ausrichtung_HZ = 0.763
                Case 30
                    Function_Neigung_Ausrichtung_HZ = 0.78
                Case 40
                    Function_Neigung_Ausrichtung_HZ = 0.8
                Case 45
                    Function_Neigung_Ausrichtung_HZ = 0.81
                Case 50
                    Function_Neigung_Ausrichtung_HZ = 0.807
                Case 60
                    Function_Neigung_Ausrichtung_HZ = 0.8
                Case 75
                    Function_Neigung_Ausrichtung_HZ = 0.76
                Case 90
                    Function_Neigung_Ausrichtung_HZ = 0.67
            End Select
        ElseIf Ausrichtung = -45 Then
            Select Case Neigung
                Case 0
                    Function_Neigung_Ausrichtung_HZ = 0.66
                Case 15
                    Function_Neigung_Ausrichtung_HZ = 0.753
                Case 25
                    Function_Neigung_Ausrichtung_HZ = 0.806
                Case 30
                    Function_Neigung_Ausrichtung_HZ = 0.833
                Case 40
                    Function_Neigung_Ausrichtung_HZ = 0.863
                Case 45
                    Function_Neigung_Ausrichtung_HZ = 0.878
                Case 50
                    Function_Neigung_Ausrichtung_HZ = 0.879
                Case 60
                    Function_Neigung_Ausrichtung_HZ = 0.883
                Case 75
                    Function_Neigung_Ausrichtung_HZ = 0.843
                Case 90
                    Function_Neigung_Ausrichtung_HZ = 0.738
            End Select
        ElseIf Ausrichtung = -40 Then
            Select Case Neigung
                Case 0
                    Function_Neigung_Ausrichtung_HZ = 0.66
                Case 15
                    Function_Neigung_Ausrichtung_HZ = 0.76
                Case 25
                    Function_Neigung_Ausrichtung_HZ = 0.82
                Case 30
                    Function_Neigung_Ausrichtung_HZ = 0.85
                Case 40
                    Function_Neigung_Ausrichtung_HZ = 0.883
                Case 45
                    Function_Neigung_Ausrichtung_HZ = 0.9
                Case 50
                    Function_Neigung_Ausrichtung_HZ = 0.903
                Case 60
                    Function_Neigung_Ausrichtung_HZ = 0.91
                Case 75
                    Function_Neigung_Ausrichtung_HZ = 0.87
                Case 90
                    Function_Neigung_Ausrichtung_HZ = 0.76
            End Select
        ElseIf Ausrichtung = -22.5 Then
            Select Case Neigung
                Case 0
                    Function_Neigung_Ausrichtung_HZ = 0.66
                Case 15
                    Function_Neigung_Ausrichtung_HZ = 0.786
                Case 25
                    Function_Neigung_Ausrichtung_HZ = 0.858
                Case 30
                    Function_Neigung_Ausrichtung_HZ = 0.894
                Case 40
                    Function_Neigung_Ausrichtung_HZ = 0.939
                Case 45
                    Function_Neigung_Ausrichtung_HZ = 0.961
                Case 50
                    Function_Neigung_Ausrichtung_HZ = 0.968
                Case 60
                    Function_Neigung_Ausrichtung_HZ = 0.98
                Case 75
                    Function_Neigung_Ausrichtung_HZ = 0.94
                Case 90
                    Function_Neigung_Ausrichtung_HZ = 0.821
            End Select
        ElseIf Ausrichtung = -20 Then
            Select Case Neigung
                Case 0
                    Function_Neigung_Ausrichtung_HZ = 0.66
                Case 15
                    Function_Neigung_Ausrichtung_HZ = 0.79
                Case 25
                    Function_Neigung_Ausrichtung_HZ = 0.863
                Case 30
                    Function_Neigung_Ausrichtung_HZ = 0.9
                Case 40
                    Function_Neigung_Ausrichtung_HZ = 0.947
                Case 45
                    Function_Neigung_Ausrichtung_HZ = 0.97
                Case 50
                    Function_Neigung_Ausrichtung_HZ = 0.977
                Case 60
                    Function_Neigung_Ausrichtung_HZ = 0.99
                Case 75
                    Function_Neigung_Ausrichtung_HZ = 0.95
                Case 90
                    Function_Neigung_Ausrichtung_HZ = 0.83
            End Select
        ElseIf Ausrichtung = 0 Then
            ' This row holds 1 at tilt 45 and the table's largest value, 1.02, at tilt 60.
            Select Case Neigung
                Case 0
                    Function_Neigung_Ausrichtung_HZ = 0.66
                Case 15
                    Function_Neigung_Ausrichtung_HZ = 0.81
                Case 25
                    Function_Neigung_Ausrichtung_HZ = 0.89
                Case 30
                    Function_Neigung_Ausrichtung_HZ = 0.93
                Case 40
                    Function_Neigung_Ausrichtung_HZ = 0.977
                Case 45
                    Function_Neigung_Ausrichtung_HZ = 1
                Case 50
                    Function_Neigung_Ausrichtung_HZ = 1.007
                Case 60
                    Function_Neigung_Ausrichtung_HZ = 1.02
                Case 75
                    Function_Neigung_Ausrichtung_HZ = 0.99
                Case 90
                    Function_Neigung_Ausrichtung_HZ = 0.86
            End Select
        ElseIf Ausrichtung = 20 Then
            Select Case Neigung
                Case 0
                    Function_Neigung_Ausrichtung_HZ = 0.66
                Case 15
                    Function_Neigung_Ausrichtung_HZ = 0.8
                Case 25
                    Function_Neigung_Ausrichtung_HZ = 0.88
                Case 30
                    Function_Neigung_Ausrichtung_HZ = 0.92
                Case 40
                    Function_Neigung_Ausrichtung_HZ = 0.96
                Case 45
                    Function_Neigung_Ausrichtung_HZ = 0.98
                Case 50
                    Function_Neigung_Ausrichtung_HZ = 0.99
                Case 60
                    Function_Neigung_Ausrichtung_HZ = 1.01
                Case 75
                    Function_Neigung_Ausrichtung_HZ = 0.98
                Case 90
                    Function_Neigung_Ausrichtung_HZ = 0.86
            End Select
        ElseIf Ausrichtung = 22.5 Then
            Select Case Neigung
                Case 0
                    Function_Neigung_Ausrichtung_HZ = 0.66
                Case 15
                    Function_Neigung_Ausrichtung_HZ = 0.798
                Case 25
                    Function_Neigung_Ausrichtung_HZ = 0.876
                Case 30
                    Function_Neigung_Ausrichtung_HZ = 0.915
                Case 40
                    Function_Neigung_Ausrichtung_HZ = 0.955
                Case 45
                    Function_Neigung_Ausrichtung_HZ = 0.975
                Case 50
                    Function_Neigung_Ausrichtung_HZ = 0.984
                Case 60
                    Function_Neigung_Ausrichtung_HZ = 1.003
                Case 75
                    Function_Neigung_Ausrichtung_HZ = 0.973
                Case 90
                    Function_Neigung_Ausrichtung_HZ = 0.855
            End Select
        ElseIf Ausrichtung = 40 Then
            Select Case Neigung
                Case 0
                    Function_Neigung_Ausrichtung_HZ = 0.66
                Case 15
                    Function_Neigung_Ausrichtung_HZ = 0.78
                Case 25
                    Function_Neigung_Ausrichtung_HZ = 0.847
                Case 30
                    Function_Neigung_Ausrichtung_HZ = 0.88
                Case 40
                    Function_Neigung_Ausrichtung_HZ = 0.92
                Case 45
                    Function_Neigung_Ausrichtung_HZ = 0.94
                Case 50
                    Function_Neigung_Ausrichtung_HZ = 0.943
                Case 60
                    Function_Neigung_Ausrichtung_HZ = 0.95
                Case 75
                    Function_Neigung_Ausrichtung_HZ = 0.92
                Case 90
                    Function_Neigung_Ausrichtung_HZ = 0.82
            End Select
        ElseIf Ausrichtung = 45 Then
            Select Case Neigung
                Case 0
                    Function_Neigung_Ausrichtung_HZ = 0.66
                Case 15
                    Function_Neigung_Ausrichtung_HZ = 0.773
                Case 25
                    Function_Neigung_Ausrichtung_HZ = 0.834
                Case 30
                    Function_Neigung_Ausrichtung_HZ = 0.865
                Case 40
                    Function_Neigung_Ausrichtung_HZ = 0.902
                Case 45
                    Function_Neigung_Ausrichtung_HZ = 0.92
                Case 50
                    Function_Neigung_Ausrichtung_HZ = 0.923
                Case 60
                    Function_Neigung_Ausrichtung_HZ = 0.928
                Case 75
                    Function_Neigung_Ausrichtung_HZ = 0.895
                Case 90
                    Function_Neigung_Ausrichtung_HZ = 0.803
            End Select
        ElseIf Ausrichtung = 60 Then
            Select Case Neigung
                Case 0
                    Function_Neigung_Ausrichtung_HZ = 0.66
                Case 15
                    Function_Neigung_Ausrichtung_HZ = 0.75
                Case 25
                    Function_Neigung_Ausrichtung_HZ = 0.797
                Case 30
                    Function_Neigung_Ausrichtung_HZ = 0.82
                Case 40
                    Function_Neigung_Ausrichtung_HZ = 0.847
                Case 45
                    Function_Neigung_Ausrichtung_HZ = 0.86
                Case 50
                    Function_Neigung_Ausrichtung_HZ = 0.86
                Case 60
                    Function_Neigung_Ausrichtung_HZ = 0.86
                Case 75
                    Function_Neigung_Ausrichtung_HZ = 0.82
                Case 90
                    Function_Neigung_Ausrichtung_HZ = 0.75
            End Select
        ElseIf Ausrichtung = 67.5 Then
            Select Case Neigung
                Case 0
                    Function_Neigung_Ausrichtung_HZ = 0.66
                Case 15
                    Function_Neigung_Ausrichtung_HZ = 0.733
                Case 25
                    Function_Neigung_Ausrichtung_HZ = 0.771
                Case 30
                    Function_Neigung_Ausrichtung_HZ = 0.79
                Case 40
                    Function_Neigung_Ausrichtung_HZ = 0.81
                Case 45
                    Function_Neigung_Ausrichtung_HZ = 0.82
                Case 50
                    Function_Neigung_Ausrichtung_HZ = 0.818
                Case 60
                    Function_Neigung_Ausrichtung_HZ = 0.815
                Case 75
                    Function_Neigung_Ausrichtung_HZ = 0.775
                Case 90
                    Function_Neigung_Ausrichtung_HZ = 0.705
            End Select
        ElseIf Ausrichtung = 90 Then
            Select Case Neigung
                Case 0
                    Function_Neigung_Ausrichtung_HZ = 0.66
                Case 15
                    Function_Neigung_Ausrichtung_HZ = 0.68
                Case 25
                    Function_Neigung_Ausrichtung_HZ = 0.693
                Case 30
                    Function_Neigung_Ausrichtung_HZ = 0.7
                Case 40
                    Function_Neigung_Ausrichtung_HZ = 0.7
                Case 45
                    Function_Neigung_Ausrichtung_HZ = 0.7
                Case 50
                    Function_Neigung_Ausrichtung_HZ = 0.693
                Case 60
                    Function_Neigung_Ausrichtung_HZ = 0.68
                Case 75
                    Function_Neigung_Ausrichtung_HZ = 0.64
                Case 90
                    Function_Neigung_Ausrichtung_HZ = 0.57
            End Select
        End If

    End Function

    'Funktion zur Berechnung spezifischer Wärmemengen bzw. Anteile von Wärmemengen
    'für eine Heizperiode, die während des Übergangszeitraumes anfallen 
    'WP-Gleichung (SZ 7:76)
    Public Function Function_WP_Gleichung_118(ByVal max_VL As Single, ByVal VL As Single, ByVal RL As Single, ByVal Q_outg As Single) As Single

        ' The result is 0 when RL reaches max_VL, 1 when there are no losses, and otherwise the
        ' expression below; the expression equals 1 whenever VL does not exceed max_VL.
        Dim Resultat As Single = 0

        'OBJECTIVE: Berechnung des Parameters Wärmeübertragungszahl (SZ 7:76)

        'INPUT-Variablen:
        'max_VL = maximal zulässige Vorlauftemperatur der abgeführten Wärmeverluste [°C]
        'VL = Vorlauftemperatur [°C]
        'RL = Rücklauftemperatur [°C]
        'Q_outg = Wärmeverluste der Wärmeübertragung [kWh/Monat]

        'FORMULA:
        'Wärmeübertragungszahl [Grad]

        If RL >= max_VL Then
            ' A return temperature at or above the limit gives 0 regardless of VL and Q_outg.
            Resultat = 0
        Else
            ' Because RL is below max_VL here, VL - RL is positive whenever VL exceeds max_VL. For
            ' max_VL 55, VL 70 and RL 50, with Math_Max yielding VL, the inner value is 1 - (70 -
            ' 55) / (70 - 50) = 0.25.
            If Q_outg > 0 Then
                Resultat = Math_Min(1, 1 - (Math_Max(VL, max_VL) - max_VL) / (VL - RL))
            Else
                ' Q_outg of zero or less gives 1 without looking at VL.
                Resultat = 1
            End If
        End If

        'VARIABLEN:
        'Resultat = Wärmeübertragungszahl [Grad]

        Return Resultat

    End Function

    ''' <summary>
    ''' Interpolates linearly between reference values tabulated at sink temperatures 35, 45 and 55,
    ''' 10 K apart, pivoting on Wert_45. There is no clamping: a sink temperature below 35 or above
    ''' 55 extrapolates along the nearer segment.
    ''' </summary>
    Public Function Function_WP_Iteration_Senkentemperatur(ByVal theta_sink_Heizung As Single, ByVal Wert_35 As Single,
                                                           ByVal Wert_45 As Single, ByVal Wert_55 As Single) As Single

        Dim Resultat As Single = 0

        'OBJECTIVE: Berechnung der Außentemperaturen für die Senkentemperatur (theta_sink) = 45°C (SZ 7:67)
        'INPUT-Variablen:
        'theta_sink = Senkentemperatur
        'Wert_35 bis Wert_55 sind die Referenzwerte sowie auch die Eingabewerte von theta_ext (Außenlufttemperatur)

        '=WENN(G24<45;N25+(M25-N25)/10*(45-G24);N25-(N25-O25)/10*(G24-45))
        If theta_sink_Heizung < 45 Then
            ' For a sink temperature of 40 with Wert_35 = -5 and Wert_45 = 0, the result is 0 +
            ' (-5 - 0) / 10 * 5 = -2.5.
            Resultat = Wert_45 + (Wert_35 - Wert_45) / 10 * (45 - theta_sink_Heizung)
        Else
            ' Exactly 45 lands here and returns Wert_45. For 50 with Wert_45 = 0 and Wert_55 = 4,
            ' the result is 0 - (0 - 4) / 10 * 5 = 2.
            Resultat = Wert_45 - (Wert_45 - Wert_55) / 10 * (theta_sink_Heizung - 45)
        End If

        Return Resultat

    End Function

    'Funktion zur Berechnung spezifischer Wärmemengen bzw. Anteile von Wärmemengen,
    'die während des Betriebszeitraumes anfallen (SZ 6:96)
    'Gleichung :96
    Public Function Function_WP_Gleichung_101(ByVal theta_i_h_soll As Single, ByVal theta_bp As Single,
                               ByVal theta_Itc As Single, ByVal HDH_theta_HG As Single,
                               ByVal HH_theta_ug As Single, ByVal HH_theta_og As Single,
                               ByVal H_theta_ug As Single, ByVal H_theta_og As Single,
                               ByVal HH_theta_ITC As Single,
                               ByVal Grenzwert_1 As Single, ByVal Grenzwert_2 As Single) As Single

        'OBJECTIVE: Berechnung spezifischer Wärmemengen und Gradstunden, die im Betriebszeitraum anfallen (SZ 6:100)

        'INPUT-Variablen:
        'theta_i_h_soll = Solltemperatur innen [°C]
        'theta_bp = Berechnungspunkt [°C]
        'theta_Itc = Intercept- / Neigungspunkt = Alternativ-Punkt [°C]
        'HDH_theta_HG = Herizaspezifische Gradtage, bezogen auf theta_HG [Kd]
        'HH_theta_ug = Herizaspezifische Gradstunden für hohe Leistungen, unterer Grenzwert [Kh]
        'HH_theta_og = Herizaspezifische Gradstunden für hohe Leistungen, oberer Grenzwert [Kh]
        'H_theta_ug = Herizaspezifische Gradstundenfür die Differenz zwischen HDH_theta_HG und HH_theta_HG, unterer Grenzwert [Kh]
        'H_theta_og = Herizaspezifische Gradstundenfür die Differenz zwischen HDH_theta_HG und HH_theta_HG, oberer Grenzwert [Kh]
        'HH_theta_ITC = Herizaspezifische Gradstunden für hohe Leistungen [Kh]

        'FORMULA: Resultat = spezifische Wärmemenge

        Dim Resultat As Single = 0

        ' theta_Itc selects the branch: below Grenzwert_1 gives 0, above Grenzwert_2 the upper
        ' formula, and anything from Grenzwert_1 to Grenzwert_2 inclusive the middle formula.
        ' Single division by an HDH_theta_HG of 0 yields an infinite or NaN value rather than
        ' raising an exception.
        If theta_Itc < Grenzwert_1 Then
            Resultat = 0
        ElseIf theta_Itc > Grenzwert_2 Then
            ' The upper branch replaces HH_theta_ITC with HH_theta_og and adds half of H_theta_og;
            ' theta_Itc only chooses the branch. In Function_WP_Gleichung_96 the corresponding
            ' branch adds H_theta_og in full.
            Resultat = (theta_i_h_soll - theta_bp) * (HH_theta_og - HH_theta_ug + H_theta_ug + H_theta_og / 2) / HDH_theta_HG
        Else
            ' This has the same shape as the term that Function_WP_Gleichung_96 subtracts, with
            ' HH_theta_ITC in place of HH_theta_bp. For theta_i_h_soll 20, theta_bp -10,
            ' HH_theta_ITC 500, HH_theta_ug 100, H_theta_ug 50 and HDH_theta_HG 60000, the result
            ' is 30 * 450 / 60000 = 0.225.
            Resultat = (theta_i_h_soll - theta_bp) * (HH_theta_ITC - HH_theta_ug + H_theta_ug) / HDH_theta_HG
        End If

        Return Resultat

    End Function

    'Funktion zur Berechnung spezifischer Wärmemengen bzw. Anteile von Wärmemengen
    'die während des Betriebszeitraumes anfallen (SZ 6:96)
    'WP-Gleichung (SZ 6:96)
    Public Function Function_WP_Gleichung_96(ByVal theta_bp As Single, ByVal theta_i_h_soll As Single,
                                              ByVal HDH_theta_HG As Single, ByVal HDH_theta_bp As Single,
                                              ByVal HH_theta_bp As Single, ByVal HDH_theta_uG As Single,
                                              ByVal DH_theta_uG As Single, ByVal HH_theta_ug As Single,
                                              ByVal HH_theta_og As Single, ByVal H_theta_ug As Single,
                                              ByVal H_theta_og As Single, ByVal theta_og As Single,
                                              ByVal DH As Single, ByVal Grenzwert As Single) As Single

        Dim Resultat As Single = 0

        'OBJECTIVE: Berechnung spezifischer Wärmemengen und Gradstunden, die im Betriebszeitraum anfallen (SZ 6:96)

        'INPUT-Variablen:
        'theta_bp = Berechnungspunkt [°C]
        'theta_i_h_soll = Solltemperatur innen [°C]
        'HDH_theta_HG = Herizaspezifische Gradtage, bezogen auf theta_HG [Kd]
        'HDH_theta_bp = Herizaspezifische Gradtage, bezogen auf theta_bp [Kd]
        'HH_theta_bp = Heizspezifische Gradstunden für hohe Leistungen [Kd]
        'HDH_theta_uG = Heizspezifische Gradstunden, bezogen auf den unteren Grenzwert [Kd]
        'HH_theta_ug = Herizaspezifische Gradstunden für hohe Leistungen, unterer Grenzwert [Kh]
        'HH_theta_og = Herizaspezifische Gradstunden für hohe Leistungen, oberer Grenzwert [Kh]
        'H_theta_ug = Herizaspezifische Gradstundenfür die Differenz zwischen HDH_theta_HG und HH_theta_HG, unterer Grenzwert [Kh]
        'H_theta_og = Herizaspezifische Gradstundenfür die Differenz zwischen HDH_theta_HG und HH_theta_HG, oberer Grenzwert [Kh]
        'theta_og = oberer Grenzwert [Kh] !!! theta_Og !!!

        'FORMULA : Resultat = spezifische Wärmemenge

        If theta_bp < Grenzwert Then
            ' Below Grenzwert the result is 0. The middle branch covers Grenzwert to theta_og
            ' inclusive, so theta_og must not lie below Grenzwert for that branch to be reachable.
            Resultat = 0
        ElseIf theta_bp > theta_og Then
            ' Above theta_og, DH takes the place of the HDH terms, and the subtracted degree-hour
            ' sum uses the upper-limit values HH_theta_og and H_theta_og.
            Resultat = (DH - (theta_i_h_soll - theta_bp) * (HH_theta_og - HH_theta_ug + H_theta_ug + H_theta_og)) / HDH_theta_HG
        Else
            ' This equals Function_WP_Gleichung_B5's middle value minus a
            ' Function_WP_Gleichung_101-shaped term. For HDH_theta_bp 40000, HDH_theta_uG 5000,
            ' DH_theta_uG 1000, theta_i_h_soll 20, theta_bp -5, HH_theta_bp 300, HH_theta_ug 100,
            ' H_theta_ug 50 and HDH_theta_HG 60000, the result is (36000 - 25 * 250) / 60000 ≈
            ' 0.496.
            Resultat = (HDH_theta_bp - HDH_theta_uG + DH_theta_uG - (theta_i_h_soll - theta_bp) *
                       (HH_theta_bp - HH_theta_ug + H_theta_ug)) / HDH_theta_HG
        End If

        'VARIABLEN : 
        'DH = GLeichung, oberer Grenzwert = Tage [d]

        Return Resultat

    End Function

    ''' <summary>
    ''' Returns the share of HDH_theta_HG that is reached at theta_bp. The share is 0 below
    ''' Grenzwert_1, follows HDH_theta_bp up to Grenzwert_2 and is held at the HDH_theta_oG value
    ''' above it.
    ''' </summary>
    Public Function Function_WP_Gleichung_B5(ByVal theta_bp As Single, ByVal HDH_theta_HG As Single,
                                             ByVal HDH_theta_bp As Single, ByVal HDH_theta_uG As Single,
                                             ByVal HDH_theta_oG As Single, ByVal DH_theta_uG As Single,
                                             ByVal Grenzwert_1 As Single, ByVal Grenzwert_2 As Single) As Single

        Dim Resultat As Single = 0

        'OBJECTIVE: To find available heating degree days

        'INPUT-Variablen:
        'theta_bp = Berechnungspunkt [°C]
        'HDH_theta_HG = Herizaspezifische Gradtage, bezogen auf theta_HG [Kd]
        'HDH_theta_bp = Herizaspezifische Gradtage, bezogen auf theta_bp [Kd]
        'HDH_theta_uG = Heizspezifische Gradstunden, bezogen auf den unteren Grenzwert [Kd]

        'FORMULA : Resultat = Available Rerating

        If theta_bp < Grenzwert_1 Then
            ' Below Grenzwert_1 no share is counted.
            Resultat = 0
        ElseIf Grenzwert_1 <= theta_bp And theta_bp <= Grenzwert_2 Then
            ' And evaluates both comparisons, which is harmless for plain Single tests. For
            ' HDH_theta_bp 40000, HDH_theta_uG 5000, DH_theta_uG 1000 and HDH_theta_HG 60000, the
            ' result is 36000 / 60000 = 0.6.
            Resultat = (HDH_theta_bp - HDH_theta_uG + DH_theta_uG) / HDH_theta_HG
        Else
            ' Reached when theta_bp is above Grenzwert_2, and also for any theta_bp at or above
            ' Grenzwert_1 when Grenzwert_1 is greater than Grenzwert_2. HDH_theta_oG stands in for
            ' HDH_theta_bp, so the result stops growing with theta_bp.
            Resultat = (HDH_theta_oG - HDH_theta_uG + DH_theta_uG) / HDH_theta_HG
        End If

        Return Resultat

    End Function

    ''' <summary>
    ''' Sums column Wert_Monat of theta_Anzahl_WP over rows 1 to 51, counting only rows whose
    ''' column-0 value is at or below Wert_theta. When Halber_Grenzwert is set, a row whose key
    ''' equals Wert_theta counts half.
    ''' </summary>
    Public Function Function_WP_Anzahl_Stunden_bis_Grenzwert(ByVal Wert_Monat As Integer, ByVal Wert_theta As Single, ByVal Halber_Grenzwert As Boolean) As Single

        Dim Resultat As Single = 0

        'OBJECTIVE: Berechnung der Anzahl der Stunden bis zum Grenzwert (SZ 7:178)

        'INTPUT-Variablen:
        'Wert_Monat = Monat [Monat]
        'Wert_theta = theta_VD_WE_j_t_al_m [°C]
        'Halber_Grenzwert = theta_VD_WE_j_t_al_m [Kh] Boolean!

        'FORMULA: Resultat =  Anzahl der Stunden bis zum Grenzwert

        Dim i As Integer
        ' temp_1 is the current row's contribution and temp_2 is the running total.
        Dim temp_1 As Single = 0
        Dim temp_2 As Single = 0

        ' Row 0 is never read. Every row is checked with no early exit, so the column-0 keys need
        ' not be sorted.
        For i = 1 To 51
            temp_1 = theta_Anzahl_WP(i, Wert_Monat)
            ' Rows keyed above the threshold contribute nothing.
            If theta_Anzahl_WP(i, 0) > Wert_theta Then
                temp_1 = 0
            End If
            ' This is exact Single equality, so halving happens only when Wert_theta matches a key
            ' exactly. For keys -2, -1 and 0 holding 10, 20 and 30 in the month column, Wert_theta
            ' 0 with the flag set gives 10 + 20 + 15 = 45.
            If theta_Anzahl_WP(i, 0) = Wert_theta Then
                If Halber_Grenzwert Then
                    temp_1 = temp_1 / 2
                End If
            End If
            temp_2 += temp_1
        Next

        Resultat = temp_2

        Return Resultat

    End Function

End Class
