' Holds the stand-alone formula functions for a heat pump working with a further generator. They
' cover reference and bivalence temperatures, the residual-load crossing point, flow temperatures,
' and capacity and COP interpolated between two flow-temperature data points. They also cover
' control factors, part-load hour shares per temperature class, the split of running time between
' combined and single heating or hot-water operation, and auxiliary energy. Apart from the two
' helper calls for the part-load factor, none of the functions keeps state. One result reaches the
' next only through the caller's arguments, so the caller sets the order: for example, the
' bivalence temperature is needed before the mode, capacity and backup-hour functions, and the
' single and combined times before 157, 159, 160 and 169.
Partial Public Class Class_18599_5_2025

    Sub Berechnung_Heizung_weiterer_Erzeuger(ByVal Nutzung As VarNutzung)

    End Sub

#Region "DIN V 18599-5:2018-09 - Kapitel Stammdaten und Ausstattung"

    'DIN V 18599-5:2018-09, Gl. (137)
    Public Function Function_WP14825_Gleichung_100(ByVal PP_E_Theta_e As Single, ByVal theta_e_min As Single, ByVal Betriebsart As Integer) As Single 'liegt nicht im DIN vor
        Dim theta_WP_Ref_minus_7_DEG As Single

        ' Betriebsart 0 takes the design outdoor temperature as the lower limit; every other value
        ' uses a fixed -7. Example: Betriebsart 0 with theta_e_min = -12 and PP_E_Theta_e = -15
        ' gives Max(-15, -12) = -12, while Betriebsart 1 gives -7.
        If Betriebsart = 0 Then
            theta_WP_Ref_minus_7_DEG = theta_e_min
        Else
            theta_WP_Ref_minus_7_DEG = -7
        End If

        Return Math.Max(PP_E_Theta_e, theta_WP_Ref_minus_7_DEG)

    End Function


    'DIN V 18599-5:2018-09, Gl. (137) und Gl. (140)
    Public Function Function_WP14825_Gleichung_101(ByVal PP_E_Theta_e As Single, ByVal PP_F_Heizleistung As Single) As Single 'liegt nicht im DIN vor

        ' The division by 1 leaves the value unchanged, so the floor falls by 26 K per unit of
        ' PP_F_Heizleistung, starting from 16. Example: PP_F_Heizleistung 0.5 gives 16 - 13 = 3,
        ' so an input of -5 is raised to 3; at 1.0 the floor is -10.
        Return Math.Max(PP_E_Theta_e, 16 - (PP_F_Heizleistung / 1) * 26)

    End Function

#End Region

#Region "DIN V 18599-5 Kapitel Heizen"

    'Neue Funktionen aus DIN V 18599-5 2016-10

#Region "Berechnung der Restheizlast bei Bivalentbetrieb"

    'DIN V 18599-5:2018-09, Gl. (150)
    Public Function Function_WP14825_Gleichung_102(ByVal Q_h_max As Single,
    ByVal theta_e_min As Single, ByVal theta_HG_18599 As Single, ByVal PP_F_theta_e As Single, ByVal PP_F_Heizlast As Single) As Single

        ' Returns the outdoor temperature at which the linear building load, Q_h_max·(HG - θ)/(HG
        ' - θ_min), equals the heat pump capacity, PP_F_Heizlast·(1 + 0.02·(θ - θ_F)); the
        ' expression is that equation solved for θ. Example: Q 10, HG 15, θ_min -15, H 8, θ_F -7
        ' gives (5 - 9.12)/(0.3333 + 0.16) = -8.35, where both sides are about 7.78.
        ' theta_HG_18599 must differ from theta_e_min.
        Return (Q_h_max * (theta_HG_18599 / (theta_HG_18599 - theta_e_min)) - PP_F_Heizlast * (1 - 0.02 * PP_F_theta_e)) / (Q_h_max * (1 / (theta_HG_18599 - theta_e_min)) + 0.02 * PP_F_Heizlast)

    End Function

    'DIN V 18599-5:2018-09, Gl. (153)
    Public Function Function_WP14825_Gleichung_103(ByVal Temperatur As Single, ByVal theta_e_min As Single, ByVal theta_i_h_soll As Single, ByVal theta_VL_max As Single, ByVal faktor_n As Single) As Single
        'Berechnung der Vorlauftemperatur bei Bivalent Betrieb
        Return theta_i_h_soll + (theta_VL_max - theta_i_h_soll) * Math.Pow((theta_i_h_soll - Temperatur) / (theta_i_h_soll - theta_e_min), 1 / faktor_n)
    End Function

    'DIN V 18599-5:2018-09, Gl. (156)
    Public Function Function_WP14825_Gleichung_104(ByVal theta_e_biv_ntn As Single, ByVal theta_e_biv_mtn As Single, ByVal theta_VL_minus_10 As Single) As Single
        'Berechnung der bivalenten Temperatur anhand des Datenblatts der WP
        Dim bivalenzpunkt_temp As Single

        ' Interpolates linearly between the 35 °C and 55 °C data points, because (θ_VL - 35)/20
        ' runs from 0 to 1. Example: θ_VL 45, ntn -5, mtn -1 gives -5 + 0.5·4 = -3. Math.Round to
        ' 0 digits rounds midpoints to even, so -2.5 becomes -2.
        bivalenzpunkt_temp = Math.Round(theta_e_biv_ntn + ((theta_VL_minus_10 - 35) / 20) * (theta_e_biv_mtn - theta_e_biv_ntn), 0)

        Return bivalenzpunkt_temp
    End Function

    'DIN V 18599-5:2018-09, Gl. (160)
    Public Function Function_WP14825_Gleichung_105(ByVal theta_e_biv As Single, ByVal theta_e_min As Single) As String
        'Berechnung des Bivalenzpunktes
        If theta_e_biv <= theta_e_min Then
            ' A bivalence point at or below the design temperature means the heat pump alone
            ' covers the load. Callers must compare the exact strings "monovalent" and "bivalent".
            Return "monovalent"
        Else
            Return "bivalent"
        End If
    End Function

    'DIN V 18599-5:2018-09, Gl. (161)
    Public Function Function_WP14825_Gleichung_106(ByVal Q_h_max As Single, ByVal theta_e_min As Single, ByVal theta_HG_18599 As Single, ByVal theta_e_biv As Single) As Single
        'Berechnung Heizleistung bei Bivalenten Temperaturpunkt
        Return Q_h_max * (theta_HG_18599 - theta_e_biv) / (theta_HG_18599 - theta_e_min)
    End Function
#End Region

