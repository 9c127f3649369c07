' Converts two design values, VL and RL, into twelve monthly values. Each month's value is bent
' toward V_i_h_soll along a power curve of that month's Belastungsgrad. Berechnung_V_VL_m builds
' the VL series. Berechnung_V_RL_m builds the RL series and, depending on Netz and the flag,
' blends in the VL series, so the VL series must be computed first. Berechnung_V_HK and
' Berechnung_V_HK_m then combine the two series month by month. No state is kept between calls,
' and each month is computed independently of the others.
Imports DLL_Structure

Partial Public Class Class_18599_5_2025

    ''' <summary>
    ''' Returns the monthly RL-based series. The curve is the same as in Berechnung_V_VL_m except
    ''' that RL replaces VL, so the two series stay comparable only while their formulas match.
    ''' </summary>
    Public Function Berechnung_V_RL_m(ByVal Belastungsgrad As Class_Structure.VarErgebnisse, ByVal RL As Single, ByVal V_i_h_soll As Single, ByVal HK_EXP As Single, ByVal Netz As Single, ByVal V_VL As Class_Structure.VarErgebnisse, ByVal Ueberstromventiele_vorhanden As Boolean) As Class_Structure.VarErgebnisse
        Dim V_RL As Class_Structure.VarErgebnisse
        ' Netz is a Single matched against exactly 0, 1 and 2. Any other value, such as 0.5 or 3,
        ' assigns no month, and the declared V_RL is returned untouched.
        Select Case Netz
            Case 0

                ' At Belastungsgrad 1 the month equals RL, and at 0 it equals V_i_h_soll when
                ' HK_EXP is positive. For example, RL 55, V_i_h_soll 20, HK_EXP 1.3 and
                ' Belastungsgrad 0.5 give 0.5^0.769 ≈ 0.587, so the month is 35 × 0.587 + 20 ≈
                ' 40.5. A negative Belastungsgrad with a non-integer exponent yields NaN.
                V_RL.Januar = (RL - V_i_h_soll) * ((Belastungsgrad.Januar) ^ (1 / HK_EXP)) + V_i_h_soll
                V_RL.Februar = (RL - V_i_h_soll) * ((Belastungsgrad.Februar) ^ (1 / HK_EXP)) + V_i_h_soll
                V_RL.Maerz = (RL - V_i_h_soll) * ((Belastungsgrad.Maerz) ^ (1 / HK_EXP)) + V_i_h_soll
                V_RL.April = (RL - V_i_h_soll) * ((Belastungsgrad.April) ^ (1 / HK_EXP)) + V_i_h_soll
                V_RL.Mai = (RL - V_i_h_soll) * ((Belastungsgrad.Mai) ^ (1 / HK_EXP)) + V_i_h_soll
                V_RL.Juni = (RL - V_i_h_soll) * ((Belastungsgrad.Juni) ^ (1 / HK_EXP)) + V_i_h_soll
                V_RL.Juli = (RL - V_i_h_soll) * ((Belastungsgrad.Juli) ^ (1 / HK_EXP)) + V_i_h_soll
                V_RL.August = (RL - V_i_h_soll) * ((Belastungsgrad.August) ^ (1 / HK_EXP)) + V_i_h_soll
                V_RL.September = (RL - V_i_h_soll) * ((Belastungsgrad.September) ^ (1 / HK_EXP)) + V_i_h_soll
                V_RL.Oktober = (RL - V_i_h_soll) * ((Belastungsgrad.Oktober) ^ (1 / HK_EXP)) + V_i_h_soll
                V_RL.November = (RL - V_i_h_soll) * ((Belastungsgrad.November) ^ (1 / HK_EXP)) + V_i_h_soll
                V_RL.Dezember = (RL - V_i_h_soll) * ((Belastungsgrad.Dezember) ^ (1 / HK_EXP)) + V_i_h_soll

                ' Only network 0 looks at this flag. The step must run after the base values above
                ' because it reads and overwrites them.
                If Ueberstromventiele_vorhanden = True Then
                    ' Moves the month halfway toward V_VL, which is the plain average of the two.
                    ' For example, a base of 40.5 with V_VL 60 becomes 40.5 + 0.5 × 19.5 = 50.25.
                    V_RL.Januar = V_RL.Januar + 0.5 * (V_VL.Januar - V_RL.Januar)
                    V_RL.Februar = V_RL.Februar + 0.5 * (V_VL.Februar - V_RL.Februar)
                    V_RL.Maerz = V_RL.Maerz + 0.5 * (V_VL.Maerz - V_RL.Maerz)
                    V_RL.April = V_RL.April + 0.5 * (V_VL.April - V_RL.April)
                    V_RL.Mai = V_RL.Mai + 0.5 * (V_VL.Mai - V_RL.Mai)
                    V_RL.Juni = V_RL.Juni + 0.5 * (V_VL.Juni - V_RL.Juni)
                    V_RL.Juli = V_RL.Juli + 0.5 * (V_VL.Juli - V_RL.Juli)
                    V_RL.August = V_RL.August + 0.5 * (V_VL.August - V_RL.August)
                    V_RL.September = V_RL.September + 0.5 * (V_VL.September - V_RL.September)
                    V_RL.Oktober = V_RL.Oktober + 0.5 * (V_VL.Oktober - V_RL.Oktober)
                    V_RL.November = V_RL.November + 0.5 * (V_VL.November - V_RL.November)
                    V_RL.Dezember = V_RL.Dezember + 0.5 * (V_VL.Dezember - V_RL.Dezember)
                End If

            Case 1
                ' With a weight of 1 the V_VL term is multiplied by 0. This case therefore gives
                ' the same numbers as network 0 without the flag, though it still reads V_VL.
                Dim f_Vorr0 As Single = 1
                V_RL.Januar = ((RL - V_i_h_soll) * ((Belastungsgrad.Januar) ^ (1 / HK_EXP)) + V_i_h_soll) * f_Vorr0 + (V_VL.Januar * (1 - f_Vorr0))
                V_RL.Februar = ((RL - V_i_h_soll) * ((Belastungsgrad.Februar) ^ (1 / HK_EXP)) + V_i_h_soll) * f_Vorr0 + (V_VL.Februar * (1 - f_Vorr0))
                V_RL.Maerz = ((RL - V_i_h_soll) * ((Belastungsgrad.Maerz) ^ (1 / HK_EXP)) + V_i_h_soll) * f_Vorr0 + (V_VL.Maerz * (1 - f_Vorr0))
                V_RL.April = ((RL - V_i_h_soll) * ((Belastungsgrad.April) ^ (1 / HK_EXP)) + V_i_h_soll) * f_Vorr0 + (V_VL.April * (1 - f_Vorr0))
                V_RL.Mai = ((RL - V_i_h_soll) * ((Belastungsgrad.Mai) ^ (1 / HK_EXP)) + V_i_h_soll) * f_Vorr0 + (V_VL.Mai * (1 - f_Vorr0))
                V_RL.Juni = ((RL - V_i_h_soll) * ((Belastungsgrad.Juni) ^ (1 / HK_EXP)) + V_i_h_soll) * f_Vorr0 + (V_VL.Juni * (1 - f_Vorr0))
                V_RL.Juli = ((RL - V_i_h_soll) * ((Belastungsgrad.Juli) ^ (1 / HK_EXP)) + V_i_h_soll) * f_Vorr0 + (V_VL.Juli * (1 - f_Vorr0))
                V_RL.August = ((RL - V_i_h_soll) * ((Belastungsgrad.August) ^ (1 / HK_EXP)) + V_i_h_soll) * f_Vorr0 + (V_VL.August * (1 - f_Vorr0))
                V_RL.September = ((RL - V_i_h_soll) * ((Belastungsgrad.September) ^ (1 / HK_EXP)) + V_i_h_soll) * f_Vorr0 + (V_VL.September * (1 - f_Vorr0))
                V_RL.Oktober = ((RL - V_i_h_soll) * ((Belastungsgrad.Oktober) ^ (1 / HK_EXP)) + V_i_h_soll) * f_Vorr0 + (V_VL.Oktober * (1 - f_Vorr0))
                V_RL.November = ((RL - V_i_h_soll) * ((Belastungsgrad.November) ^ (1 / HK_EXP)) + V_i_h_soll) * f_Vorr0 + (V_VL.November * (1 - f_Vorr0))
                V_RL.Dezember = ((RL - V_i_h_soll) * ((Belastungsgrad.Dezember) ^ (1 / HK_EXP)) + V_i_h_soll) * f_Vorr0 + (V_VL.Dezember * (1 - f_Vorr0))

            Case 2
                ' Weights the curve value by 0.35 and V_VL by 0.65. A curve value of 40.5 and V_VL
                ' of 60 give 14.175 + 39 = 53.175, which lies closer to V_VL than the 0.5 blend of
                ' network 0.
                Dim f_Vorr0 As Single = 0.35
                V_RL.Januar = ((RL - V_i_h_soll) * ((Belastungsgrad.Januar) ^ (1 / HK_EXP)) + V_i_h_soll) * f_Vorr0 + (V_VL.Januar * (1 - f_Vorr0))
                V_RL.Februar = ((RL - V_i_h_soll) * ((Belastungsgrad.Februar) ^ (1 / HK_EXP)) + V_i_h_soll) * f_Vorr0 + (V_VL.Februar * (1 - f_Vorr0))
                V_RL.Maerz = ((RL - V_i_h_soll) * ((Belastungsgrad.Maerz) ^ (1 / HK_EXP)) + V_i_h_soll) * f_Vorr0 + (V_VL.Maerz * (1 - f_Vorr0))
                V_RL.April = ((RL - V_i_h_soll) * ((Belastungsgrad.April) ^ (1 / HK_EXP)) + V_i_h_soll) * f_Vorr0 + (V_VL.April * (1 - f_Vorr0))
                V_RL.Mai = ((RL - V_i_h_soll) * ((Belastungsgrad.Mai) ^ (1 / HK_EXP)) + V_i_h_soll) * f_Vorr0 + (V_VL.Mai * (1 - f_Vorr0))
                V_RL.Juni = ((RL - V_i_h_soll) * ((Belastungsgrad.Juni) ^ (1 / HK_EXP)) + V_i_h_soll) * f_Vorr0 + (V_VL.Juni * (1 - f_Vorr0))
                V_RL.Juli = ((RL - V_i_h_soll) * ((Belastungsgrad.Juli) ^ (1 / HK_EXP)) + V_i_h_soll) * f_Vorr0 + (V_VL.Juli * (1 - f_Vorr0))
                V_RL.August = ((RL - V_i_h_soll) * ((Belastungsgrad.August) ^ (1 / HK_EXP)) + V_i_h_soll) * f_Vorr0 + (V_VL.August * (1 - f_Vorr0))
                V_RL.September = ((RL - V_i_h_soll) * ((Belastungsgrad.September) ^ (1 / HK_EXP)) + V_i_h_soll) * f_Vorr0 + (V_VL.September * (1 - f_Vorr0))
                V_RL.Oktober = ((RL - V_i_h_soll) * ((Belastungsgrad.Oktober) ^ (1 / HK_EXP)) + V_i_h_soll) * f_Vorr0 + (V_VL.Oktober * (1 - f_Vorr0))
                V_RL.November = ((RL - V_i_h_soll) * ((Belastungsgrad.November) ^ (1 / HK_EXP)) + V_i_h_soll) * f_Vorr0 + (V_VL.November * (1 - f_Vorr0))
                V_RL.Dezember = ((RL - V_i_h_soll) * ((Belastungsgrad.Dezember) ^ (1 / HK_EXP)) + V_i_h_soll) * f_Vorr0 + (V_VL.Dezember * (1 - f_Vorr0))
        End Select

        ' The caller's Belastungsgrad and V_VL arrive ByVal and are only read here.
        Return V_RL
    End Function

    ''' <summary>
    ''' Returns the monthly VL-based series using the same power curve as the RL side. It needs no
    ''' network or flag, so its result can be computed first and passed to Berechnung_V_RL_m as
    ''' V_VL.
    ''' </summary>
    Public Function Berechnung_V_VL_m(ByVal Belastungsgrad As Class_Structure.VarErgebnisse, ByVal VL As Single, ByVal V_i_h_soll As Single, ByVal HK_EXP As Single) As Class_Structure.VarErgebnisse
        Dim V_VL As Class_Structure.VarErgebnisse
        ' For example, VL 75, V_i_h_soll 20, HK_EXP 1.3 and Belastungsgrad 0.5 give 55 × 0.587 +
        ' 20 ≈ 52.3. When VL equals V_i_h_soll the series stays flat whatever the load.
        V_VL.Januar = (VL - V_i_h_soll) * ((Belastungsgrad.Januar) ^ (1 / HK_EXP)) + V_i_h_soll
        V_VL.Februar = (VL - V_i_h_soll) * ((Belastungsgrad.Februar) ^ (1 / HK_EXP)) + V_i_h_soll
        V_VL.Maerz = (VL - V_i_h_soll) * ((Belastungsgrad.Maerz) ^ (1 / HK_EXP)) + V_i_h_soll
        V_VL.April = (VL - V_i_h_soll) * ((Belastungsgrad.April) ^ (1 / HK_EXP)) + V_i_h_soll
        V_VL.Mai = (VL - V_i_h_soll) * ((Belastungsgrad.Mai) ^ (1 / HK_EXP)) + V_i_h_soll
        V_VL.Juni = (VL - V_i_h_soll) * ((Belastungsgrad.Juni) ^ (1 / HK_EXP)) + V_i_h_soll
        V_VL.Juli = (VL - V_i_h_soll) * ((Belastungsgrad.Juli) ^ (1 / HK_EXP)) + V_i_h_soll
        V_VL.August = (VL - V_i_h_soll) * ((Belastungsgrad.August) ^ (1 / HK_EXP)) + V_i_h_soll
        V_VL.September = (VL - V_i_h_soll) * ((Belastungsgrad.September) ^ (1 / HK_EXP)) + V_i_h_soll
        V_VL.Oktober = (VL - V_i_h_soll) * ((Belastungsgrad.Oktober) ^ (1 / HK_EXP)) + V_i_h_soll
        V_VL.November = (VL - V_i_h_soll) * ((Belastungsgrad.November) ^ (1 / HK_EXP)) + V_i_h_soll
        V_VL.Dezember = (VL - V_i_h_soll) * ((Belastungsgrad.Dezember) ^ (1 / HK_EXP)) + V_i_h_soll

        Return V_VL
    End Function

    ''' <summary>
    ''' Returns the month-by-month difference V_VL minus V_RL; with the values above, 60 − 40.5 =
    ''' 19.5. The parameters are declared RL first and VL second, so passing them the other way
    ''' round flips the sign.
    ''' </summary>
    Public Function Berechnung_V_HK(ByVal V_RL As Class_Structure.VarErgebnisse, ByVal V_VL As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        Dim V_HK As Class_Structure.VarErgebnisse
        V_HK.Januar = V_VL.Januar - V_RL.Januar
        V_HK.Februar = V_VL.Februar - V_RL.Februar
        V_HK.Maerz = V_VL.Maerz - V_RL.Maerz
        V_HK.April = V_VL.April - V_RL.April
        V_HK.Mai = V_VL.Mai - V_RL.Mai
        V_HK.Juni = V_VL.Juni - V_RL.Juni
        V_HK.Juli = V_VL.Juli - V_RL.Juli
        V_HK.August = V_VL.August - V_RL.August
        V_HK.September = V_VL.September - V_RL.September
        V_HK.Oktober = V_VL.Oktober - V_RL.Oktober
        V_HK.November = V_VL.November - V_RL.November
        V_HK.Dezember = V_VL.Dezember - V_RL.Dezember

        Return V_HK
    End Function

    ''' <summary>
    ''' Returns the month-by-month arithmetic mean of the two series, for example (60 + 40.5) / 2 =
    ''' 50.25. Unlike Berechnung_V_HK, the order of the arguments does not matter here.
    ''' </summary>
    Public Function Berechnung_V_HK_m(ByVal V_RL As Class_Structure.VarErgebnisse, ByVal V_VL As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        Dim V_HK As Class_Structure.VarErgebnisse
        V_HK.Januar = 0.5 * (V_VL.Januar + V_RL.Januar)
        V_HK.Februar = 0.5 * (V_VL.Februar + V_RL.Februar)
        V_HK.Maerz = 0.5 * (V_VL.Maerz + V_RL.Maerz)
        V_HK.April = 0.5 * (V_VL.April + V_RL.April)
        V_HK.Mai = 0.5 * (V_VL.Mai + V_RL.Mai)
        V_HK.Juni = 0.5 * (V_VL.Juni + V_RL.Juni)
        V_HK.Juli = 0.5 * (V_VL.Juli + V_RL.Juli)
        V_HK.August = 0.5 * (V_VL.August + V_RL.August)
        V_HK.September = 0.5 * (V_VL.September + V_RL.September)
        V_HK.Oktober = 0.5 * (V_VL.Oktober + V_RL.Oktober)
        V_HK.November = 0.5 * (V_VL.November + V_RL.November)
        V_HK.Dezember = 0.5 * (V_VL.Dezember + V_RL.Dezember)

        Return V_HK
    End Function

End Class
