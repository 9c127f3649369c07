' Computes month-by-month temperature series for a heating or distribution circuit from a monthly
' load ratio, a design temperature, a setpoint and a radiator exponent. Each function fills the
' twelve month fields of a VarErgebnisse independently, so months never influence one another. The
' return-temperature function needs a supply-temperature series as input, so that series must be
' computed first; Berechnung_V_VL_m produces one from the same load, setpoint and exponent. The
' spread and mean functions then combine a supply series and a return series month by month.
Imports System.Math
Imports DLL_Structure.Class_Structure
Partial Public Class Class_18599_5_2014

    ''' <summary>
    ''' Scales the design return temperature RL between the setpoint V_i_h_soll (load 0) and RL
    ''' (load 1) using load^(1/HK_EXP), then, depending on Netz, pulls the result toward the supply
    ''' series V_VL. Ueberstromventiele_vorhanden only has an effect when Netz is 0.
    ''' </summary>
    Function Berechnung_V_RL_m(ByVal Belastungsgrad As VarErgebnisse, ByVal RL As Single, ByVal V_i_h_soll As Single, ByVal HK_EXP As Single, ByVal Netz As Single, ByVal V_VL As VarErgebnisse, ByVal Ueberstromventiele_vorhanden As Boolean) As VarErgebnisse


        ' Netz is a Single and is matched exactly against 0, 1 and 2. Any other value, including
        ' 0.5, skips every branch, so no month is assigned and the function's default value is
        ' returned.
        Select Case Netz

            Case 0 'Heizungsnetz

                ' Worked example with RL=55, V_i_h_soll=20, HK_EXP=1.3 and load 0.5:
                ' 0.5^(1/1.3)≈0.587, so 35*0.587+20≈40.53. A load of 1 returns RL exactly. A
                ' negative load with a fractional exponent yields NaN, because ^ is evaluated
                ' through Math.Pow on Double.
                Berechnung_V_RL_m.Januar = (RL - V_i_h_soll) * ((Belastungsgrad.Januar) ^ (1 / HK_EXP)) + V_i_h_soll

                Berechnung_V_RL_m.Februar = (RL - V_i_h_soll) * ((Belastungsgrad.Februar) ^ (1 / HK_EXP)) + V_i_h_soll

                Berechnung_V_RL_m.Maerz = (RL - V_i_h_soll) * ((Belastungsgrad.Maerz) ^ (1 / HK_EXP)) + V_i_h_soll

                Berechnung_V_RL_m.April = (RL - V_i_h_soll) * ((Belastungsgrad.April) ^ (1 / HK_EXP)) + V_i_h_soll

                Berechnung_V_RL_m.Mai = (RL - V_i_h_soll) * ((Belastungsgrad.Mai) ^ (1 / HK_EXP)) + V_i_h_soll

                Berechnung_V_RL_m.Juni = (RL - V_i_h_soll) * ((Belastungsgrad.Juni) ^ (1 / HK_EXP)) + V_i_h_soll

                Berechnung_V_RL_m.Juli = (RL - V_i_h_soll) * ((Belastungsgrad.Juli) ^ (1 / HK_EXP)) + V_i_h_soll

                Berechnung_V_RL_m.August = (RL - V_i_h_soll) * ((Belastungsgrad.August) ^ (1 / HK_EXP)) + V_i_h_soll

                Berechnung_V_RL_m.September = (RL - V_i_h_soll) * ((Belastungsgrad.September) ^ (1 / HK_EXP)) + V_i_h_soll

                Berechnung_V_RL_m.Oktober = (RL - V_i_h_soll) * ((Belastungsgrad.Oktober) ^ (1 / HK_EXP)) + V_i_h_soll

                Berechnung_V_RL_m.November = (RL - V_i_h_soll) * ((Belastungsgrad.November) ^ (1 / HK_EXP)) + V_i_h_soll

                Berechnung_V_RL_m.Dezember = (RL - V_i_h_soll) * ((Belastungsgrad.Dezember) ^ (1 / HK_EXP)) + V_i_h_soll

                ' Each month moves halfway from the computed return value toward V_VL. With
                ' V_VL≈49.34 from the supply example, 40.53+0.5*(49.34-40.53)≈44.94. This step
                ' must run after all twelve base values above are set, because it reads them back.
                If Ueberstromventiele_vorhanden Then

                    'Die mittleren Rücklauftemperaturen eines Heizkreises in einem HKV-System oberhalb der Rücklautemperatur des Zweiges werden bei Vorhandensein von Überstromventilen um 50% der Temperaturdifferenz zwischen Rücklauftemperatur des Heizkreises und Rücklauftemperatur des Zweiges angehoben.

                    Berechnung_V_RL_m.Januar = Berechnung_V_RL_m.Januar + 0.5 * (V_VL.Januar - Berechnung_V_RL_m.Januar)

                    Berechnung_V_RL_m.Februar = Berechnung_V_RL_m.Februar + 0.5 * (V_VL.Februar - Berechnung_V_RL_m.Februar)

                    Berechnung_V_RL_m.Maerz = Berechnung_V_RL_m.Maerz + 0.5 * (V_VL.Maerz - Berechnung_V_RL_m.Maerz)

                    Berechnung_V_RL_m.April = Berechnung_V_RL_m.April + 0.5 * (V_VL.April - Berechnung_V_RL_m.April)

                    Berechnung_V_RL_m.Mai = Berechnung_V_RL_m.Mai + 0.5 * (V_VL.Mai - Berechnung_V_RL_m.Mai)

                    Berechnung_V_RL_m.Juni = Berechnung_V_RL_m.Juni + 0.5 * (V_VL.Juni - Berechnung_V_RL_m.Juni)

                    Berechnung_V_RL_m.Juli = Berechnung_V_RL_m.Juli + 0.5 * (V_VL.Juli - Berechnung_V_RL_m.Juli)

                    Berechnung_V_RL_m.August = Berechnung_V_RL_m.August + 0.5 * (V_VL.August - Berechnung_V_RL_m.August)

                    Berechnung_V_RL_m.September = Berechnung_V_RL_m.September + 0.5 * (V_VL.September - Berechnung_V_RL_m.September)

                    Berechnung_V_RL_m.Oktober = Berechnung_V_RL_m.Oktober + 0.5 * (V_VL.Oktober - Berechnung_V_RL_m.Oktober)

                    Berechnung_V_RL_m.November = Berechnung_V_RL_m.November + 0.5 * (V_VL.November - Berechnung_V_RL_m.November)

                    Berechnung_V_RL_m.Dezember = Berechnung_V_RL_m.Dezember + 0.5 * (V_VL.Dezember - Berechnung_V_RL_m.Dezember)


                End If

            ' For this case the result equals the Netz 0 formula without the overflow-valve step.
            Case 1 'Warmwassernetz

                ' With g=1 the weight on V_VL is 1-g=0, so V_VL does not change the value. A NaN
                ' or infinite V_VL month still turns the result into NaN, because NaN*0 and
                ' Infinity*0 are NaN.
                Dim g As Single = 1

                Berechnung_V_RL_m.Januar = ((RL - V_i_h_soll) * ((Belastungsgrad.Januar) ^ (1 / HK_EXP)) + V_i_h_soll) * g + V_VL.Januar * (1 - g)

                Berechnung_V_RL_m.Februar = ((RL - V_i_h_soll) * ((Belastungsgrad.Februar) ^ (1 / HK_EXP)) + V_i_h_soll) * g + V_VL.Februar * (1 - g)

                Berechnung_V_RL_m.Maerz = ((RL - V_i_h_soll) * ((Belastungsgrad.Maerz) ^ (1 / HK_EXP)) + V_i_h_soll) * g + V_VL.Maerz * (1 - g)

                Berechnung_V_RL_m.April = ((RL - V_i_h_soll) * ((Belastungsgrad.April) ^ (1 / HK_EXP)) + V_i_h_soll) * g + V_VL.April * (1 - g)

                Berechnung_V_RL_m.Mai = ((RL - V_i_h_soll) * ((Belastungsgrad.Mai) ^ (1 / HK_EXP)) + V_i_h_soll) * g + V_VL.Mai * (1 - g)

                Berechnung_V_RL_m.Juni = ((RL - V_i_h_soll) * ((Belastungsgrad.Juni) ^ (1 / HK_EXP)) + V_i_h_soll) * g + V_VL.Juni * (1 - g)

                Berechnung_V_RL_m.Juli = ((RL - V_i_h_soll) * ((Belastungsgrad.Juli) ^ (1 / HK_EXP)) + V_i_h_soll) * g + V_VL.Juli * (1 - g)

                Berechnung_V_RL_m.August = ((RL - V_i_h_soll) * ((Belastungsgrad.August) ^ (1 / HK_EXP)) + V_i_h_soll) * g + V_VL.August * (1 - g)

                Berechnung_V_RL_m.September = ((RL - V_i_h_soll) * ((Belastungsgrad.September) ^ (1 / HK_EXP)) + V_i_h_soll) * g + V_VL.September * (1 - g)

                Berechnung_V_RL_m.Oktober = ((RL - V_i_h_soll) * ((Belastungsgrad.Oktober) ^ (1 / HK_EXP)) + V_i_h_soll) * g + V_VL.Oktober * (1 - g)

                Berechnung_V_RL_m.November = ((RL - V_i_h_soll) * ((Belastungsgrad.November) ^ (1 / HK_EXP)) + V_i_h_soll) * g + V_VL.November * (1 - g)

                Berechnung_V_RL_m.Dezember = ((RL - V_i_h_soll) * ((Belastungsgrad.Dezember) ^ (1 / HK_EXP)) + V_i_h_soll) * g + V_VL.Dezember * (1 - g)


            ' Blends the load-scaled return value with V_VL. The overflow-valve flag is ignored
            ' here.
            Case 2 'Kältenetz

                ' g weights the computed return value and 1-g=0.65 weights V_VL, so the result
                ' lies between the two.
                Dim g As Single = 0.35

                ' With the base value ≈40.53 and V_VL ≈49.34:
                ' 0.35*40.53+0.65*49.34≈14.19+32.07≈46.26.
                Berechnung_V_RL_m.Januar = ((RL - V_i_h_soll) * ((Belastungsgrad.Januar) ^ (1 / HK_EXP)) + V_i_h_soll) * g + V_VL.Januar * (1 - g)

                Berechnung_V_RL_m.Februar = ((RL - V_i_h_soll) * ((Belastungsgrad.Februar) ^ (1 / HK_EXP)) + V_i_h_soll) * g + V_VL.Februar * (1 - g)

                Berechnung_V_RL_m.Maerz = ((RL - V_i_h_soll) * ((Belastungsgrad.Maerz) ^ (1 / HK_EXP)) + V_i_h_soll) * g + V_VL.Maerz * (1 - g)

                Berechnung_V_RL_m.April = ((RL - V_i_h_soll) * ((Belastungsgrad.April) ^ (1 / HK_EXP)) + V_i_h_soll) * g + V_VL.April * (1 - g)

                Berechnung_V_RL_m.Mai = ((RL - V_i_h_soll) * ((Belastungsgrad.Mai) ^ (1 / HK_EXP)) + V_i_h_soll) * g + V_VL.Mai * (1 - g)

                Berechnung_V_RL_m.Juni = ((RL - V_i_h_soll) * ((Belastungsgrad.Juni) ^ (1 / HK_EXP)) + V_i_h_soll) * g + V_VL.Juni * (1 - g)

                Berechnung_V_RL_m.Juli = ((RL - V_i_h_soll) * ((Belastungsgrad.Juli) ^ (1 / HK_EXP)) + V_i_h_soll) * g + V_VL.Juli * (1 - g)

                Berechnung_V_RL_m.August = ((RL - V_i_h_soll) * ((Belastungsgrad.August) ^ (1 / HK_EXP)) + V_i_h_soll) * g + V_VL.August * (1 - g)

                Berechnung_V_RL_m.September = ((RL - V_i_h_soll) * ((Belastungsgrad.September) ^ (1 / HK_EXP)) + V_i_h_soll) * g + V_VL.September * (1 - g)

                Berechnung_V_RL_m.Oktober = ((RL - V_i_h_soll) * ((Belastungsgrad.Oktober) ^ (1 / HK_EXP)) + V_i_h_soll) * g + V_VL.Oktober * (1 - g)

                Berechnung_V_RL_m.November = ((RL - V_i_h_soll) * ((Belastungsgrad.November) ^ (1 / HK_EXP)) + V_i_h_soll) * g + V_VL.November * (1 - g)

                Berechnung_V_RL_m.Dezember = ((RL - V_i_h_soll) * ((Belastungsgrad.Dezember) ^ (1 / HK_EXP)) + V_i_h_soll) * g + V_VL.Dezember * (1 - g)


        End Select

    End Function
    ''' <summary>
    ''' Uses the same interpolation as the return formula, with the design supply temperature VL in
    ''' place of RL. A load of 0 gives V_i_h_soll, and a load of 1 gives VL. HK_EXP of 0 makes the
    ''' exponent 1/0, which is infinite in Single arithmetic rather than an error.
    ''' </summary>
    Function Berechnung_V_VL_m(ByVal Belastungsgrad As VarErgebnisse, ByVal VL As Single, ByVal V_i_h_soll As Single, ByVal HK_EXP As Single) As VarErgebnisse


        ' Example with VL=70, V_i_h_soll=20, HK_EXP=1.3 and load 0.5: 50*0.587+20≈49.34. This
        ' series is what the return function's V_VL parameter reads in the examples above.
        Berechnung_V_VL_m.Januar = (VL - V_i_h_soll) * ((Belastungsgrad.Januar) ^ (1 / HK_EXP)) + V_i_h_soll

        Berechnung_V_VL_m.Februar = (VL - V_i_h_soll) * ((Belastungsgrad.Februar) ^ (1 / HK_EXP)) + V_i_h_soll

        Berechnung_V_VL_m.Maerz = (VL - V_i_h_soll) * ((Belastungsgrad.Maerz) ^ (1 / HK_EXP)) + V_i_h_soll

        Berechnung_V_VL_m.April = (VL - V_i_h_soll) * ((Belastungsgrad.April) ^ (1 / HK_EXP)) + V_i_h_soll

        Berechnung_V_VL_m.Mai = (VL - V_i_h_soll) * ((Belastungsgrad.Mai) ^ (1 / HK_EXP)) + V_i_h_soll

        Berechnung_V_VL_m.Juni = (VL - V_i_h_soll) * ((Belastungsgrad.Juni) ^ (1 / HK_EXP)) + V_i_h_soll

        Berechnung_V_VL_m.Juli = (VL - V_i_h_soll) * ((Belastungsgrad.Juli) ^ (1 / HK_EXP)) + V_i_h_soll

        Berechnung_V_VL_m.August = (VL - V_i_h_soll) * ((Belastungsgrad.August) ^ (1 / HK_EXP)) + V_i_h_soll

        Berechnung_V_VL_m.September = (VL - V_i_h_soll) * ((Belastungsgrad.September) ^ (1 / HK_EXP)) + V_i_h_soll

        Berechnung_V_VL_m.Oktober = (VL - V_i_h_soll) * ((Belastungsgrad.Oktober) ^ (1 / HK_EXP)) + V_i_h_soll

        Berechnung_V_VL_m.November = (VL - V_i_h_soll) * ((Belastungsgrad.November) ^ (1 / HK_EXP)) + V_i_h_soll

        Berechnung_V_VL_m.Dezember = (VL - V_i_h_soll) * ((Belastungsgrad.Dezember) ^ (1 / HK_EXP)) + V_i_h_soll


    End Function
    ''' <summary>
    ''' Returns supply minus return for each month, so the argument order matters. Swapping V_RL and
    ''' V_VL flips the sign of every month.
    ''' </summary>
    Function Berechnung_V_HK(ByVal V_RL As VarErgebnisse, ByVal V_VL As VarErgebnisse) As VarErgebnisse

        ' Continuing the examples: with overflow valves, 49.34-44.94≈4.40; without them,
        ' 49.34-40.53≈8.81. Raising the return temperature narrows the spread.
        Berechnung_V_HK.Januar = V_VL.Januar - V_RL.Januar

        Berechnung_V_HK.Februar = V_VL.Februar - V_RL.Februar

        Berechnung_V_HK.Maerz = V_VL.Maerz - V_RL.Maerz

        Berechnung_V_HK.April = V_VL.April - V_RL.April

        Berechnung_V_HK.Mai = V_VL.Mai - V_RL.Mai

        Berechnung_V_HK.Juni = V_VL.Juni - V_RL.Juni

        Berechnung_V_HK.Juli = V_VL.Juli - V_RL.Juli

        Berechnung_V_HK.August = V_VL.August - V_RL.August

        Berechnung_V_HK.September = V_VL.September - V_RL.September

        Berechnung_V_HK.Oktober = V_VL.Oktober - V_RL.Oktober

        Berechnung_V_HK.November = V_VL.November - V_RL.November

        Berechnung_V_HK.Dezember = V_VL.Dezember - V_RL.Dezember

    End Function
    ''' <summary>
    ''' Returns the arithmetic mean of supply and return per month. Unlike Berechnung_V_HK, the
    ''' order of the two arguments does not affect the result.
    ''' </summary>
    Function Berechnung_V_HK_m(ByVal V_RL As VarErgebnisse, ByVal V_VL As VarErgebnisse) As VarErgebnisse

        ' Example with overflow valves: 0.5*(49.34+44.94)≈47.14. Without them:
        ' 0.5*(49.34+40.53)≈44.94.
        Berechnung_V_HK_m.Januar = 0.5 * (V_VL.Januar + V_RL.Januar)

        Berechnung_V_HK_m.Februar = 0.5 * (V_VL.Februar + V_RL.Februar)

        Berechnung_V_HK_m.Maerz = 0.5 * (V_VL.Maerz + V_RL.Maerz)

        Berechnung_V_HK_m.April = 0.5 * (V_VL.April + V_RL.April)

        Berechnung_V_HK_m.Mai = 0.5 * (V_VL.Mai + V_RL.Mai)

        Berechnung_V_HK_m.Juni = 0.5 * (V_VL.Juni + V_RL.Juni)

        Berechnung_V_HK_m.Juli = 0.5 * (V_VL.Juli + V_RL.Juli)

        Berechnung_V_HK_m.August = 0.5 * (V_VL.August + V_RL.August)

        Berechnung_V_HK_m.September = 0.5 * (V_VL.September + V_RL.September)

        Berechnung_V_HK_m.Oktober = 0.5 * (V_VL.Oktober + V_RL.Oktober)

        Berechnung_V_HK_m.November = 0.5 * (V_VL.November + V_RL.November)

        Berechnung_V_HK_m.Dezember = 0.5 * (V_VL.Dezember + V_RL.Dezember)

    End Function


End Class