#Region "Wasserübergabestation, Tank"

    'DIN V 18599-5:2018-09, Gl. (104)
    Public Function Function_WP14825_Gleichung_107(ByVal Art_Beheizung As Integer, ByVal t_off_HP_d As Single, ByVal Q_w_outg_max As Single, ByVal Tage_Jan As Single, ByVal Heizleistung_HL_biv As Single) As Single
        'Berechnung der Heizleistung
        Select Case Art_Beheizung
            ' Spreads 24 hours of heat over the hours left after the daily blocking time. Example:
            ' 6 kW with t_off_HP_d = 4 gives 6·24/20 = 7.2 kW. t_off_HP_d must stay below 24. Any
            ' Art_Beheizung other than 0 or 1 leaves the Select without a Return, so the function
            ' yields 0.
            Case 0 'Heizbetrieb
                'Berechnung optimal nur Heizleistung (ohne Warmwasserbereitung)
                Return Heizleistung_HL_biv * 24 / (24 - t_off_HP_d) 'Gl. (161)
            ' Adds the daily share of the peak-month hot-water energy before spreading it over the
            ' unblocked hours. Example: 6·24 + 62/31 = 146, divided by 20, gives 7.3.
            Case 1 'Warmwasserbetrieb
                'Berechnung optimal nur Warmwasserbereitung (ohne Heizbetrieb)
                Return (Heizleistung_HL_biv * 24 + (Q_w_outg_max / Tage_Jan)) / (24 - t_off_HP_d) 'Gl. (155)
        End Select
    End Function

    'DIN V 18599-5:2018-09, Gl. (162)
    Public Function Function_WP14825_Gleichung_108(ByVal theta_HG_18599 As Single, ByVal theta_e_biv As Single, ByVal Heizleistung_HP_biv As Single) As Single
        ' Extrapolates the capacity at the bivalence point along the load line to -10 °C. Example:
        ' HG 15, θ_biv -3 and 5 kW give 5·25/18 = 6.94.
        Return Heizleistung_HP_biv * ((theta_HG_18599 - (-10)) / (theta_HG_18599 - theta_e_biv))
    End Function
#End Region

#Region "Wärmepumpe"

    'DIN V 18599-5:2018-09, Gl. (165)
    Public Function Function_WP14825_Gleichung_109(ByVal Temperatur As Single, ByVal PP_F_theta_E As Single, ByVal Heizleistung_HP_biv As Single) As Single
        ' Capacity rises 2 % per kelvin above the rating temperature PP_F_theta_E and falls below
        ' it. Example: Temperatur 2 and θ_E -7 give 1.18·8 = 9.44.
        Return (1 + 0.02 * (Temperatur - PP_F_theta_E)) * Heizleistung_HP_biv
    End Function

    'DIN V 18599-5:2018-09, Gl. (169)
    Public Function Function_WP14825_Gleichung_110(ByVal PP_rel_Heizlast_Geb As Single, ByVal P_Rated As Single) As Single
        ' Scales the rated output by the relative building load. Function_112 returns the same
        ' product, since its division by 1 has no effect.
        Return PP_rel_Heizlast_Geb * P_Rated
    End Function

    'DIN V 18599-5:2018-09, Gl. (166)
    Public Function Function_WP14825_Gleichung_111(ByVal Heizleistung_F_ntn As Single) As Single
        ' Passes the capacity through unchanged, so callers can keep a uniform call per equation.
        Return Heizleistung_F_ntn
    End Function
    'Berechnung der COP
    'DIN V 18599-5:2018-02, Gl. (169)
    Public Function Function_WP14825_Gleichung_112(PP_rel_Heizlast_Geb As Single, P_Rated As Single) As Single
        Return PP_rel_Heizlast_Geb / 1 * P_Rated
    End Function

    'DIN V 18599-5:2018-09, Gl. (167)
    Public Function Function_WP14825_Gleichung_113(ByVal theta_VL_minus_10 As Single, ByVal COP_ntn As Single, ByVal COP_mtn As Single) As Single
        ' Uses the same 35/55 °C weighting as Function_104 for COP, but without rounding. Example:
        ' θ_VL 50, COP_ntn 4.0, COP_mtn 3.0 gives 4.0 - 0.75 = 3.25.
        Return COP_ntn + ((theta_VL_minus_10 - 35) / 20) * (COP_mtn - COP_ntn)
    End Function

#End Region

#End Region

