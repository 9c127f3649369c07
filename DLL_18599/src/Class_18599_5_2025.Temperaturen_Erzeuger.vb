' Works out, month by month, how heavily the heat generator is loaded and which supply, return and
' heating-circuit temperatures go with that load, for either the normal use profile or the
' residential-unit (WE) profile. Berechnung_Temperaturen_Erzeuger computes each month's load
' ratio, limits it to 0..1 and stores it in DLL_Zone_Ergebnisse. It then passes that ratio, with
' the plant's design temperatures, the room set temperature and the exponent .n, to the supply and
' return helpers. The circuit helpers are called last, because they need both the supply and the
' return results. Berechnung_V_RL_m scales the design return temperature by the load ratio and
' mixes it with the supply temperature according to the network form.
Option Strict Off
Option Explicit On

Imports DLL_Structure
Partial Public Class Class_18599_5_2025

    ''' <summary>
    ''' Fills only the result fields of the profile chosen by Nutzung. Other fields in
    ''' DLL_Zone_Ergebnisse keep whatever earlier runs left in them.
    ''' </summary>
    Public Sub Berechnung_Temperaturen_Erzeuger(ByVal Nutzung As VarNutzung)

        ' Any exception is caught and shown as a message box. Fields assigned before the failure
        ' keep their new values, and the rest keep their old ones, so the results can end up half
        ' updated.
        Try
            With DLL_Zone_Ergebnisse
                ' Every month is divided by this single January peak load. If Q_h_max.Januar is
                ' 20000, the divisor for a month with 600 heating hours is 20 × 600 = 12000.
                Dim Q_H_Max_M As Single = DLL_Zone.Q_h_max.Januar / 1000 'in kW

                ' A VarNutzung value other than Nutz or WE matches no Case, so the method returns
                ' without computing anything.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        '####################  NUTZUNGSART NORMAL  ###########################################################
                        'Berechnung Belastungsgrad des Erzeugers
                        If (DLL_Zone.Heizzeit_Normal.Januar > 0) Then .Beta_h_g_Normal.Januar = ((.Q_h_b_Anteil_Normal.Januar + .Q_h_ce_Normal.Januar) * .f_hydr + .Q_h_d_Normal.Januar + .Q_h_s_Normal.Januar) / (Q_H_Max_M * DLL_Zone.Heizzeit_Normal.Januar) Else .Beta_h_g_Normal.Januar = 0
                        ' Load ratio per month: (Q_h_b_Anteil + Q_h_ce) × f_hydr + Q_h_d + Q_h_s,
                        ' divided by the peak load times that month's heating hours. Example:
                        ' (4000 + 200) × 1.02 + 300 + 100 = 4684, and 4684 / (20 × 600) ≈ 0.39. A
                        ' month with zero heating hours gets 0 instead of being divided by zero.
                        ' If the peak load itself is 0, Single division yields Infinity or NaN
                        ' rather than an error; the clamps below deal with both.
                        If (DLL_Zone.Heizzeit_Normal.Februar > 0) Then .Beta_h_g_Normal.Februar = ((.Q_h_b_Anteil_Normal.Februar + .Q_h_ce_Normal.Februar) * .f_hydr + .Q_h_d_Normal.Februar + .Q_h_s_Normal.Februar) / (Q_H_Max_M * DLL_Zone.Heizzeit_Normal.Februar) Else .Beta_h_g_Normal.Februar = 0
                        If (DLL_Zone.Heizzeit_Normal.Maerz > 0) Then .Beta_h_g_Normal.Maerz = ((.Q_h_b_Anteil_Normal.Maerz + .Q_h_ce_Normal.Maerz) * .f_hydr + .Q_h_d_Normal.Maerz + .Q_h_s_Normal.Maerz) / (Q_H_Max_M * DLL_Zone.Heizzeit_Normal.Maerz) Else .Beta_h_g_Normal.Maerz = 0
                        If (DLL_Zone.Heizzeit_Normal.April > 0) Then .Beta_h_g_Normal.April = ((.Q_h_b_Anteil_Normal.April + .Q_h_ce_Normal.April) * .f_hydr + .Q_h_d_Normal.April + .Q_h_s_Normal.April) / (Q_H_Max_M * DLL_Zone.Heizzeit_Normal.April) Else .Beta_h_g_Normal.April = 0
                        If (DLL_Zone.Heizzeit_Normal.Mai > 0) Then .Beta_h_g_Normal.Mai = ((.Q_h_b_Anteil_Normal.Mai + .Q_h_ce_Normal.Mai) * .f_hydr + .Q_h_d_Normal.Mai + .Q_h_s_Normal.Mai) / (Q_H_Max_M * DLL_Zone.Heizzeit_Normal.Mai) Else .Beta_h_g_Normal.Mai = 0
                        If (DLL_Zone.Heizzeit_Normal.Juni > 0) Then .Beta_h_g_Normal.Juni = ((.Q_h_b_Anteil_Normal.Juni + .Q_h_ce_Normal.Juni) * .f_hydr + .Q_h_d_Normal.Juni + .Q_h_s_Normal.Juni) / (Q_H_Max_M * DLL_Zone.Heizzeit_Normal.Juni) Else .Beta_h_g_Normal.Juni = 0
                        If (DLL_Zone.Heizzeit_Normal.Juli > 0) Then .Beta_h_g_Normal.Juli = ((.Q_h_b_Anteil_Normal.Juli + .Q_h_ce_Normal.Juli) * .f_hydr + .Q_h_d_Normal.Juli + .Q_h_s_Normal.Juli) / (Q_H_Max_M * DLL_Zone.Heizzeit_Normal.Juli) Else .Beta_h_g_Normal.Juli = 0
                        If (DLL_Zone.Heizzeit_Normal.August > 0) Then .Beta_h_g_Normal.August = ((.Q_h_b_Anteil_Normal.August + .Q_h_ce_Normal.August) * .f_hydr + .Q_h_d_Normal.August + .Q_h_s_Normal.August) / (Q_H_Max_M * DLL_Zone.Heizzeit_Normal.August) Else .Beta_h_g_Normal.August = 0
                        If (DLL_Zone.Heizzeit_Normal.September > 0) Then .Beta_h_g_Normal.September = ((.Q_h_b_Anteil_Normal.September + .Q_h_ce_Normal.September) * .f_hydr + .Q_h_d_Normal.September + .Q_h_s_Normal.September) / (Q_H_Max_M * DLL_Zone.Heizzeit_Normal.September) Else .Beta_h_g_Normal.September = 0
                        If (DLL_Zone.Heizzeit_Normal.Oktober > 0) Then .Beta_h_g_Normal.Oktober = ((.Q_h_b_Anteil_Normal.Oktober + .Q_h_ce_Normal.Oktober) * .f_hydr + .Q_h_d_Normal.Oktober + .Q_h_s_Normal.Oktober) / (Q_H_Max_M * DLL_Zone.Heizzeit_Normal.Oktober) Else .Beta_h_g_Normal.Oktober = 0
                        If (DLL_Zone.Heizzeit_Normal.November > 0) Then .Beta_h_g_Normal.November = ((.Q_h_b_Anteil_Normal.November + .Q_h_ce_Normal.November) * .f_hydr + .Q_h_d_Normal.November + .Q_h_s_Normal.November) / (Q_H_Max_M * DLL_Zone.Heizzeit_Normal.November) Else .Beta_h_g_Normal.November = 0
                        If (DLL_Zone.Heizzeit_Normal.Dezember > 0) Then .Beta_h_g_Normal.Dezember = ((.Q_h_b_Anteil_Normal.Dezember + .Q_h_ce_Normal.Dezember) * .f_hydr + .Q_h_d_Normal.Dezember + .Q_h_s_Normal.Dezember) / (Q_H_Max_M * DLL_Zone.Heizzeit_Normal.Dezember) Else .Beta_h_g_Normal.Dezember = 0
                        'Maximalwert Belastungsgrad
                        If (.Beta_h_g_Normal.Januar > 1) Then .Beta_h_g_Normal.Januar = 1
                        ' The upper clamp runs first. +Infinity, produced by a zero peak load with
                        ' a positive numerator, becomes 1 here. NaN fails the comparison and
                        ' passes through unchanged, to be caught by the lower clamp.
                        If (.Beta_h_g_Normal.Februar > 1) Then .Beta_h_g_Normal.Februar = 1
                        If (.Beta_h_g_Normal.Maerz > 1) Then .Beta_h_g_Normal.Maerz = 1
                        If (.Beta_h_g_Normal.April > 1) Then .Beta_h_g_Normal.April = 1
                        If (.Beta_h_g_Normal.Mai > 1) Then .Beta_h_g_Normal.Mai = 1
                        If (.Beta_h_g_Normal.Juni > 1) Then .Beta_h_g_Normal.Juni = 1
                        If (.Beta_h_g_Normal.Juli > 1) Then .Beta_h_g_Normal.Juli = 1
                        If (.Beta_h_g_Normal.August > 1) Then .Beta_h_g_Normal.August = 1
                        If (.Beta_h_g_Normal.September > 1) Then .Beta_h_g_Normal.September = 1
                        If (.Beta_h_g_Normal.Oktober > 1) Then .Beta_h_g_Normal.Oktober = 1
                        If (.Beta_h_g_Normal.November > 1) Then .Beta_h_g_Normal.November = 1
                        If (.Beta_h_g_Normal.Dezember > 1) Then .Beta_h_g_Normal.Dezember = 1
                        'Minimalwert Belastungsgrad: 0--------------------------------------------------------------------------
                        If Not (.Beta_h_g_Normal.Januar >= 0) Then .Beta_h_g_Normal.Januar = 0
                        ' The test is written as Not (x >= 0) rather than x < 0 so that NaN, for
                        ' which every comparison is False, is also reset to 0, together with
                        ' negative values and -Infinity. The supply and return formulas raise this
                        ' ratio to the power 1/n, so it has to stay within 0..1 before those
                        ' calls. A negative base with a fractional exponent would give NaN.
                        If Not (.Beta_h_g_Normal.Februar >= 0) Then .Beta_h_g_Normal.Februar = 0
                        If Not (.Beta_h_g_Normal.Maerz >= 0) Then .Beta_h_g_Normal.Maerz = 0
                        If Not (.Beta_h_g_Normal.April >= 0) Then .Beta_h_g_Normal.April = 0
                        If Not (.Beta_h_g_Normal.Mai >= 0) Then .Beta_h_g_Normal.Mai = 0
                        If Not (.Beta_h_g_Normal.Juni >= 0) Then .Beta_h_g_Normal.Juni = 0
                        If Not (.Beta_h_g_Normal.Juli >= 0) Then .Beta_h_g_Normal.Juli = 0
                        If Not (.Beta_h_g_Normal.August >= 0) Then .Beta_h_g_Normal.August = 0
                        If Not (.Beta_h_g_Normal.September >= 0) Then .Beta_h_g_Normal.September = 0
                        If Not (.Beta_h_g_Normal.Oktober >= 0) Then .Beta_h_g_Normal.Oktober = 0
                        If Not (.Beta_h_g_Normal.November >= 0) Then .Beta_h_g_Normal.November = 0
                        ' Once this line has run, every month of Beta_h_g_Normal lies in 0..1. The
                        ' supply temperature is computed next, and it must come before the return
                        ' calculation, because the return call takes .V_VL_m_g_Normal as an input.
                        If Not (.Beta_h_g_Normal.Dezember >= 0) Then .Beta_h_g_Normal.Dezember = 0

                        '####################  VL  ####################################################
                        .V_VL_m_g_Normal = Berechnung_V_VL_m(.Beta_h_g_Normal, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung, .n)

                        '####################  RL  ####################################################
                        .V_RL_m_g_Normal = Berechnung_V_RL_m(.Beta_h_g_Normal, DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur, DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung, .n, DLL_Zone.Heizung(DLL_Anlagennummer).Netzform, .V_VL_m_g_Normal, DLL_Zone.Heizung(DLL_Anlagennummer).Ueberstromventiele_vorhanden)

                        '####################  Heizkreis  --> Sonderfaktor_D wird in der Berechnung Rohrnetzverluste mit dem neuen HK_Temperaturen ermittelt #####################################################
                        .V_HK_g_Normal = Berechnung_V_HK(.V_RL_m_g_Normal, .V_VL_m_g_Normal)

                        '####################  Heizkreis mittlere Temperatur ###################################################
                        .V_HK_m_g_Normal = Berechnung_V_HK_m(.V_RL_m_g_Normal, .V_VL_m_g_Normal)

                    ' Same sequence as the normal profile, but on the _WE fields: WE heating hours
                    ' and loads, the WE room set temperature, and the V_*_WE targets. The January
                    ' peak load and the plant data taken from DLL_Zone.Heizung(DLL_Anlagennummer)
                    ' are shared by both profiles.
                    Case VarNutzung.WE
                        '####################  NUTZUNGSART WOHNEINHEIT  ###########################################################
                        'Berechnung Belastungsgrad des Erzeugers--------------------------------------------------------------
                        If (DLL_Zone.Heizzeit_WE.Januar > 0) Then .Beta_h_g_WE.Januar = ((.Q_h_b_Anteil_WE.Januar + .Q_h_ce_WE.Januar) * .f_hydr + .Q_h_d_WE.Januar + .Q_h_s_WE.Januar) / (Q_H_Max_M * DLL_Zone.Heizzeit_WE.Januar) Else .Beta_h_g_WE.Januar = 0
                        ' The WE load ratio uses the same formula and the same zero-hours guard,
                        ' with Heizzeit_WE as the hours. A month without WE heating hours
                        ' therefore ends up at ratio 0.
                        If (DLL_Zone.Heizzeit_WE.Februar > 0) Then .Beta_h_g_WE.Februar = ((.Q_h_b_Anteil_WE.Februar + .Q_h_ce_WE.Februar) * .f_hydr + .Q_h_d_WE.Februar + .Q_h_s_WE.Februar) / (Q_H_Max_M * DLL_Zone.Heizzeit_WE.Februar) Else .Beta_h_g_WE.Februar = 0
                        If (DLL_Zone.Heizzeit_WE.Maerz > 0) Then .Beta_h_g_WE.Maerz = ((.Q_h_b_Anteil_WE.Maerz + .Q_h_ce_WE.Maerz) * .f_hydr + .Q_h_d_WE.Maerz + .Q_h_s_WE.Maerz) / (Q_H_Max_M * DLL_Zone.Heizzeit_WE.Maerz) Else .Beta_h_g_WE.Maerz = 0
                        If (DLL_Zone.Heizzeit_WE.April > 0) Then .Beta_h_g_WE.April = ((.Q_h_b_Anteil_WE.April + .Q_h_ce_WE.April) * .f_hydr + .Q_h_d_WE.April + .Q_h_s_WE.April) / (Q_H_Max_M * DLL_Zone.Heizzeit_WE.April) Else .Beta_h_g_WE.April = 0
                        If (DLL_Zone.Heizzeit_WE.Mai > 0) Then .Beta_h_g_WE.Mai = ((.Q_h_b_Anteil_WE.Mai + .Q_h_ce_WE.Mai) * .f_hydr + .Q_h_d_WE.Mai + .Q_h_s_WE.Mai) / (Q_H_Max_M * DLL_Zone.Heizzeit_WE.Mai) Else .Beta_h_g_WE.Mai = 0
                        If (DLL_Zone.Heizzeit_WE.Juni > 0) Then .Beta_h_g_WE.Juni = ((.Q_h_b_Anteil_WE.Juni + .Q_h_ce_WE.Juni) * .f_hydr + .Q_h_d_WE.Juni + .Q_h_s_WE.Juni) / (Q_H_Max_M * DLL_Zone.Heizzeit_WE.Juni) Else .Beta_h_g_WE.Juni = 0
                        If (DLL_Zone.Heizzeit_WE.Juli > 0) Then .Beta_h_g_WE.Juli = ((.Q_h_b_Anteil_WE.Juli + .Q_h_ce_WE.Juli) * .f_hydr + .Q_h_d_WE.Juli + .Q_h_s_WE.Juli) / (Q_H_Max_M * DLL_Zone.Heizzeit_WE.Juli) Else .Beta_h_g_WE.Juli = 0
                        If (DLL_Zone.Heizzeit_WE.August > 0) Then .Beta_h_g_WE.August = ((.Q_h_b_Anteil_WE.August + .Q_h_ce_WE.August) * .f_hydr + .Q_h_d_WE.August + .Q_h_s_WE.August) / (Q_H_Max_M * DLL_Zone.Heizzeit_WE.August) Else .Beta_h_g_WE.August = 0
                        If (DLL_Zone.Heizzeit_WE.September > 0) Then .Beta_h_g_WE.September = ((.Q_h_b_Anteil_WE.September + .Q_h_ce_WE.September) * .f_hydr + .Q_h_d_WE.September + .Q_h_s_WE.September) / (Q_H_Max_M * DLL_Zone.Heizzeit_WE.September) Else .Beta_h_g_WE.September = 0
                        If (DLL_Zone.Heizzeit_WE.Oktober > 0) Then .Beta_h_g_WE.Oktober = ((.Q_h_b_Anteil_WE.Oktober + .Q_h_ce_WE.Oktober) * .f_hydr + .Q_h_d_WE.Oktober + .Q_h_s_WE.Oktober) / (Q_H_Max_M * DLL_Zone.Heizzeit_WE.Oktober) Else .Beta_h_g_WE.Oktober = 0
                        If (DLL_Zone.Heizzeit_WE.November > 0) Then .Beta_h_g_WE.November = ((.Q_h_b_Anteil_WE.November + .Q_h_ce_WE.November) * .f_hydr + .Q_h_d_WE.November + .Q_h_s_WE.November) / (Q_H_Max_M * DLL_Zone.Heizzeit_WE.November) Else .Beta_h_g_WE.November = 0
                        If (DLL_Zone.Heizzeit_WE.Dezember > 0) Then .Beta_h_g_WE.Dezember = ((.Q_h_b_Anteil_WE.Dezember + .Q_h_ce_WE.Dezember) * .f_hydr + .Q_h_d_WE.Dezember + .Q_h_s_WE.Dezember) / (Q_H_Max_M * DLL_Zone.Heizzeit_WE.Dezember) Else .Beta_h_g_WE.Dezember = 0
                        'Maximalwert Belastungsgrad 1
                        If (.Beta_h_g_WE.Januar > 1) Then .Beta_h_g_WE.Januar = 1
                        ' As in the normal branch, clamp to 1 first; NaN is left for the lower
                        ' clamp.
                        If (.Beta_h_g_WE.Februar > 1) Then .Beta_h_g_WE.Februar = 1
                        If (.Beta_h_g_WE.Maerz > 1) Then .Beta_h_g_WE.Maerz = 1
                        If (.Beta_h_g_WE.April > 1) Then .Beta_h_g_WE.April = 1
                        If (.Beta_h_g_WE.Mai > 1) Then .Beta_h_g_WE.Mai = 1
                        If (.Beta_h_g_WE.Juni > 1) Then .Beta_h_g_WE.Juni = 1
                        If (.Beta_h_g_WE.Juli > 1) Then .Beta_h_g_WE.Juli = 1
                        If (.Beta_h_g_WE.August > 1) Then .Beta_h_g_WE.August = 1
                        If (.Beta_h_g_WE.September > 1) Then .Beta_h_g_WE.September = 1
                        If (.Beta_h_g_WE.Oktober > 1) Then .Beta_h_g_WE.Oktober = 1
                        If (.Beta_h_g_WE.November > 1) Then .Beta_h_g_WE.November = 1
                        If (.Beta_h_g_WE.Dezember > 1) Then .Beta_h_g_WE.Dezember = 1
                        'Minimalwert Belastungsgrad: 0--------------------------------------------------------------------------
                        If Not (.Beta_h_g_WE.Januar >= 0) Then .Beta_h_g_WE.Januar = 0
                        ' The lower clamp also turns NaN into 0, so the WE supply and return
                        ' calculations that follow get a base they can raise to a fractional
                        ' power.
                        If Not (.Beta_h_g_WE.Februar >= 0) Then .Beta_h_g_WE.Februar = 0
                        If Not (.Beta_h_g_WE.Maerz >= 0) Then .Beta_h_g_WE.Maerz = 0
                        If Not (.Beta_h_g_WE.April >= 0) Then .Beta_h_g_WE.April = 0
                        If Not (.Beta_h_g_WE.Mai >= 0) Then .Beta_h_g_WE.Mai = 0
                        If Not (.Beta_h_g_WE.Juni >= 0) Then .Beta_h_g_WE.Juni = 0
                        If Not (.Beta_h_g_WE.Juli >= 0) Then .Beta_h_g_WE.Juli = 0
                        If Not (.Beta_h_g_WE.August >= 0) Then .Beta_h_g_WE.August = 0
                        If Not (.Beta_h_g_WE.September >= 0) Then .Beta_h_g_WE.September = 0
                        If Not (.Beta_h_g_WE.Oktober >= 0) Then .Beta_h_g_WE.Oktober = 0
                        If Not (.Beta_h_g_WE.November >= 0) Then .Beta_h_g_WE.November = 0
                        ' After this line every WE month is within 0..1. The WE supply temperature
                        ' has to be computed before the WE return call, which reads .V_VL_m_g_WE.
                        If Not (.Beta_h_g_WE.Dezember >= 0) Then .Beta_h_g_WE.Dezember = 0

                        '####################  VL  ####################################################
                        .V_VL_m_g_WE = Berechnung_V_VL_m(.Beta_h_g_WE, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung, .n)

                        '####################  RL  ####################################################
                        .V_RL_m_g_WE = Berechnung_V_RL_m(.Beta_h_g_WE, DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur, DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung, .n, DLL_Zone.Heizung(DLL_Anlagennummer).Netzform, .V_VL_m_g_WE, DLL_Zone.Heizung(DLL_Anlagennummer).Ueberstromventiele_vorhanden)

                        '####################  Heizkreis  --> Sonderfaktor_D wird in der Berechnung Rohrnetzverluste mit dem neuen HK_Temperaturen ermittelt #####################################################
                        .V_HK_g_WE = Berechnung_V_HK(.V_RL_m_g_WE, .V_VL_m_g_WE)

                        '####################  Heizkreis mittlere Temperatur ###################################################
                        .V_HK_m_g_WE = Berechnung_V_HK_m(.V_RL_m_g_WE, .V_VL_m_g_WE)

                End Select

            End With

        Catch ex As Exception
            ' The message shows both the exception text and the stack trace joined by a hyphen.
            ' Execution then continues after the Try, and no value is returned to the caller.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Returns a monthly return temperature. RL is the design return temperature, V_i_h_soll the
    ''' room set temperature, HK_EXP the heating-circuit exponent, and Netz a network-form code: 0,
    ''' 1 or 2. V_VL holds the monthly supply temperatures and is only used by codes 1 and 2.
    ''' Belastungsgrad should already be limited to 0..1.
    ''' </summary>
    Public Function Berechnung_V_RL_m(ByVal Belastungsgrad As Class_Structure.VarErgebnisse, ByVal RL As Single, ByVal V_i_h_soll As Single, ByVal HK_EXP As Single, ByVal Netz As Single, ByVal V_VL As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        ' The results are written straight into the function's return variable, one month at a
        ' time.
        With Berechnung_V_RL_m
            ' Netz is a Single compared with the whole numbers 0, 1 and 2. Any other value,
            ' fractional ones included, matches no Case, so no month is assigned.
            Select Case Netz
                Case 0
                    ' Scales the design temperature difference above room temperature by the ratio
                    ' to the power 1/HK_EXP. A ratio of 0 gives the room set temperature, and 1
                    ' gives RL. Example: RL = 55, room = 20, ratio 0.5, exponent 1.3. Then
                    ' 0.5^(1/1.3) ≈ 0.587, 35 × 0.587 ≈ 20.5, and the result is 40.5.
                    .Januar = (RL - V_i_h_soll) * (Belastungsgrad.Januar ^ (1 / HK_EXP)) + V_i_h_soll
                    .Februar = (RL - V_i_h_soll) * (Belastungsgrad.Februar ^ (1 / HK_EXP)) + V_i_h_soll
                    .Maerz = (RL - V_i_h_soll) * (Belastungsgrad.Maerz ^ (1 / HK_EXP)) + V_i_h_soll
                    .April = (RL - V_i_h_soll) * (Belastungsgrad.April ^ (1 / HK_EXP)) + V_i_h_soll
                    .Mai = (RL - V_i_h_soll) * (Belastungsgrad.Mai ^ (1 / HK_EXP)) + V_i_h_soll
                    .Juni = (RL - V_i_h_soll) * (Belastungsgrad.Juni ^ (1 / HK_EXP)) + V_i_h_soll
                    .Juli = (RL - V_i_h_soll) * (Belastungsgrad.Juli ^ (1 / HK_EXP)) + V_i_h_soll
                    .August = (RL - V_i_h_soll) * (Belastungsgrad.August ^ (1 / HK_EXP)) + V_i_h_soll
                    .September = (RL - V_i_h_soll) * (Belastungsgrad.September ^ (1 / HK_EXP)) + V_i_h_soll
                    .Oktober = (RL - V_i_h_soll) * (Belastungsgrad.Oktober ^ (1 / HK_EXP)) + V_i_h_soll
                    .November = (RL - V_i_h_soll) * (Belastungsgrad.November ^ (1 / HK_EXP)) + V_i_h_soll
                    .Dezember = (RL - V_i_h_soll) * (Belastungsgrad.Dezember ^ (1 / HK_EXP)) + V_i_h_soll

                ' Code 1 uses the mixing form with a weight of 1. The supply term is multiplied by
                ' 1 − 1 = 0, so the result equals the code 0 value.
                Case 1
                    ' Share of the scaled return temperature in the mix. The remainder, 1 minus
                    ' this value, is taken from the supply temperature of the same month.
                    Dim Uebernahme_Rohrnetzverluste As Single = 1
                    ' Weighted mix of the scaled return temperature and the month's supply
                    ' temperature. With a weight of 1 the V_VL value has no effect.
                    .Januar = ((RL - V_i_h_soll) * (Belastungsgrad.Januar ^ (1 / HK_EXP)) + V_i_h_soll) * Uebernahme_Rohrnetzverluste + V_VL.Januar * (1 - Uebernahme_Rohrnetzverluste)
                    .Februar = ((RL - V_i_h_soll) * (Belastungsgrad.Februar ^ (1 / HK_EXP)) + V_i_h_soll) * Uebernahme_Rohrnetzverluste + V_VL.Februar * (1 - Uebernahme_Rohrnetzverluste)
                    .Maerz = ((RL - V_i_h_soll) * (Belastungsgrad.Maerz ^ (1 / HK_EXP)) + V_i_h_soll) * Uebernahme_Rohrnetzverluste + V_VL.Maerz * (1 - Uebernahme_Rohrnetzverluste)
                    .April = ((RL - V_i_h_soll) * (Belastungsgrad.April ^ (1 / HK_EXP)) + V_i_h_soll) * Uebernahme_Rohrnetzverluste + V_VL.April * (1 - Uebernahme_Rohrnetzverluste)
                    .Mai = ((RL - V_i_h_soll) * (Belastungsgrad.Mai ^ (1 / HK_EXP)) + V_i_h_soll) * Uebernahme_Rohrnetzverluste + V_VL.Mai * (1 - Uebernahme_Rohrnetzverluste)
                    .Juni = ((RL - V_i_h_soll) * (Belastungsgrad.Juni ^ (1 / HK_EXP)) + V_i_h_soll) * Uebernahme_Rohrnetzverluste + V_VL.Juni * (1 - Uebernahme_Rohrnetzverluste)
                    .Juli = ((RL - V_i_h_soll) * (Belastungsgrad.Juli ^ (1 / HK_EXP)) + V_i_h_soll) * Uebernahme_Rohrnetzverluste + V_VL.Juli * (1 - Uebernahme_Rohrnetzverluste)
                    .August = ((RL - V_i_h_soll) * (Belastungsgrad.August ^ (1 / HK_EXP)) + V_i_h_soll) * Uebernahme_Rohrnetzverluste + V_VL.August * (1 - Uebernahme_Rohrnetzverluste)
                    .September = ((RL - V_i_h_soll) * (Belastungsgrad.September ^ (1 / HK_EXP)) + V_i_h_soll) * Uebernahme_Rohrnetzverluste + V_VL.September * (1 - Uebernahme_Rohrnetzverluste)
                    .Oktober = ((RL - V_i_h_soll) * (Belastungsgrad.Oktober ^ (1 / HK_EXP)) + V_i_h_soll) * Uebernahme_Rohrnetzverluste + V_VL.Oktober * (1 - Uebernahme_Rohrnetzverluste)
                    .November = ((RL - V_i_h_soll) * (Belastungsgrad.November ^ (1 / HK_EXP)) + V_i_h_soll) * Uebernahme_Rohrnetzverluste + V_VL.November * (1 - Uebernahme_Rohrnetzverluste)
                    .Dezember = ((RL - V_i_h_soll) * (Belastungsgrad.Dezember ^ (1 / HK_EXP)) + V_i_h_soll) * Uebernahme_Rohrnetzverluste + V_VL.Dezember * (1 - Uebernahme_Rohrnetzverluste)
                ' Code 2 gives only 35 % of the weight to the scaled return temperature and 65 %
                ' to the supply temperature, which pulls the return value toward the supply value.
                Case 2
                    ' Declared again inside this Case, separate from the variable in Case 1. Each
                    ' Case block has its own scope, so reusing the name here does not clash.
                    Dim Uebernahme_Rohrnetzverluste As Single = 0.35
                    ' Example with the numbers from code 0 and a supply temperature of 60: 0.35 ×
                    ' 40.5 + 0.65 × 60 ≈ 14.2 + 39.0 = 53.2. So for code 2 the return temperature
                    ' always lies between the scaled value and the supply temperature.
                    .Januar = ((RL - V_i_h_soll) * (Belastungsgrad.Januar ^ (1 / HK_EXP)) + V_i_h_soll) * Uebernahme_Rohrnetzverluste + V_VL.Januar * (1 - Uebernahme_Rohrnetzverluste)
                    .Februar = ((RL - V_i_h_soll) * (Belastungsgrad.Februar ^ (1 / HK_EXP)) + V_i_h_soll) * Uebernahme_Rohrnetzverluste + V_VL.Februar * (1 - Uebernahme_Rohrnetzverluste)
                    .Maerz = ((RL - V_i_h_soll) * (Belastungsgrad.Maerz ^ (1 / HK_EXP)) + V_i_h_soll) * Uebernahme_Rohrnetzverluste + V_VL.Maerz * (1 - Uebernahme_Rohrnetzverluste)
                    .April = ((RL - V_i_h_soll) * (Belastungsgrad.April ^ (1 / HK_EXP)) + V_i_h_soll) * Uebernahme_Rohrnetzverluste + V_VL.April * (1 - Uebernahme_Rohrnetzverluste)
                    .Mai = ((RL - V_i_h_soll) * (Belastungsgrad.Mai ^ (1 / HK_EXP)) + V_i_h_soll) * Uebernahme_Rohrnetzverluste + V_VL.Mai * (1 - Uebernahme_Rohrnetzverluste)
                    .Juni = ((RL - V_i_h_soll) * (Belastungsgrad.Juni ^ (1 / HK_EXP)) + V_i_h_soll) * Uebernahme_Rohrnetzverluste + V_VL.Juni * (1 - Uebernahme_Rohrnetzverluste)
                    .Juli = ((RL - V_i_h_soll) * (Belastungsgrad.Juli ^ (1 / HK_EXP)) + V_i_h_soll) * Uebernahme_Rohrnetzverluste + V_VL.Juli * (1 - Uebernahme_Rohrnetzverluste)
                    .August = ((RL - V_i_h_soll) * (Belastungsgrad.August ^ (1 / HK_EXP)) + V_i_h_soll) * Uebernahme_Rohrnetzverluste + V_VL.August * (1 - Uebernahme_Rohrnetzverluste)
                    .September = ((RL - V_i_h_soll) * (Belastungsgrad.September ^ (1 / HK_EXP)) + V_i_h_soll) * Uebernahme_Rohrnetzverluste + V_VL.September * (1 - Uebernahme_Rohrnetzverluste)
                    .Oktober = ((RL - V_i_h_soll) * (Belastungsgrad.Oktober ^ (1 / HK_EXP)) + V_i_h_soll) * Uebernahme_Rohrnetzverluste + V_VL.Oktober * (1 - Uebernahme_Rohrnetzverluste)
                    .November = ((RL - V_i_h_soll) * (Belastungsgrad.November ^ (1 / HK_EXP)) + V_i_h_soll) * Uebernahme_Rohrnetzverluste + V_VL.November * (1 - Uebernahme_Rohrnetzverluste)
                    ' A month's supply temperature counts here only as far as it is filled in
                    ' V_VL. If that month was never assigned, the 65 % share mixes in whatever
                    ' default value it holds.
                    .Dezember = ((RL - V_i_h_soll) * (Belastungsgrad.Dezember ^ (1 / HK_EXP)) + V_i_h_soll) * Uebernahme_Rohrnetzverluste + V_VL.Dezember * (1 - Uebernahme_Rohrnetzverluste)

            End Select
        End With
    End Function

End Class
