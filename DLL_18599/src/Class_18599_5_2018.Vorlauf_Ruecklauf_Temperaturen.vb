' Builds monthly heating-circuit temperatures from a monthly load ratio, using the same curve
' throughout: the design temperature minus the room setpoint, scaled by the load ratio raised to
' 1/HK_EXP, plus the setpoint again. Berechnung_V_VL_m gives the flow temperatures. Those must be
' worked out first, because Berechnung_V_RL_m takes them as V_VL to adjust the return
' temperatures. Both monthly series then feed Berechnung_V_HK (spread) and Berechnung_V_HK_m
' (mean). Every function handles the twelve months of a VarErgebnisse independently and keeps no
' shared state.
Imports DLL_Structure.Class_Structure
Imports System.Math

Partial Public Class Class_18599_5_2018


#Region "DIN 18599-5:2018-09"

    '#######################################################################################
    '# Berechnungsverfahren Heizkreis
    '#######################################################################################


    Function Berechnung_V_RL_m(Belastungsgrad As VarErgebnisse, RL As Single, V_i_h_soll As Single, HK_EXP As Single, Netz As Single, V_VL As VarErgebnisse, Ueberstromventiele_vorhanden As Boolean) As VarErgebnisse
        ' Every month is assigned only inside a matching Case, so if Netz matches none of them,
        ' Ergebnisse is returned with no month set by this function.
        Dim Ergebnisse As VarErgebnisse

        ' Netz is a Single compared for exact equality with 0, 1 and 2, so a value such as 1.5
        ' falls through every case.
        Select Case Netz
            ' Example with RL = 55, V_i_h_soll = 20, HK_EXP = 1.3 and a load ratio of 0.5:
            ' 0.5^(1/1.3) ≈ 0.587, so the return is 35 × 0.587 + 20 ≈ 40.5. A load ratio of 1
            ' gives exactly RL, and 0 gives exactly V_i_h_soll.
            Case Is = 0 'oberer Netzdurchfluss
                ' Rücklauftemperaturen
                Ergebnisse.Januar = (RL - V_i_h_soll) * Pow(Belastungsgrad.Januar, (1 / HK_EXP)) + V_i_h_soll
                ' Each month repeats the January formula with its own load ratio. A negative load
                ' ratio makes Math.Pow return NaN unless 1/HK_EXP is a whole number.
                Ergebnisse.Februar = (RL - V_i_h_soll) * Pow(Belastungsgrad.Februar, (1 / HK_EXP)) + V_i_h_soll
                Ergebnisse.Maerz = (RL - V_i_h_soll) * Pow(Belastungsgrad.Maerz, (1 / HK_EXP)) + V_i_h_soll
                Ergebnisse.April = (RL - V_i_h_soll) * Pow(Belastungsgrad.April, (1 / HK_EXP)) + V_i_h_soll
                Ergebnisse.Mai = (RL - V_i_h_soll) * Pow(Belastungsgrad.Mai, (1 / HK_EXP)) + V_i_h_soll
                Ergebnisse.Juni = (RL - V_i_h_soll) * Pow(Belastungsgrad.Juni, (1 / HK_EXP)) + V_i_h_soll
                Ergebnisse.Juli = (RL - V_i_h_soll) * Pow(Belastungsgrad.Juli, (1 / HK_EXP)) + V_i_h_soll
                Ergebnisse.August = (RL - V_i_h_soll) * Pow(Belastungsgrad.August, (1 / HK_EXP)) + V_i_h_soll
                Ergebnisse.September = (RL - V_i_h_soll) * Pow(Belastungsgrad.September, (1 / HK_EXP)) + V_i_h_soll
                Ergebnisse.Oktober = (RL - V_i_h_soll) * Pow(Belastungsgrad.Oktober, (1 / HK_EXP)) + V_i_h_soll
                Ergebnisse.November = (RL - V_i_h_soll) * Pow(Belastungsgrad.November, (1 / HK_EXP)) + V_i_h_soll
                Ergebnisse.Dezember = (RL - V_i_h_soll) * Pow(Belastungsgrad.Dezember, (1 / HK_EXP)) + V_i_h_soll
                ' With overflow valves, each monthly return moves halfway toward that month's flow
                ' temperature. Example: a return of 40.5 and a flow of 60 give 40.5 + 0.5 × 19.5 =
                ' 50.25. V_VL must already hold the results of Berechnung_V_VL_m, or this mixes
                ' with meaningless values.
                If Ueberstromventiele_vorhanden Then
                    Ergebnisse.Januar += 0.5 * (V_VL.Januar - Ergebnisse.Januar)
                    Ergebnisse.Februar += 0.5 * (V_VL.Februar - Ergebnisse.Februar)
                    Ergebnisse.Maerz += 0.5 * (V_VL.Maerz - Ergebnisse.Maerz)
                    Ergebnisse.April += 0.5 * (V_VL.April - Ergebnisse.April)
                    Ergebnisse.Mai += 0.5 * (V_VL.Mai - Ergebnisse.Mai)
                    Ergebnisse.Juni += 0.5 * (V_VL.Juni - Ergebnisse.Juni)
                    Ergebnisse.Juli += 0.5 * (V_VL.Juli - Ergebnisse.Juli)
                    Ergebnisse.August += 0.5 * (V_VL.August - Ergebnisse.August)
                    Ergebnisse.September += 0.5 * (V_VL.September - Ergebnisse.September)
                    Ergebnisse.Oktober += 0.5 * (V_VL.Oktober - Ergebnisse.Oktober)
                    Ergebnisse.November += 0.5 * (V_VL.November - Ergebnisse.November)
                    Ergebnisse.Dezember += 0.5 * (V_VL.Dezember - Ergebnisse.Dezember)
                End If
            ' A coefficient of 1 removes the V_VL term, so this case gives the same curve as case
            ' 0. The overflow-valve adjustment is applied only in case 0, so
            ' Ueberstromventiele_vorhanden has no effect here or in case 2.
            Case Is = 1 'mit thermischer Kopplung (normierter Durchfluss= 1)
                Dim Konstant_Durchfluss_Koef As Single = 1
                Ergebnisse.Januar = ((RL - V_i_h_soll) * Pow(Belastungsgrad.Januar, (1 / HK_EXP)) + V_i_h_soll) * Konstant_Durchfluss_Koef + V_VL.Januar * (1 - Konstant_Durchfluss_Koef)
                Ergebnisse.Februar = ((RL - V_i_h_soll) * Pow(Belastungsgrad.Februar, (1 / HK_EXP)) + V_i_h_soll) * Konstant_Durchfluss_Koef + V_VL.Februar * (1 - Konstant_Durchfluss_Koef)
                Ergebnisse.Maerz = ((RL - V_i_h_soll) * Pow(Belastungsgrad.Maerz, (1 / HK_EXP)) + V_i_h_soll) * Konstant_Durchfluss_Koef + V_VL.Maerz * (1 - Konstant_Durchfluss_Koef)
                Ergebnisse.April = ((RL - V_i_h_soll) * Pow(Belastungsgrad.April, (1 / HK_EXP)) + V_i_h_soll) * Konstant_Durchfluss_Koef + V_VL.April * (1 - Konstant_Durchfluss_Koef)
                Ergebnisse.Mai = ((RL - V_i_h_soll) * Pow(Belastungsgrad.Mai, (1 / HK_EXP)) + V_i_h_soll) * Konstant_Durchfluss_Koef + V_VL.Mai * (1 - Konstant_Durchfluss_Koef)
                Ergebnisse.Juni = ((RL - V_i_h_soll) * Pow(Belastungsgrad.Juni, (1 / HK_EXP)) + V_i_h_soll) * Konstant_Durchfluss_Koef + V_VL.Juni * (1 - Konstant_Durchfluss_Koef)
                Ergebnisse.Juli = ((RL - V_i_h_soll) * Pow(Belastungsgrad.Juli, (1 / HK_EXP)) + V_i_h_soll) * Konstant_Durchfluss_Koef + V_VL.Juli * (1 - Konstant_Durchfluss_Koef)
                Ergebnisse.August = ((RL - V_i_h_soll) * Pow(Belastungsgrad.August, (1 / HK_EXP)) + V_i_h_soll) * Konstant_Durchfluss_Koef + V_VL.August * (1 - Konstant_Durchfluss_Koef)
                Ergebnisse.September = ((RL - V_i_h_soll) * Pow(Belastungsgrad.September, (1 / HK_EXP)) + V_i_h_soll) * Konstant_Durchfluss_Koef + V_VL.September * (1 - Konstant_Durchfluss_Koef)
                Ergebnisse.Oktober = ((RL - V_i_h_soll) * Pow(Belastungsgrad.Oktober, (1 / HK_EXP)) + V_i_h_soll) * Konstant_Durchfluss_Koef + V_VL.Oktober * (1 - Konstant_Durchfluss_Koef)
                Ergebnisse.November = ((RL - V_i_h_soll) * Pow(Belastungsgrad.November, (1 / HK_EXP)) + V_i_h_soll) * Konstant_Durchfluss_Koef + V_VL.November * (1 - Konstant_Durchfluss_Koef)
                Ergebnisse.Dezember = ((RL - V_i_h_soll) * Pow(Belastungsgrad.Dezember, (1 / HK_EXP)) + V_i_h_soll) * Konstant_Durchfluss_Koef + V_VL.Dezember * (1 - Konstant_Durchfluss_Koef)
            ' The weighting blends 35 % of the curve value with 65 % of the flow temperature.
            ' Example: a curve value of 40.5 and a flow of 60 give 0.35 × 40.5 + 0.65 × 60 ≈ 53.2,
            ' so the return stays close to the flow.
            Case Is = 2 'Dezentrale Nachtspeicherheizung (normierter Durchfluss= 0,35)
                Dim Konstant_Durchfluss_Koef As Single = 0.35
                Ergebnisse.Januar = ((RL - V_i_h_soll) * Pow(Belastungsgrad.Januar, (1 / HK_EXP)) + V_i_h_soll) * Konstant_Durchfluss_Koef + V_VL.Januar * (1 - Konstant_Durchfluss_Koef)
                Ergebnisse.Februar = ((RL - V_i_h_soll) * Pow(Belastungsgrad.Februar, (1 / HK_EXP)) + V_i_h_soll) * Konstant_Durchfluss_Koef + V_VL.Februar * (1 - Konstant_Durchfluss_Koef)
                Ergebnisse.Maerz = ((RL - V_i_h_soll) * Pow(Belastungsgrad.Maerz, (1 / HK_EXP)) + V_i_h_soll) * Konstant_Durchfluss_Koef + V_VL.Maerz * (1 - Konstant_Durchfluss_Koef)
                Ergebnisse.April = ((RL - V_i_h_soll) * Pow(Belastungsgrad.April, (1 / HK_EXP)) + V_i_h_soll) * Konstant_Durchfluss_Koef + V_VL.April * (1 - Konstant_Durchfluss_Koef)
                Ergebnisse.Mai = ((RL - V_i_h_soll) * Pow(Belastungsgrad.Mai, (1 / HK_EXP)) + V_i_h_soll) * Konstant_Durchfluss_Koef + V_VL.Mai * (1 - Konstant_Durchfluss_Koef)
                Ergebnisse.Juni = ((RL - V_i_h_soll) * Pow(Belastungsgrad.Juni, (1 / HK_EXP)) + V_i_h_soll) * Konstant_Durchfluss_Koef + V_VL.Juni * (1 - Konstant_Durchfluss_Koef)
                Ergebnisse.Juli = ((RL - V_i_h_soll) * Pow(Belastungsgrad.Juli, (1 / HK_EXP)) + V_i_h_soll) * Konstant_Durchfluss_Koef + V_VL.Juli * (1 - Konstant_Durchfluss_Koef)
                Ergebnisse.August = ((RL - V_i_h_soll) * Pow(Belastungsgrad.August, (1 / HK_EXP)) + V_i_h_soll) * Konstant_Durchfluss_Koef + V_VL.August * (1 - Konstant_Durchfluss_Koef)
                Ergebnisse.September = ((RL - V_i_h_soll) * Pow(Belastungsgrad.September, (1 / HK_EXP)) + V_i_h_soll) * Konstant_Durchfluss_Koef + V_VL.September * (1 - Konstant_Durchfluss_Koef)
                Ergebnisse.Oktober = ((RL - V_i_h_soll) * Pow(Belastungsgrad.Oktober, (1 / HK_EXP)) + V_i_h_soll) * Konstant_Durchfluss_Koef + V_VL.Oktober * (1 - Konstant_Durchfluss_Koef)
                Ergebnisse.November = ((RL - V_i_h_soll) * Pow(Belastungsgrad.November, (1 / HK_EXP)) + V_i_h_soll) * Konstant_Durchfluss_Koef + V_VL.November * (1 - Konstant_Durchfluss_Koef)
                Ergebnisse.Dezember = ((RL - V_i_h_soll) * Pow(Belastungsgrad.Dezember, (1 / HK_EXP)) + V_i_h_soll) * Konstant_Durchfluss_Koef + V_VL.Dezember * (1 - Konstant_Durchfluss_Koef)
        End Select

        ' The caller gets one return temperature per month, ready to pair with the flow series in
        ' Berechnung_V_HK and Berechnung_V_HK_m.
        Return Ergebnisse
    End Function


    ''' <summary>
    ''' Uses the same load-ratio curve as the return calculation, but with the design flow
    ''' temperature VL (formula 60). Example with VL = 70, V_i_h_soll = 20, HK_EXP = 1.3 and a load
    ''' ratio of 0.5: 50 × 0.587 + 20 ≈ 49.3. At full load the result is VL, and at zero load it is
    ''' the setpoint.
    ''' </summary>
    Function Berechnung_V_VL_m(Belastungsgrad As VarErgebnisse, VL As Single, V_i_h_soll As Single, HK_EXP As Single) As VarErgebnisse
        Dim Ergebnisse As VarErgebnisse

        '               Formel (60)

        ' Vorlauftemperaturen
        Ergebnisse.Januar = (VL - V_i_h_soll) * Pow(Belastungsgrad.Januar, (1 / HK_EXP)) + V_i_h_soll
        ' The remaining months use the identical expression, so a change to the curve has to be
        ' made in all twelve lines here and in the matching lines of Berechnung_V_RL_m.
        Ergebnisse.Februar = (VL - V_i_h_soll) * Pow(Belastungsgrad.Februar, (1 / HK_EXP)) + V_i_h_soll
        Ergebnisse.Maerz = (VL - V_i_h_soll) * Pow(Belastungsgrad.Maerz, (1 / HK_EXP)) + V_i_h_soll
        Ergebnisse.April = (VL - V_i_h_soll) * Pow(Belastungsgrad.April, (1 / HK_EXP)) + V_i_h_soll
        Ergebnisse.Mai = (VL - V_i_h_soll) * Pow(Belastungsgrad.Mai, (1 / HK_EXP)) + V_i_h_soll
        Ergebnisse.Juni = (VL - V_i_h_soll) * Pow(Belastungsgrad.Juni, (1 / HK_EXP)) + V_i_h_soll
        Ergebnisse.Juli = (VL - V_i_h_soll) * Pow(Belastungsgrad.Juli, (1 / HK_EXP)) + V_i_h_soll
        Ergebnisse.August = (VL - V_i_h_soll) * Pow(Belastungsgrad.August, (1 / HK_EXP)) + V_i_h_soll
        Ergebnisse.September = (VL - V_i_h_soll) * Pow(Belastungsgrad.September, (1 / HK_EXP)) + V_i_h_soll
        Ergebnisse.Oktober = (VL - V_i_h_soll) * Pow(Belastungsgrad.Oktober, (1 / HK_EXP)) + V_i_h_soll
        Ergebnisse.November = (VL - V_i_h_soll) * Pow(Belastungsgrad.November, (1 / HK_EXP)) + V_i_h_soll
        Ergebnisse.Dezember = (VL - V_i_h_soll) * Pow(Belastungsgrad.Dezember, (1 / HK_EXP)) + V_i_h_soll


        ' This result is the V_VL argument that Berechnung_V_RL_m needs, so it has to exist before
        ' the return temperatures are computed.
        Return Ergebnisse
    End Function

    ''' <summary>
    ''' Gives the monthly spread between flow and return (formula 61). Example: 49.3 − 40.5 = 8.8.
    ''' The value is positive only while the flow exceeds the return; after the overflow or
    ''' storage-heater blending it shrinks toward zero.
    ''' </summary>
    Function Berechnung_V_HK(V_RL As VarErgebnisse, V_VL As VarErgebnisse) As VarErgebnisse
        Dim Ergebnisse As VarErgebnisse

        '               Formel (61)

        Ergebnisse.Januar = V_VL.Januar - V_RL.Januar
        Ergebnisse.Februar = V_VL.Februar - V_RL.Februar
        Ergebnisse.Maerz = V_VL.Maerz - V_RL.Maerz
        Ergebnisse.April = V_VL.April - V_RL.April
        Ergebnisse.Mai = V_VL.Mai - V_RL.Mai
        Ergebnisse.Juni = V_VL.Juni - V_RL.Juni
        Ergebnisse.Juli = V_VL.Juli - V_RL.Juli
        Ergebnisse.August = V_VL.August - V_RL.August
        Ergebnisse.September = V_VL.September - V_RL.September
        Ergebnisse.Oktober = V_VL.Oktober - V_RL.Oktober
        Ergebnisse.November = V_VL.November - V_RL.November
        Ergebnisse.Dezember = V_VL.Dezember - V_RL.Dezember

        ' If both inputs come from the same load ratios and no blending was applied, the result
        ' for each month equals (VL − RL) × load ratio^(1/HK_EXP).
        Return Ergebnisse
    End Function

    ''' <summary>
    ''' Gives the monthly arithmetic mean of flow and return. Example: 0.5 × (49.3 + 40.5) = 44.9.
    ''' When the return has been pulled toward the flow, this mean rises with it.
    ''' </summary>
    Function Berechnung_V_HK_m(V_RL As VarErgebnisse, V_VL As VarErgebnisse) As VarErgebnisse
        Dim Ergebnisse As VarErgebnisse

        '               Formel (57) in 5_2016

        Ergebnisse.Januar = 0.5 * (V_VL.Januar + V_RL.Januar)
        Ergebnisse.Februar = 0.5 * (V_VL.Februar + V_RL.Februar)
        Ergebnisse.Maerz = 0.5 * (V_VL.Maerz + V_RL.Maerz)
        Ergebnisse.April = 0.5 * (V_VL.April + V_RL.April)
        Ergebnisse.Mai = 0.5 * (V_VL.Mai + V_RL.Mai)
        Ergebnisse.Juni = 0.5 * (V_VL.Juni + V_RL.Juni)
        Ergebnisse.Juli = 0.5 * (V_VL.Juli + V_RL.Juli)
        Ergebnisse.August = 0.5 * (V_VL.August + V_RL.August)
        Ergebnisse.September = 0.5 * (V_VL.September + V_RL.September)
        Ergebnisse.Oktober = 0.5 * (V_VL.Oktober + V_RL.Oktober)
        Ergebnisse.November = 0.5 * (V_VL.November + V_RL.November)
        Ergebnisse.Dezember = 0.5 * (V_VL.Dezember + V_RL.Dezember)

        ' Nothing is clamped or checked, so NaN or extreme values from either input pass straight
        ' through into the monthly means.
        Return Ergebnisse
    End Function
#End Region

End Class