#Region "Regelungsfunktionen"

    'DIN V 18599-5:2018-09, Gl. (171)
    Public Function Function_WP14825_Gleichung_116(ByVal f_delta_theta As Single, ByVal Heizleistung As Single)

        ' This function and the next two declare no return type, so under late binding they return
        ' Object holding the Single product.
        Return Heizleistung * f_delta_theta

    End Function

    'DIN V 18599-5:2018-09, Gl. (175)
    Public Function Function_WP14825_Gleichung_118(ByVal f_delta_theta As Single, ByVal P_Rated As Single)

        Return P_Rated * f_delta_theta

    End Function

    'DIN V 18599-5:2018-09, Gl. (189)
    Public Function Function_WP14825_Gleichung_119(ByVal f_delta_theta As Single, ByVal COP As Single)

        Return COP * f_delta_theta

    End Function

    'Regelmodus Leistungsmodulation

    'DIN V 18599-5:2018-09, Gl. (170)
    Public Function Function_WP14825_Gleichung_120(ByVal PP_rel_Heizlast_Geb As Single, ByVal Heizleistung_Stern_100_Prozent As Single, ByVal P_Stern_Rated As Single)

        'Maximale Beladung der WP
        Return Math.Min(1, PP_rel_Heizlast_Geb / 1 * P_Stern_Rated / Heizleistung_Stern_100_Prozent)

    End Function

    'DIN V 18599-5:2018-09, Gl. (172)
    Public Function Function_WP14825_Gleichung_121(ByVal Regelung As Integer)

        'Regelfaktor

        If Regelung = 1 Then
            ' Regelung 1 selects the reduced factor 0.2 and every other value selects 1. The boxed
            ' value is a Double for 0.2 and an Integer for 1.
            Return 0.2
        Else
            Return 1
        End If

    End Function

    'DIN V 18599-5:2018-09, Gl. (190)
    Public Function Function_WP14825_Gleichung_122(ByVal Regelung As Integer)

        'Regelfaktor
        If Regelung = 1 Then
            ' Regelung 1 gives 0.6 and every other value gives 1, with the same Object return as
            ' the 0.2/1 function above.
            Return 0.6
        Else
            Return 1
        End If

    End Function

    'Regelmodus variables Heizungswasser

    'DIN V 18599-5:2018-09, Gl. (173)
    Public Function Function_WP14825_Gleichung_123(ByVal beta_min As Single, ByVal beta_opt As Single, ByVal beta_PP As Single, ByVal COP_Stern_PP As Single) As Single

        'Regelverhalten der PP mit geregelter Vorlauftemperatur
        If beta_min = beta_opt Then
            ' When beta_min equals beta_opt there is no range to interpolate over, so this branch
            ' returns the COP unchanged and avoids a zero denominator below.
            Return COP_Stern_PP
        Else
            If beta_PP <= beta_opt Then
                ' Below the optimum the COP bonus grows linearly from 0 at beta_opt to 0.6 at
                ' beta_min, and Max keeps loads under beta_min at the full 0.6. Example: min 0.3,
                ' opt 0.5, PP 0.4 gives 0.6·0.1/0.2 = 0.3.
                Return COP_Stern_PP + 0.6 * ((beta_opt - Math.Max(beta_PP, beta_min)) / (beta_opt - beta_min)) 'beta_PP <= beta_opt
            Else
                ' Above the optimum the bonus rises from 0 to 0.4 at full load, and Min caps
                ' beta_PP at 1. Example: opt 0.5, PP 0.75 gives 0.4·0.25/0.5 = 0.2. Needs beta_opt
                ' < 1, because at 1 the ratio is 0/0 and gives NaN.
                Return COP_Stern_PP + 0.4 * ((Math.Min(beta_PP, 1) - beta_opt) / (1 - beta_opt)) 'beta_PP > beta_opt
            End If
        End If

    End Function

    'DIN-V 18599-5:2018-09, Gl. (186) - Anhang A.5.1
    Public Function Function_WP14825_Gleichung_124(ByVal H_TK As Single, ByVal t_h_op_day As Single, ByVal d_mth As Single, ByVal d_op As Single) As Single

        'Nutzungsstunden zur Korrektur der Übertragungsverluste bei Leistungsmodulation

        Return H_TK

    End Function

    '------------------------------------------------------------------------
    'Berechnung variable Übertragungsverluste
    '------------------------------------------------------------------------

    'DIN-V 18599-5:2018-02, Gl. (189) - Anhang A.5.1
    Public Function Function_WP14825_Gleichung_125(ByVal theta_e_min As Single, ByVal theta_i_h_Soll As Single, ByVal theta_VL_WTOL As Single, ByVal theta_VL As Single, ByVal faktor_n As Single) As Integer

        'Berechnung temperaturabhängige Taktungsverluste
        Return Math.Round(theta_i_h_Soll - (theta_i_h_Soll - theta_e_min) * Math.Pow((theta_VL_WTOL - theta_i_h_Soll) / (theta_VL - theta_i_h_Soll), faktor_n), 0)
    End Function

    'DIN-V 18599-5:2018-02, Gl. (190) - Anhang A.5.1
    Public Function Function_WP14825_Gleichung_126(ByVal theta_VL_WTOL As Single, ByVal theta_i_h_Soll As Single, ByVal theta_untere_Grenze As Single, ByVal theta_obere_Grenze As Single, ByVal H_TK As Single, ByVal DH_TK As Single, ByVal HDH_theta_uG_TK As Single, ByVal HDH_theta_HG As Single, ByVal HDH_theta_e_WTOL As Single, ByVal HH_theta_uG_TK As Single, ByVal HH_theta_e_WTOL As Single) As Single
        'Berechnung von Heizstunden im teillast-Betrieb
        If theta_VL_WTOL <= theta_untere_Grenze Then

            ' Below the lower band limit this temperature class contributes no share.
            Return 0

        ElseIf theta_VL_WTOL >= theta_obere_Grenze Then

            ' At or above the upper limit the whole class counts. Removing (θ_i - θ)·H_TK takes
            ' the fixed offset off each of the class's hours before normalising by HDH_theta_HG.
            ' Example: DH 12000, θ_i 20, θ 0, H 400, HDH 60000 gives (12000 - 8000)/60000 = 0.067.
            Return (DH_TK - (theta_i_h_Soll - theta_VL_WTOL) * H_TK) / HDH_theta_HG

        Else

            ' Inside the band only the slice from the lower limit up to theta_VL_WTOL counts. The
            ' degree-hour difference is offset by (θ_i - θ) times the matching difference in
            ' hours, the same correction as the full-class branch.
            Return (HDH_theta_e_WTOL - HDH_theta_uG_TK - (theta_i_h_Soll - theta_VL_WTOL) * (HH_theta_e_WTOL - HH_theta_uG_TK)) / HDH_theta_HG

        End If
    End Function

    'DIN-V 18599-5:2018-02, Gl. (192) - Anhang A.5.1
    Public Function Function_WP14825_Gleichung_127_132_135_138(ByVal Betriebsmodus, ByVal H_bu_time_monolithisch, ByVal H_bu_time_alternativ, ByVal H_bu_time_parallel, ByVal H_bu_time_teilparallel) As Single
        ' Betriebsmodus and the candidates are untyped, so the comparisons and the conversion to
        ' Single are late-bound. Modes 0 to 3 pick one value; any other mode returns 0.
        If Betriebsmodus = 0 Then
            Return H_bu_time_monolithisch
        ElseIf Betriebsmodus = 1 Then
            Return H_bu_time_alternativ
        ElseIf Betriebsmodus = 2 Then
            Return H_bu_time_parallel
        ElseIf Betriebsmodus = 3 Then
            Return H_bu_time_teilparallel
        End If
    End Function

    'DIN-V 18599-5:2018-02, Gl. (193) - Anhang A.5.1
    Public Function Function_WP14825_Gleichung_128(ByVal Betriebsmodus, ByVal K_bu_h_alternativ, ByVal K_bu_h_parallel, ByVal K_bu_h_teilparallel)
        ' Mode 0 has no backup share and returns 0. Modes 1 to 3 pass their value through, and an
        ' unknown mode returns Nothing as Object.
        If Betriebsmodus = 0 Then
            Return 0
        ElseIf Betriebsmodus = 1 Then
            Return K_bu_h_alternativ
        ElseIf Betriebsmodus = 2 Then
            Return K_bu_h_parallel
        ElseIf Betriebsmodus = 3 Then
            Return K_bu_h_teilparallel
        End If
    End Function

    'DIN-V 18599-5:2018-02, Gl. (194) - Anhang A.5.1
    Public Function Function_WP14825_Gleichung_129(ByVal theta_e_biv As Single, ByVal theta_e_WTOL As Single, ByVal K_bu_biv As Single, ByVal K_bu_WTOL As Single) As Single
        ' If the limit temperature is at or below the bivalence point, the value for the bivalence
        ' point governs; otherwise the value for the limit temperature does.
        If theta_e_WTOL <= theta_e_biv Then
            Return K_bu_biv
        Else
            Return K_bu_WTOL
        End If

    End Function

    'DIN-V 18599-5:2018-02, Gl. (195) - Anhang A.5.1
    Public Function Function_WP14825_Gleichung_130(ByVal theta_e_biv As Single, ByVal theta_untere_Grenze As Single, ByVal theta_obere_Grenze As Single, ByVal DH_TK As Single, ByVal HDH_theta_uG_TK As Single, ByVal HDH_theta_e_biv As Single, ByVal HDH_theta_HG As Single) As Single
        'Berechnung von Heizstunden im teillast-Betrieb
        If theta_e_biv <= theta_untere_Grenze Then

            ' Same three-band rule as Function_126 but on the bivalence temperature and without
            ' the offset term, so the result is a plain degree-hour ratio.
            Return 0

        ElseIf theta_e_biv >= theta_obere_Grenze Then

            ' The whole class lies below θ_biv, so all of its degree hours count.
            Return (DH_TK) / HDH_theta_HG

        Else

            ' Only the part from the lower band limit up to θ_biv counts.
            Return (HDH_theta_e_biv - HDH_theta_uG_TK) / HDH_theta_HG

        End If
    End Function

    'DIN-V 18599-5:2018-02, GL. (196) - Anhang A.5.1
    Public Function Function_WP14825_Gleichung_131(ByVal theta_e_WTOL As Single, ByVal theta_e_biv As Single, ByVal theta_untere_Grenze As Single, ByVal theta_obere_Grenze As Single, ByVal theta_i_h_soll As Single, ByVal HDH_theta_e_WTOL As Single, ByVal HDH_theta_e_biv As Single, ByVal HDH_theta_uG As Single, ByVal HH_theta_e_WTOL As Single, ByVal HH_theta_e_biv As Single, ByVal HH_theta_uG As Single, ByVal HDH_theta_HG As Single, ByVal DH_TK As Single, H_TK As Single) As Single
        'Berechnung von Heizstunden im teillast-Betrieb
        Dim HDH_theta_e As Single

        ' The Ifs are checked in order and a later match overwrites an earlier one. A combination
        ' that matches none, for example θ_biv inside the band with WTOL at or above the upper
        ' limit, keeps the Single default of 0.
        If theta_e_WTOL <= theta_e_biv Then

            HDH_theta_e = 0

        End If

        ' Bivalence point below the band and limit temperature inside it: the slice runs from the
        ' lower limit to WTOL.
        If theta_e_biv <= theta_untere_Grenze And theta_untere_Grenze < theta_e_WTOL And theta_e_WTOL < theta_obere_Grenze Then

            HDH_theta_e = (HDH_theta_e_WTOL - HDH_theta_uG - (theta_i_h_soll - theta_e_WTOL) * (HH_theta_e_WTOL - HH_theta_uG)) / HDH_theta_HG

        End If

        ' Both temperatures inside the band: the slice runs from θ_biv to WTOL, with the offset
        ' applied to the hours between them.
        If theta_untere_Grenze < theta_e_biv And theta_e_biv <= theta_e_WTOL And theta_e_WTOL < theta_obere_Grenze Then

            HDH_theta_e = (HDH_theta_e_WTOL - HDH_theta_e_biv - (theta_i_h_soll - theta_e_WTOL) * (HH_theta_e_WTOL - HH_theta_e_biv)) / HDH_theta_HG

        End If

        ' Bivalence point below the band and limit at or above the top: the full class counts, as
        ' in Function_126.
        If theta_e_biv <= theta_untere_Grenze And theta_obere_Grenze <= theta_e_WTOL Then

            HDH_theta_e = (DH_TK - (theta_i_h_soll - theta_e_WTOL) * H_TK) / HDH_theta_HG

        End If

        Return HDH_theta_e

    End Function

    'DIN-V 18599-5:2018-02, Gl. (197) - Anhang A.5.1
    Public Function Function_WP14825_Gleichung_132(ByVal theta_e_biv As Single, ByVal theta_untere_Grenze As Single, ByVal theta_obere_Grenze As Single, ByVal H_TK As Single, ByVal HH_theta_uG_TK As Single, ByVal HH_theta_e_biv As Single) As Single
        'Berechnung von Heizstunden im teillast-Betrieb
        If theta_e_biv <= theta_untere_Grenze Then

            ' Hour counterpart of Function_130, returning hours rather than a normalised
            ' degree-hour share. Example: HH at θ_biv 250 and at the lower limit 180 gives 70 h.
            Return 0

        ElseIf theta_e_biv >= theta_obere_Grenze Then

            Return H_TK

        Else

            Return HH_theta_e_biv - HH_theta_uG_TK

        End If
    End Function

    'DIN-V 18599-5:2018-02, Gl. (198) - Anhang A.5.1
    Public Function Function_WP14825_Gleichung_133_139(ByVal theta_e_WTOL As Single, ByVal theta_e_biv As Single) As Single
        ' Takes the higher of the two temperatures as the auxiliary limit for the next step.
        ' Example: WTOL -5 and θ_biv -2 give -2.
        Return Math.Max(theta_e_WTOL, theta_e_biv)
    End Function

    'DIN-V 18599-5:2018-02, Gl. (199) - Anhang A.5.1
    Public Function Function_WP14825_Gleichung_134(ByVal theta_e_hilf As Single, ByVal theta_untere_Grenze As Single, ByVal theta_obere_Grenze As Single, ByVal theta_i_h_Soll As Single, ByVal H_TK As Single, ByVal DH_TK As Single, ByVal HDH_theta_uG As Single, ByVal HDH_theta_HG As Single, ByVal HDH_theta_e_hilf As Single, ByVal HH_theta_uG As Single, ByVal HH_theta_e_hilf As Single) As Single
        'Berechnung von Heizstunden im teillast-Betrieb
        If theta_e_hilf <= theta_untere_Grenze Then

            ' Same banding and offset correction as Function_126, applied to theta_e_hilf.
            Return 0

        ElseIf theta_e_hilf >= theta_obere_Grenze Then

            Return (DH_TK - (theta_i_h_Soll - theta_e_hilf) * H_TK) / HDH_theta_HG

        Else

            Return (HDH_theta_e_hilf - HDH_theta_uG - (theta_i_h_Soll - theta_e_hilf) * (HH_theta_e_hilf - HH_theta_uG)) / HDH_theta_HG

        End If
    End Function

    'DIN-V 18599-5:2018-02, Gl. (200) - Anhang A.5.1
    Public Function Function_WP14825_Gleichung_136(ByVal K_bu_alternativ As Single, ByVal K_bu_parallel As Single) As Single

        ' Adds the alternative and parallel backup shares for the combined mode.
        Return K_bu_alternativ + K_bu_parallel

    End Function

    'DIN-V 18599-5:2018-02, Gl. (201) - Anhang A.5.1
    Public Function Function_WP14825_Gleichung_137(ByVal theta_e_ltc As Single, ByVal theta_untere_Grenze As Single, ByVal theta_obere_Grenze As Single, ByVal DH_TK As Single, ByVal HDH_theta_uG As Single, ByVal HDH_theta_HG As Single, ByVal HDH_theta_e_ltc As Single) As Single
        'Berechnung von Heizstunden im teillast-Betrieb
        If theta_e_ltc <= theta_untere_Grenze Then

            ' Degree-hour share below theta_e_ltc, with the same bands as Function_130.
            Return 0

        ElseIf theta_e_ltc >= theta_obere_Grenze Then

            Return (DH_TK) / HDH_theta_HG

        Else

            Return (HDH_theta_e_ltc - HDH_theta_uG) / HDH_theta_HG

        End If
    End Function

    'DIN-V 18599-5:2018-02, Gl. (202) - Anhang A.5.1
    Public Function Function_WP14825_Gleichung_138(ByVal theta_e_ltc As Single, ByVal theta_untere_Grenze As Single, ByVal theta_obere_Grenze As Single, ByVal H_TK As Single, ByVal HH_theta_uG As Single, ByVal HH_theta_e_ltc As Single) As Single
        'Berechnung von Heizstunden im teillast-Betrieb
        If theta_e_ltc <= theta_untere_Grenze Then

            ' Hours below theta_e_ltc: 0 below the band, all of H_TK above it, otherwise the hour
            ' difference from the lower limit.
            Return 0

        ElseIf theta_e_ltc >= theta_obere_Grenze Then

            Return H_TK

        Else

            Return HH_theta_e_ltc - HH_theta_uG

        End If
    End Function

    'DIN-V 18599-5:2018-02, Gl. (203) - Anhang A.5.1
    Public Function Function_WP14825_Gleichung_140(ByVal theta_e_hilf As Single, ByVal theta_e_ltc As Single, ByVal theta_untere_Grenze As Single, ByVal theta_obere_Grenze As Single, ByVal theta_i_h_soll As Single, ByVal HDH_theta_e_hilf As Single, ByVal HDH_theta_e_ltc As Single, ByVal HDH_theta_uG As Single, ByVal HH_theta_e_hilf As Single, ByVal HH_theta_e_ltc As Single, ByVal HH_theta_uG As Single, ByVal HDH_theta_HG As Single, ByVal DH_TK As Single, H_TK As Single) As Single
        'Berechnung von Heizstunden im teillast-Betrieb
        Dim HDH_theta_e As Single

        ' Mirrors Function_131 with theta_e_ltc as the lower bound and theta_e_hilf as the upper.
        ' The later Ifs overwrite earlier ones, and unmatched combinations return 0.
        If theta_e_hilf <= theta_e_ltc Then

            HDH_theta_e = 0

        End If

        If theta_e_ltc <= theta_untere_Grenze And theta_untere_Grenze < theta_e_hilf And theta_e_hilf < theta_obere_Grenze Then

            ' ltc below the band and hilf inside it: the slice runs from the lower limit to hilf.
            HDH_theta_e = (HDH_theta_e_hilf - HDH_theta_uG - (theta_i_h_soll - theta_e_hilf) * (HH_theta_e_hilf - HH_theta_uG)) / HDH_theta_HG

        End If

        If theta_untere_Grenze < theta_e_ltc And theta_e_ltc <= theta_e_hilf And theta_e_hilf < theta_obere_Grenze Then

            ' Both inside the band: the slice runs from ltc to hilf.
            HDH_theta_e = (HDH_theta_e_hilf - HDH_theta_e_ltc - (theta_i_h_soll - theta_e_hilf) * (HH_theta_e_hilf - HH_theta_e_ltc)) / HDH_theta_HG

        End If

        If theta_e_ltc <= theta_untere_Grenze And theta_obere_Grenze <= theta_e_hilf Then

            ' ltc below the band and hilf at or above the top: the whole class counts.
            HDH_theta_e = (DH_TK - (theta_i_h_soll - theta_e_hilf) * H_TK) / HDH_theta_HG

        End If

        Return HDH_theta_e

    End Function

#Region "Wärmeverteilung und Speicherung"

    'DIN V 18599-5:2018-09, Gl. (204)
    Public Function Function_WP14825_Gleichung_142(ByVal Q_h_outg As Single, ByVal w_TK As Single) As Single
        ' Weights the generator output by the class share w_TK.
        Return Q_h_outg * w_TK
    End Function

    'DIN V 18599-5:2018-09, Gl. (208)
    Public Function Function_WP14825_Gleichung_143(ByVal DH_TK As Single, ByVal HDH_theta_HG As Single, ByVal K_bu_h_vorl As Single) As Single
        ' Degree-hour share of the class minus the backup share already assigned.
        Return DH_TK / HDH_theta_HG - K_bu_h_vorl
    End Function

    'DIN V 18599-5:2018-09, Gl. (209)
    Public Function Function_WP14825_Gleichung_144(ByVal H_TK As Single, ByVal H_TK_corr As Single, ByVal HH_t As Single, ByVal K_bu_h_vorl As Single) As Single
        ' The H_TK > 0 guard keeps a class with no hours at 0 instead of dividing by zero.
        ' Example: H_TK_corr 300, K 50, H_TK 400, HH_t 720 gives 300·0.875/720 = 0.365.
        If H_TK > 0 Then
            Return H_TK_corr * (1 - K_bu_h_vorl / H_TK) / HH_t
        Else
            Return 0
        End If
    End Function

#End Region

#Region "Zeiten zur Berechnung der Wärmegenerierung für TWW"

    'DIN V 18599-5:2018-09, Gl. (213)
    Public Function Function_WP14825_Gleichung_145(ByVal t_off_HP_d As Single, ByVal w_time As Single, ByVal HH_t As Single) As Single
        ' Hours that fall inside the daily blocking window. Example: w_time 0.8, HH_t 720, t_off 4
        ' gives 0.8·720·4/24 = 96 h.
        Return w_time * HH_t * (t_off_HP_d / 24)
    End Function

    'DIN V 18599-5:2018-09, Gl. (214)
    Public Function Function_WP14825_Gleichung_146(ByVal t_off_HP_d As Single, ByVal w_time As Single) As Single
        ' Share of w_time outside the blocking window. With t_off 4, 0.8 becomes 0.8·20/24 =
        ' 0.667.
        Return w_time * ((24 - t_off_HP_d) / 24)
    End Function

    'DIN V 18599-5:2018-09, Gl. (218)
    Public Function Function_WP14825_Gleichung_147(ByVal t_w_gen_op_sng As Single, ByVal H_TK As Single, ByVal HH_t As Single) As Single
        ' Scales the hot-water running time by the class's fraction of total hours.
        Return t_w_gen_op_sng * H_TK / HH_t
    End Function

    'DIN V 18599-5:2018-09, Gl. (219)
    Public Function Function_WP14825_Gleichung_148(ByVal t_w_gen_op_combi As Single, ByVal H_TK As Single, ByVal HH_t As Single) As Single
        Return t_w_gen_op_combi * H_TK / HH_t
    End Function

#End Region

#Region "Zeiten für die Wärmeerzeugung zur Beheizung"

    'DIN V 18599-5:2018-09, Gl. (228)
    Public Function Function_WP14825_Gleichung_149(ByVal Q_h_outg_TK As Single, ByVal Heizleistung_Stern_PP_plus_7_100_Prozent As Single) As Single
        ' Running hours equal energy divided by the full-load capacity at +7 °C.
        Return Q_h_outg_TK / Heizleistung_Stern_PP_plus_7_100_Prozent
    End Function

    'DIN V 18599-5:2018-09, Gl. (232)
    Public Function Function_WP14825_Gleichung_150(ByVal HH_t As Single, ByVal w_time_corr_TK As Single, ByVal t_w_gen_op_combi_TK As Single, ByVal t_h_gen_op_combi_TK As Single) As Single
        ' Passes both combined times and the corrected available hours w_time_corr_TK·HH_t to the
        ' helper Math_Min_3.
        Return Math_Min_3(t_w_gen_op_combi_TK, t_h_gen_op_combi_TK, w_time_corr_TK * HH_t)
    End Function

    'DIN V 18599-5:2018-09, Gl. (238)
    Public Function Function_WP14825_Gleichung_151(ByVal Heizleistung_Stern_PP_plus_7_100_Prozent As Single, ByVal t_gen_op_combi As Single) As Single
        ' Energy delivered in combined operation equals full capacity times combined time.
        Return Heizleistung_Stern_PP_plus_7_100_Prozent * t_gen_op_combi
    End Function

    'DIN V 18599-5:2018-09, Gl. (240)
    Public Function Function_WP14825_Gleichung_152(ByVal t_w_gen_op_sng_TK As Single, ByVal t_w_gen_op_combi_TK As Single, ByVal t_gen_op_combi_TK As Single) As Single
        ' Adds the combined hot-water time not used by shared operation to the single hot-water
        ' time.
        Return t_w_gen_op_sng_TK + (t_w_gen_op_combi_TK - t_gen_op_combi_TK)
    End Function

    'DIN V 18599-5:2018-09, Gl. (242)
    Public Function Function_WP14825_Gleichung_153(ByVal w_time_corr_TK As Single, ByVal HH_t As Single, ByVal t_w_gen_op_sng_cor_TK As Single, ByVal t_gen_op_combi_TK As Single) As Single
        ' Hours left for heating alone after hot water and combined operation, floored at 0.
        ' Example: 0.9·720 - 100 - 200 = 348 h.
        Return Math.Max(w_time_corr_TK * HH_t - t_w_gen_op_sng_cor_TK - t_gen_op_combi_TK, 0)
    End Function

    'DIN V 18599-5:2018-09, Gl. (245)
    Public Function Function_WP14825_Gleichung_154(ByVal Heizleistung_Stern_PP_100_Prozent As Single, ByVal t_h_gen_op_sng_corr_TK As Single) As Single
        Return Heizleistung_Stern_PP_100_Prozent * t_h_gen_op_sng_corr_TK
    End Function

    'DIN V 18599-5:2018-09, Gl. (247)
    Public Function Function_WP14825_Gleichung_155(ByVal Heizleistung_Stern_PP_100_Prozent As Single, ByVal t_h_gen_op_sng_corr_TK As Single, ByVal beta_min As Single) As Single
        ' Smallest output in single operation, with the machine at the minimum part load beta_min
        ' for the whole time.
        Return Heizleistung_Stern_PP_100_Prozent * t_h_gen_op_sng_corr_TK * beta_min
    End Function

    'DIN V 18599-5:2018-09, Gl. (249)
    Public Function Function_WP14825_Gleichung_156(ByVal Q_h_outg_TK As Single, ByVal Q_h_outg_combi_TK As Single) As Single
        ' Heat still needed after combined operation, floored at 0 so a surplus does not go
        ' negative.
        Return Math.Max(Q_h_outg_TK - Q_h_outg_combi_TK, 0)
    End Function

    'DIN V 18599-5:2018-09, Gl. (251)
    Public Function Function_WP14825_Gleichung_157(ByVal Heizleistung_Stern_PP_100_Prozent As Single, ByVal beta_min As Single, ByVal t_h_gen_op_sng_corr_TK As Single, ByVal Q_h_outg_sng_min_TK As Single, ByVal Q_h_outg_sng_prel_TK As Single) As Single
        ' If the preliminary energy reaches the minimum output, the full corrected time stays.
        ' Otherwise the time shrinks to what minimum part load needs. Example: 100 kWh at 10
        ' kW·0.4 gives 25 h.
        If Q_h_outg_sng_prel_TK >= Q_h_outg_sng_min_TK Then
            Return t_h_gen_op_sng_corr_TK
        Else
            Return (Q_h_outg_sng_prel_TK / (Heizleistung_Stern_PP_100_Prozent * beta_min))
        End If
    End Function

    'DIN V 18599-5:2018-09, Gl. (253)
    Public Function Function_WP14825_Gleichung_158(ByVal t_gen_op_combi_TK As Single, ByVal t_h_gen_op_sng_TK As Single) As Single
        ' Total heating time is the sum of the combined and single times.
        Return t_gen_op_combi_TK + t_h_gen_op_sng_TK
    End Function

    'DIN V 18599-5:2018-09, Gl. (255)
    Public Function Function_WP14825_Gleichung_159(ByVal Heizleistung_Stern_PP_100_Prozent As Single, ByVal beta_min As Single, ByVal t_h_gen_op_sng_corr_TK As Single, ByVal Q_h_outg_sng_prel_TK As Single, ByVal t_h_gen_op_sng_TK As Single) As Single
        'Berechnung von Heizstunden im teillast-Betrieb
        If t_h_gen_op_sng_TK = 0 Then

            ' Zero time is tested first, so the division in the next branch never sees 0.
            Return 0

        ElseIf t_h_gen_op_sng_TK = t_h_gen_op_sng_corr_TK Then

            ' When the time was not shortened, the mean power is energy over time, capped at full
            ' capacity.
            Return Math.Min(Heizleistung_Stern_PP_100_Prozent, Q_h_outg_sng_prel_TK / t_h_gen_op_sng_TK)

        ElseIf t_h_gen_op_sng_TK < t_h_gen_op_sng_corr_TK Then

            ' A time shorter than the corrected time comes from Function_157's minimum-load
            ' branch, so the power is the minimum part-load output.
            Return Heizleistung_Stern_PP_100_Prozent * beta_min

        Else

            Return 0

        End If

    End Function

    'DIN V 18599-5:2018-09, Gl. (257)
    Public Function Function_WP14825_Gleichung_160(ByVal t_h_gen_op_sng_TK As Single, ByVal Heizleistung_h_TK As Single) As Single
        'Berechnung der Heizleistung
        Return Heizleistung_h_TK * t_h_gen_op_sng_TK
    End Function

    'DIN V 18599-5:2018-09, Gl. (259)
    Public Function Function_WP14825_Gleichung_161(ByVal HH_t As Single, ByVal w_time_corr As Single, ByVal t_w_gen_op_sng_corr_TK As Single, ByVal t_h_gen_op_TK As Single) As Single
        ' The zero test stops a division by zero when hot water takes all available hours.
        If (w_time_corr * HH_t - t_w_gen_op_sng_corr_TK) = 0 Then
            Return 0
        Else
            ' Ratio of heating time to the hours left, rounded to 4 decimals. Example: 300/(648 -
            ' 100) = 0.5474.
            Return Math.Round(t_h_gen_op_TK / (w_time_corr * HH_t - t_w_gen_op_sng_corr_TK), 4)
        End If

    End Function

#Region "Berechnung der Wärmegenerierung für Heizung"

    'DIN V 18599-5:2018-09, Gl. (261)
    Public Function Function_WP14825_Gleichung_162(ByVal Art_Uebergabe As Integer, ByVal F_c As Single) As Single

        ' Delegates to the helper with the arguments swapped into its (F_c, Art_Uebergabe) order.
        Return Function_WP14825_f_Pint(F_c, Art_Uebergabe)

    End Function

    Public Function Function_WP14825_Gleichung_162_Luft_Luft_WP(ByVal Erzeugertyp As Integer, ByVal F_c As Single) As Single
        ' Same delegation for air-to-air heat pumps, using a separate helper keyed by Erzeugertyp.
        Return Function_WP14825_f_Pint_C1(F_c, Erzeugertyp)
    End Function
    'DIN V 18599-5:2018-09, Gl. (262)
    Public Function Function_WP14825_Gleichung_163(ByVal F_c As Single, ByVal f_pint As Single, ByVal COP_corr_TK As Single, ByVal COP_corr_TK_min As Single) As Single
        ' Below F_c 1 the COP at minimum load is scaled by the part-load factor; at 1 or above the
        ' corrected COP is used as is.
        If F_c < 1 Then
            Return f_pint * COP_corr_TK_min
        Else
            Return COP_corr_TK
        End If
    End Function

    'DIN V 18599-5:2018-09, Gl. (264)
    Public Function Function_WP14825_Gleichung_164(ByVal Q_h_outg_combi_minus_7 As Single, ByVal Q_h_outg_combi_plus_2 As Single, ByVal Q_h_outg_combi_plus_7 As Single, ByVal Q_h_outg_sng_minus_7 As Single, ByVal Q_h_outg_sng_plus_2 As Single, ByVal Q_h_outg_sng_plus_7 As Single) As Single
        ' Total class output: the three combined values plus the three single values for -7, +2
        ' and +7 °C.
        Return Q_h_outg_combi_minus_7 + Q_h_outg_combi_plus_2 + Q_h_outg_combi_plus_7 + (Q_h_outg_sng_minus_7 + Q_h_outg_sng_plus_2 + Q_h_outg_sng_plus_7)
    End Function

    'DIN V 18599-5:2018-09, Gl. (273)
    Public Function Function_WP14825_Gleichung_167() As Single
        Return 0
    End Function

    'DIN V 18599-5:2018-09, Gl. (276)
    Public Function Function_WP14825_Gleichung_168(ByVal Q_h_outg_combi_TK As Single, ByVal Q_h_outg_sng_TK As Single, ByVal K_h_combi_TK As Single, ByVal COP_pint_TK As Single, ByVal Q_h_gen_TK As Single, ByVal W_h_gen_TK As Single) As Single
        Return (Q_h_outg_sng_TK + Q_h_gen_TK - (1 - K_h_combi_TK) * 0 * W_h_gen_TK) / COP_pint_TK + (Q_h_outg_combi_TK - K_h_combi_TK * 0 * W_h_gen_TK) / COP_pint_TK
    End Function


#End Region

#Region "Berechnung der Wärmegenerierung für TWW"

    'DIN V 18599-5:2018-09, Gl. (277)
    Public Function Function_WP14825_Gleichung_169(ByVal t_gen_op_combi_TK As Single, ByVal t_w_gen_op_sng_cor_TK As Single, ByVal t_h_gen_op_sng_TK As Single) As Single
        If t_gen_op_combi_TK > 0 Then
            ' Share of combined time in the total running time. The guard returns 0 when there is
            ' no combined time and avoids 0/0. Example: 200/(100 + 200 + 300) = 0.333.
            Return t_gen_op_combi_TK / (t_w_gen_op_sng_cor_TK + t_gen_op_combi_TK + t_h_gen_op_sng_TK)
        Else
            Return 0
        End If
    End Function

#End Region

#End Region

#Region "Hilfsenergie"

    'DIN V 18599-5:2018-09, Gl. (226)
    Public Function Function_WP14825_Gleichung_173(ByVal P_Prim As Single, ByVal P_Sek As Single, ByVal t_h_gen_op_sng As Single, ByVal t_h_gen_op As Single, ByVal beta_hp As Single) As Single
        ' The primary pump runs only during single heating time and the secondary pump during all
        ' heating time; the sum is scaled by beta_hp and 0.001 and floored at 0.
        Return Math.Max((P_Prim * t_h_gen_op_sng + P_Sek * t_h_gen_op) * beta_hp * 0.001, 0)
    End Function

    'DIN V 18599-5:2018-09, Gl. (664) bzw. (665)
    Public Function Function_WP14825_Gleichung_174(ByVal delta_P As Single, ByVal V As Single, ByVal n_aux As Single) As Single
        ' n_aux must be non-zero, since it is the divisor.
        Return delta_P * V / (n_aux * 3.6)
    End Function

    'DIN V 18599-5:2018-09, Gl. (224)
    Public Function Function_WP14825_Gleichung_177(ByVal Q_h_Stern_outg As Single, ByVal Q_h_hp_outg As Single) As Single
        ' The further generator covers the part of the total output that the heat pump does not.
        Return Q_h_Stern_outg - Q_h_hp_outg
    End Function

#End Region

#End Region

#Region "Neue Funktionen aus Monatsbilanz-Beiblatt 2 vom 12.04.2022"

    'Anhang B

    'DIN V 18599-5:2018-09, Gl. (B.17) - Anhang B
    Public Function Function_WP14825_Gleichung_B_17(ByVal Temperatur As Single, ByVal PP_F_theta_e As Single, ByVal PP_F_Heizleistung As Single) As Single
        ' Same 2 %-per-kelvin capacity rule as Function_109. B_18 below is identical.
        Return (1 + 0.02 * (Temperatur - PP_F_theta_e)) * PP_F_Heizleistung
    End Function

    'DIN V 18599-5:2018-09, Gl. (B.18) - Anhang B
    Public Function Function_WP14825_Gleichung_B_18(ByVal Temperatur As Single, ByVal PP_F_theta_e As Single, ByVal PP_F_Heizleistung As Single) As Single
        Return (1 + 0.02 * (Temperatur - PP_F_theta_e)) * PP_F_Heizleistung
    End Function

    'DIN V 18599-5:2018-09, Gl. (B.19) - Anhang B
    Public Function Function_WP14825_Gleichung_B_19(ByVal Temperatur As Single, ByVal theta_e_min As Single, ByVal theta_i_h_soll As Single, ByVal theta_VL_max As Single, ByVal faktor_n As Single) As Single
        'Berechnung der Vorlauftemperatur bei Bivalent Betrieb nach Gl. (B.19) - Anhang B
        Return theta_i_h_soll + (theta_VL_max - theta_i_h_soll) * Math.Pow((theta_i_h_soll - Temperatur) / (theta_i_h_soll - theta_e_min), 1 / faktor_n)
    End Function

    'DIN V 18599-5:2018-09, Gl. (B.20) - Anhang B
    Public Function Function_WP14825_Gleichung_B_20(ByVal PP_F_theta_VL_ntn As Single, ByVal PP_F_theta_VL_mtn As Single, ByVal theta_VL As Single, ByVal Heizleistung_biv_ntn As Single, ByVal Heizleistung_biv_mtn As Single) As Single
        ' Linear interpolation in flow temperature between the ntn and mtn data points. Example:
        ' points 35 and 55, θ 45, values 8 and 6 gives 8 - 0.1·10 = 7. The two point temperatures
        ' must differ.
        Return Heizleistung_biv_ntn + (Heizleistung_biv_mtn - Heizleistung_biv_ntn) / (PP_F_theta_VL_mtn - PP_F_theta_VL_ntn) * (theta_VL - PP_F_theta_VL_ntn)
    End Function

    'DIN V 18599-5:2018-09, Gl. (B.21) - Anhang B
    Public Function Function_WP14825_Gleichung_B_21(ByVal PP_F_theta_VL_ntn As Single, ByVal PP_F_theta_VL_mtn As Single, ByVal theta_VL As Single, ByVal Heizleistung_P_Rated_ntn As Single, ByVal Heizleistung_P_Rated_mtn As Single) As Single
        ' Same interpolation applied to P_Rated values.
        Return Heizleistung_P_Rated_ntn + (Heizleistung_P_Rated_mtn - Heizleistung_P_Rated_ntn) / (PP_F_theta_VL_mtn - PP_F_theta_VL_ntn) * (theta_VL - PP_F_theta_VL_ntn)
    End Function

    'DIN V 18599-5:2018-09, Gl. (B.22) - Anhang B
    Public Function Function_WP14825_Gleichung_B_22(ByVal PP_F_Heizleistung As Single) As Single
        ' Passes the capacity through unchanged, as B_23 does.
        Return PP_F_Heizleistung
    End Function

    'DIN V 18599-5:2018-09, Gl. (B.23) - Anhang B
    Public Function Function_WP14825_Gleichung_B_23(ByVal PP_F_Heizleistung As Single) As Single
        Return PP_F_Heizleistung
    End Function

    'DIN V 18599-5:2018-09, Gl. (B.24) - Anhang B
    Public Function Function_WP14825_Gleichung_B_24(ByVal Temperatur As Single, ByVal theta_e_min As Single, ByVal theta_i_h_soll As Single, ByVal theta_VL_max As Single, ByVal faktor_n As Single) As Single
        'Berechnung der Vorlauftemperatur bei Bivalent Betrieb nach Gl. (B.24) - Anhang B
        Return theta_i_h_soll + (theta_VL_max - theta_i_h_soll) * Math.Pow((theta_i_h_soll - Temperatur) / (theta_i_h_soll - theta_e_min), 1 / faktor_n)
    End Function

    'DIN V 18599-5:2018-09, Gl. (B.25) - Anhang B
    Public Function Function_WP14825_Gleichung_B_25(ByVal PP_F_theta_VL_ntn As Single, ByVal PP_F_theta_VL_mtn As Single, ByVal theta_VL As Single, ByVal Heizleistung_biv_ntn As Single, ByVal Heizleistung_biv_mtn As Single) As Single
        ' Identical to B_20, here used for the B.25 step.
        Return Heizleistung_biv_ntn + (Heizleistung_biv_mtn - Heizleistung_biv_ntn) / (PP_F_theta_VL_mtn - PP_F_theta_VL_ntn) * (theta_VL - PP_F_theta_VL_ntn)
    End Function

    'DIN V 18599-5:2018-09, Gl. (B.26) - Anhang B
    Public Function Function_WP14825_Gleichung_B_26(ByVal PP_F_theta_VL_ntn As Single, ByVal PP_F_theta_VL_mtn As Single, ByVal theta_VL As Single, ByVal Heizleistung_P_Rated_ntn As Single, ByVal Heizleistung_P_Rated_mtn As Single) As Single
        ' Identical to B_21, here used for the B.26 step.
        Return Heizleistung_P_Rated_ntn + (Heizleistung_P_Rated_mtn - Heizleistung_P_Rated_ntn) / (PP_F_theta_VL_mtn - PP_F_theta_VL_ntn) * (theta_VL - PP_F_theta_VL_ntn)
    End Function

#End Region

End Class
