' Computes, for the heating system selected by DLL_Anlagennummer, the monthly load ratio of the
' heat generator for one usage variant, either Nutz or WE, and from it the monthly mean flow and
' return temperatures plus two heating-circuit values. The inputs are energy quantities from
' DLL_Zone_Ergebnisse and heating times, peak load, system data and room setpoints from DLL_Zone.
' The ratio is clipped to [0, 1] and passed to the temperature functions, and every result is
' written back into DLL_Zone_Ergebnisse. The order matters: the flow temperature must exist before
' the return-temperature call, and the circuit values need both. Berechnung_V_RL_m blends a
' power-law return temperature with the flow temperature, weighted by network form.
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_5_2014

    ''' <summary>
    ''' Runs only the branch for the requested usage, so Nutz and WE results are filled by separate
    ''' calls. Every month is computed at once, and each result overwrites the earlier value of the
    ''' same field. For any other VarNutzung value nothing is written.
    ''' </summary>
    Public Sub Berechnung_Temperaturen_Erzeuger(ByVal Nutzung As VarNutzung)
        ' Any exception during the calculation is reported by a message box, and the sub then
        ' returns normally. Fields assigned before the failure keep their new values, and the rest
        ' keep their old ones.
        Try
            ' Every member with a leading dot reads from or writes to the zone result object.
            ' Values without a dot come from DLL_Zone.
            With DLL_Zone_Ergebnisse
                ' Only the January value of Q_h_max is used, and it is divided by 1000, so every
                ' month is measured against the same peak load. If Q_h_max is zero, the division
                ' in the ratio lines gives Infinity or NaN, and the two clipping passes below
                ' handle those values.
                Dim Q_h_max_kW As Single = DLL_Zone.Q_h_max.Januar / 1000
                ' Each branch follows the same steps for its own set of fields: compute the ratio,
                ' cap it at 1, floor it at 0, then derive the temperatures. A change to one branch
                ' normally needs the same change in the other.
                Select Case Nutzung
                    ' Uses the normal-usage heating times, energy quantities and room setpoint.
                    Case VarNutzung.Nutz
                        ' The load ratio is the generator's heat output divided by peak load times
                        ' heating time. The first two quantities are scaled by f_hydr and the last
                        ' two are added unscaled. Example: (1000 + 0) * 1.02 + 50 + 30 = 1100,
                        ' with Q_h_max_kW = 10 and Heizzeit = 220, gives 1100 / 2200 = 0.5. A
                        ' month with no heating time gets 0 and is never divided.
                        If DLL_Zone.Heizzeit_Normal.Januar > 0 Then .Beta_h_g_Normal.Januar = ((.Q_h_b_Anteil_Normal.Januar + .Q_h_ce_Normal.Januar) * .f_hydr + .Q_h_d_Normal.Januar + .Q_h_s_Normal.Januar) / (Q_h_max_kW * DLL_Zone.Heizzeit_Normal.Januar) Else .Beta_h_g_Normal.Januar = 0
                        If DLL_Zone.Heizzeit_Normal.Februar > 0 Then .Beta_h_g_Normal.Februar = ((.Q_h_b_Anteil_Normal.Februar + .Q_h_ce_Normal.Februar) * .f_hydr + .Q_h_d_Normal.Februar + .Q_h_s_Normal.Februar) / (Q_h_max_kW * DLL_Zone.Heizzeit_Normal.Februar) Else .Beta_h_g_Normal.Februar = 0
                        If DLL_Zone.Heizzeit_Normal.Maerz > 0 Then .Beta_h_g_Normal.Maerz = ((.Q_h_b_Anteil_Normal.Maerz + .Q_h_ce_Normal.Maerz) * .f_hydr + .Q_h_d_Normal.Maerz + .Q_h_s_Normal.Maerz) / (Q_h_max_kW * DLL_Zone.Heizzeit_Normal.Maerz) Else .Beta_h_g_Normal.Maerz = 0
                        If DLL_Zone.Heizzeit_Normal.April > 0 Then .Beta_h_g_Normal.April = ((.Q_h_b_Anteil_Normal.April + .Q_h_ce_Normal.April) * .f_hydr + .Q_h_d_Normal.April + .Q_h_s_Normal.April) / (Q_h_max_kW * DLL_Zone.Heizzeit_Normal.April) Else .Beta_h_g_Normal.April = 0
                        If DLL_Zone.Heizzeit_Normal.Mai > 0 Then .Beta_h_g_Normal.Mai = ((.Q_h_b_Anteil_Normal.Mai + .Q_h_ce_Normal.Mai) * .f_hydr + .Q_h_d_Normal.Mai + .Q_h_s_Normal.Mai) / (Q_h_max_kW * DLL_Zone.Heizzeit_Normal.Mai) Else .Beta_h_g_Normal.Mai = 0
                        If DLL_Zone.Heizzeit_Normal.Juni > 0 Then .Beta_h_g_Normal.Juni = ((.Q_h_b_Anteil_Normal.Juni + .Q_h_ce_Normal.Juni) * .f_hydr + .Q_h_d_Normal.Juni + .Q_h_s_Normal.Juni) / (Q_h_max_kW * DLL_Zone.Heizzeit_Normal.Juni) Else .Beta_h_g_Normal.Juni = 0
                        If DLL_Zone.Heizzeit_Normal.Juli > 0 Then .Beta_h_g_Normal.Juli = ((.Q_h_b_Anteil_Normal.Juli + .Q_h_ce_Normal.Juli) * .f_hydr + .Q_h_d_Normal.Juli + .Q_h_s_Normal.Juli) / (Q_h_max_kW * DLL_Zone.Heizzeit_Normal.Juli) Else .Beta_h_g_Normal.Juli = 0
                        If DLL_Zone.Heizzeit_Normal.August > 0 Then .Beta_h_g_Normal.August = ((.Q_h_b_Anteil_Normal.August + .Q_h_ce_Normal.August) * .f_hydr + .Q_h_d_Normal.August + .Q_h_s_Normal.August) / (Q_h_max_kW * DLL_Zone.Heizzeit_Normal.August) Else .Beta_h_g_Normal.August = 0
                        If DLL_Zone.Heizzeit_Normal.September > 0 Then .Beta_h_g_Normal.September = ((.Q_h_b_Anteil_Normal.September + .Q_h_ce_Normal.September) * .f_hydr + .Q_h_d_Normal.September + .Q_h_s_Normal.September) / (Q_h_max_kW * DLL_Zone.Heizzeit_Normal.September) Else .Beta_h_g_Normal.September = 0
                        If DLL_Zone.Heizzeit_Normal.Oktober > 0 Then .Beta_h_g_Normal.Oktober = ((.Q_h_b_Anteil_Normal.Oktober + .Q_h_ce_Normal.Oktober) * .f_hydr + .Q_h_d_Normal.Oktober + .Q_h_s_Normal.Oktober) / (Q_h_max_kW * DLL_Zone.Heizzeit_Normal.Oktober) Else .Beta_h_g_Normal.Oktober = 0
                        If DLL_Zone.Heizzeit_Normal.November > 0 Then .Beta_h_g_Normal.November = ((.Q_h_b_Anteil_Normal.November + .Q_h_ce_Normal.November) * .f_hydr + .Q_h_d_Normal.November + .Q_h_s_Normal.November) / (Q_h_max_kW * DLL_Zone.Heizzeit_Normal.November) Else .Beta_h_g_Normal.November = 0
                        If DLL_Zone.Heizzeit_Normal.Dezember > 0 Then .Beta_h_g_Normal.Dezember = ((.Q_h_b_Anteil_Normal.Dezember + .Q_h_ce_Normal.Dezember) * .f_hydr + .Q_h_d_Normal.Dezember + .Q_h_s_Normal.Dezember) / (Q_h_max_kW * DLL_Zone.Heizzeit_Normal.Dezember) Else .Beta_h_g_Normal.Dezember = 0

                        ' Caps the ratio at 1. This also turns the +Infinity from a positive
                        ' numerator over a zero peak load into 1. The cap runs before the floor,
                        ' and NaN passes this test unchanged.
                        If .Beta_h_g_Normal.Januar > 1 Then .Beta_h_g_Normal.Januar = 1
                        If .Beta_h_g_Normal.Februar > 1 Then .Beta_h_g_Normal.Februar = 1
                        If .Beta_h_g_Normal.Maerz > 1 Then .Beta_h_g_Normal.Maerz = 1
                        If .Beta_h_g_Normal.April > 1 Then .Beta_h_g_Normal.April = 1
                        If .Beta_h_g_Normal.Mai > 1 Then .Beta_h_g_Normal.Mai = 1
                        If .Beta_h_g_Normal.Juni > 1 Then .Beta_h_g_Normal.Juni = 1
                        If .Beta_h_g_Normal.Juli > 1 Then .Beta_h_g_Normal.Juli = 1
                        If .Beta_h_g_Normal.August > 1 Then .Beta_h_g_Normal.August = 1
                        If .Beta_h_g_Normal.September > 1 Then .Beta_h_g_Normal.September = 1
                        If .Beta_h_g_Normal.Oktober > 1 Then .Beta_h_g_Normal.Oktober = 1
                        If .Beta_h_g_Normal.November > 1 Then .Beta_h_g_Normal.November = 1
                        If .Beta_h_g_Normal.Dezember > 1 Then .Beta_h_g_Normal.Dezember = 1

                        ' Floors the ratio at 0, which also catches negative Infinity and the NaN
                        ' of a zone without heating load (0 / 0). The ratio now lies in [0, 1].
                        ' That keeps Belastungsgrad ^ (1 / n) between 0 and 1 in the temperature
                        ' functions.
                        If Not (.Beta_h_g_Normal.Januar >= 0) Then .Beta_h_g_Normal.Januar = 0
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
                        If Not (.Beta_h_g_Normal.Dezember >= 0) Then .Beta_h_g_Normal.Dezember = 0

                        ' Derives the monthly mean flow temperature from the clipped ratio, the
                        ' system's design flow temperature, the normal-usage room setpoint and the
                        ' exponent n. The result is stored first because the next line takes it as
                        ' input.
                        .V_VL_m_g_Normal = Berechnung_V_VL_m(.Beta_h_g_Normal, DLL_Zone.Heizung(CInt(DLL_Anlagennummer)).Vorlauftemperatur, DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung, .n)
                        ' Derives the monthly mean return temperature. The inputs are the ratio,
                        ' the design return temperature, the room setpoint, n, the system's
                        ' network form, the flow temperature just computed and the system's
                        ' overflow-valve flag.
                        .V_RL_m_g_Normal = Berechnung_V_RL_m(.Beta_h_g_Normal, DLL_Zone.Heizung(CInt(DLL_Anlagennummer)).Ruecklauftemperatur, DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung, .n, DLL_Zone.Heizung(CInt(DLL_Anlagennummer)).Netzform, .V_VL_m_g_Normal, DLL_Zone.Heizung(CInt(DLL_Anlagennummer)).Ueberstromventiele_vorhanden)
                        ' Both circuit values are derived from the return and flow temperatures of
                        ' this usage. Each must therefore run after the two lines above.
                        .V_HK_g_Normal = Berechnung_V_HK(.V_RL_m_g_Normal, .V_VL_m_g_Normal)
                        .V_HK_m_g_Normal = Berechnung_V_HK_m(.V_RL_m_g_Normal, .V_VL_m_g_Normal)

                    ' Uses the weekend heating times, energy quantities and room setpoint, and
                    ' writes only the _WE result fields.
                    Case VarNutzung.WE
                        ' Uses the same formula as the normal-usage branch, with weekend heating
                        ' time and quantities. The peak load Q_h_max_kW and the factor f_hydr are
                        ' shared with that branch.
                        If DLL_Zone.Heizzeit_WE.Januar > 0 Then .Beta_h_g_WE.Januar = ((.Q_h_b_Anteil_WE.Januar + .Q_h_ce_WE.Januar) * .f_hydr + .Q_h_d_WE.Januar + .Q_h_s_WE.Januar) / (Q_h_max_kW * DLL_Zone.Heizzeit_WE.Januar) Else .Beta_h_g_WE.Januar = 0
                        If DLL_Zone.Heizzeit_WE.Februar > 0 Then .Beta_h_g_WE.Februar = ((.Q_h_b_Anteil_WE.Februar + .Q_h_ce_WE.Februar) * .f_hydr + .Q_h_d_WE.Februar + .Q_h_s_WE.Februar) / (Q_h_max_kW * DLL_Zone.Heizzeit_WE.Februar) Else .Beta_h_g_WE.Februar = 0
                        If DLL_Zone.Heizzeit_WE.Maerz > 0 Then .Beta_h_g_WE.Maerz = ((.Q_h_b_Anteil_WE.Maerz + .Q_h_ce_WE.Maerz) * .f_hydr + .Q_h_d_WE.Maerz + .Q_h_s_WE.Maerz) / (Q_h_max_kW * DLL_Zone.Heizzeit_WE.Maerz) Else .Beta_h_g_WE.Maerz = 0
                        If DLL_Zone.Heizzeit_WE.April > 0 Then .Beta_h_g_WE.April = ((.Q_h_b_Anteil_WE.April + .Q_h_ce_WE.April) * .f_hydr + .Q_h_d_WE.April + .Q_h_s_WE.April) / (Q_h_max_kW * DLL_Zone.Heizzeit_WE.April) Else .Beta_h_g_WE.April = 0
                        If DLL_Zone.Heizzeit_WE.Mai > 0 Then .Beta_h_g_WE.Mai = ((.Q_h_b_Anteil_WE.Mai + .Q_h_ce_WE.Mai) * .f_hydr + .Q_h_d_WE.Mai + .Q_h_s_WE.Mai) / (Q_h_max_kW * DLL_Zone.Heizzeit_WE.Mai) Else .Beta_h_g_WE.Mai = 0
                        If DLL_Zone.Heizzeit_WE.Juni > 0 Then .Beta_h_g_WE.Juni = ((.Q_h_b_Anteil_WE.Juni + .Q_h_ce_WE.Juni) * .f_hydr + .Q_h_d_WE.Juni + .Q_h_s_WE.Juni) / (Q_h_max_kW * DLL_Zone.Heizzeit_WE.Juni) Else .Beta_h_g_WE.Juni = 0
                        If DLL_Zone.Heizzeit_WE.Juli > 0 Then .Beta_h_g_WE.Juli = ((.Q_h_b_Anteil_WE.Juli + .Q_h_ce_WE.Juli) * .f_hydr + .Q_h_d_WE.Juli + .Q_h_s_WE.Juli) / (Q_h_max_kW * DLL_Zone.Heizzeit_WE.Juli) Else .Beta_h_g_WE.Juli = 0
                        If DLL_Zone.Heizzeit_WE.August > 0 Then .Beta_h_g_WE.August = ((.Q_h_b_Anteil_WE.August + .Q_h_ce_WE.August) * .f_hydr + .Q_h_d_WE.August + .Q_h_s_WE.August) / (Q_h_max_kW * DLL_Zone.Heizzeit_WE.August) Else .Beta_h_g_WE.August = 0
                        If DLL_Zone.Heizzeit_WE.September > 0 Then .Beta_h_g_WE.September = ((.Q_h_b_Anteil_WE.September + .Q_h_ce_WE.September) * .f_hydr + .Q_h_d_WE.September + .Q_h_s_WE.September) / (Q_h_max_kW * DLL_Zone.Heizzeit_WE.September) Else .Beta_h_g_WE.September = 0
                        If DLL_Zone.Heizzeit_WE.Oktober > 0 Then .Beta_h_g_WE.Oktober = ((.Q_h_b_Anteil_WE.Oktober + .Q_h_ce_WE.Oktober) * .f_hydr + .Q_h_d_WE.Oktober + .Q_h_s_WE.Oktober) / (Q_h_max_kW * DLL_Zone.Heizzeit_WE.Oktober) Else .Beta_h_g_WE.Oktober = 0
                        If DLL_Zone.Heizzeit_WE.November > 0 Then .Beta_h_g_WE.November = ((.Q_h_b_Anteil_WE.November + .Q_h_ce_WE.November) * .f_hydr + .Q_h_d_WE.November + .Q_h_s_WE.November) / (Q_h_max_kW * DLL_Zone.Heizzeit_WE.November) Else .Beta_h_g_WE.November = 0
                        If DLL_Zone.Heizzeit_WE.Dezember > 0 Then .Beta_h_g_WE.Dezember = ((.Q_h_b_Anteil_WE.Dezember + .Q_h_ce_WE.Dezember) * .f_hydr + .Q_h_d_WE.Dezember + .Q_h_s_WE.Dezember) / (Q_h_max_kW * DLL_Zone.Heizzeit_WE.Dezember) Else .Beta_h_g_WE.Dezember = 0

                        ' The cap at 1 again runs before the floor, so +Infinity becomes 1 and NaN
                        ' is left for the next pass.
                        If .Beta_h_g_WE.Januar > 1 Then .Beta_h_g_WE.Januar = 1
                        If .Beta_h_g_WE.Februar > 1 Then .Beta_h_g_WE.Februar = 1
                        If .Beta_h_g_WE.Maerz > 1 Then .Beta_h_g_WE.Maerz = 1
                        If .Beta_h_g_WE.April > 1 Then .Beta_h_g_WE.April = 1
                        If .Beta_h_g_WE.Mai > 1 Then .Beta_h_g_WE.Mai = 1
                        If .Beta_h_g_WE.Juni > 1 Then .Beta_h_g_WE.Juni = 1
                        If .Beta_h_g_WE.Juli > 1 Then .Beta_h_g_WE.Juli = 1
                        If .Beta_h_g_WE.August > 1 Then .Beta_h_g_WE.August = 1
                        If .Beta_h_g_WE.September > 1 Then .Beta_h_g_WE.September = 1
                        If .Beta_h_g_WE.Oktober > 1 Then .Beta_h_g_WE.Oktober = 1
                        If .Beta_h_g_WE.November > 1 Then .Beta_h_g_WE.November = 1
                        If .Beta_h_g_WE.Dezember > 1 Then .Beta_h_g_WE.Dezember = 1

                        ' Uses the same floor as the normal-usage branch. NaN fails the >= 0 test
                        ' and becomes 0, so every weekend ratio ends in [0, 1].
                        If Not (.Beta_h_g_WE.Januar >= 0) Then .Beta_h_g_WE.Januar = 0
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
                        If Not (.Beta_h_g_WE.Dezember >= 0) Then .Beta_h_g_WE.Dezember = 0

                        ' Uses the weekend room setpoint but the same design flow temperature and
                        ' exponent n as the normal-usage branch.
                        .V_VL_m_g_WE = Berechnung_V_VL_m(.Beta_h_g_WE, DLL_Zone.Heizung(CInt(DLL_Anlagennummer)).Vorlauftemperatur, DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung, .n)
                        ' Takes the weekend flow temperature just computed as the flow input, so
                        ' it must stay after the line above.
                        .V_RL_m_g_WE = Berechnung_V_RL_m(.Beta_h_g_WE, DLL_Zone.Heizung(CInt(DLL_Anlagennummer)).Ruecklauftemperatur, DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung, .n, DLL_Zone.Heizung(CInt(DLL_Anlagennummer)).Netzform, .V_VL_m_g_WE, DLL_Zone.Heizung(CInt(DLL_Anlagennummer)).Ueberstromventiele_vorhanden)
                        ' Both circuit values again come from the weekend return and flow
                        ' temperatures and must follow them.
                        .V_HK_g_WE = Berechnung_V_HK(.V_RL_m_g_WE, .V_VL_m_g_WE)
                        .V_HK_m_g_WE = Berechnung_V_HK_m(.V_RL_m_g_WE, .V_VL_m_g_WE)
                End Select
            End With
        Catch ex As Exception
            ' Shows the exception message joined with the stack trace by a dash. The user must
            ' confirm the dialog before the calculation continues.
            MsgBox(ex.Message & "-" & ex.StackTrace, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    '****************************************************************************************************
    '(5.2.9.2.3.2.2-1)
    '****************************************************************************************************
    Public Function Berechnung_V_RL_m(ByVal Belastungsgrad As VarErgebnisse, ByVal RL As Single, _
                                       ByVal V_i_h_soll As Single, ByVal HK_EXP As Single, ByVal Netz As Single, ByVal V_VL As VarErgebnisse) As VarErgebnisse
        ' Computes the monthly return temperatures from the monthly ratio, the design return
        ' temperature RL, the room setpoint V_i_h_soll and the exponent HK_EXP. Netz is a Single
        ' and is compared with 0, 1 and 2, so a fractional or any other value matches no branch
        ' and the return variable is left as initialised.
        Select Case Netz
            Case 0
                ' The return temperature rises from the setpoint to RL as the ratio goes from 0 to
                ' 1. A ratio of 0 gives exactly V_i_h_soll, and 1 gives RL. Example: RL = 55,
                ' V_i_h_soll = 20, ratio 0.5, HK_EXP = 1.3: 0.5 ^ 0.769 ≈ 0.587, 35 * 0.587 ≈
                ' 20.5, so the result is about 40.5.
                Berechnung_V_RL_m.Januar = (RL - V_i_h_soll) * Belastungsgrad.Januar ^ (1 / HK_EXP) + V_i_h_soll
                Berechnung_V_RL_m.Februar = (RL - V_i_h_soll) * Belastungsgrad.Februar ^ (1 / HK_EXP) + V_i_h_soll
                Berechnung_V_RL_m.Maerz = (RL - V_i_h_soll) * Belastungsgrad.Maerz ^ (1 / HK_EXP) + V_i_h_soll
                Berechnung_V_RL_m.April = (RL - V_i_h_soll) * Belastungsgrad.April ^ (1 / HK_EXP) + V_i_h_soll
                Berechnung_V_RL_m.Mai = (RL - V_i_h_soll) * Belastungsgrad.Mai ^ (1 / HK_EXP) + V_i_h_soll
                Berechnung_V_RL_m.Juni = (RL - V_i_h_soll) * Belastungsgrad.Juni ^ (1 / HK_EXP) + V_i_h_soll
                Berechnung_V_RL_m.Juli = (RL - V_i_h_soll) * Belastungsgrad.Juli ^ (1 / HK_EXP) + V_i_h_soll
                Berechnung_V_RL_m.August = (RL - V_i_h_soll) * Belastungsgrad.August ^ (1 / HK_EXP) + V_i_h_soll
                Berechnung_V_RL_m.September = (RL - V_i_h_soll) * Belastungsgrad.September ^ (1 / HK_EXP) + V_i_h_soll
                Berechnung_V_RL_m.Oktober = (RL - V_i_h_soll) * Belastungsgrad.Oktober ^ (1 / HK_EXP) + V_i_h_soll
                Berechnung_V_RL_m.November = (RL - V_i_h_soll) * Belastungsgrad.November ^ (1 / HK_EXP) + V_i_h_soll
                Berechnung_V_RL_m.Dezember = (RL - V_i_h_soll) * Belastungsgrad.Dezember ^ (1 / HK_EXP) + V_i_h_soll

            Case 1
                ' With a weight of 1, the flow-temperature term gets weight 0, so this branch
                ' gives the same numbers as branch 0. It also reads V_VL, however.
                Dim Verhaeltnis As Single = 1
                ' Each month weights the power-law return temperature by Verhaeltnis and the same
                ' month's flow temperature by 1 - Verhaeltnis. The two weights always sum to 1.
                Berechnung_V_RL_m.Januar = ((RL - V_i_h_soll) * (Belastungsgrad.Januar) ^ (1 / HK_EXP) + V_i_h_soll) * Verhaeltnis + V_VL.Januar * (1 - Verhaeltnis)
                Berechnung_V_RL_m.Februar = ((RL - V_i_h_soll) * (Belastungsgrad.Februar) ^ (1 / HK_EXP) + V_i_h_soll) * Verhaeltnis + V_VL.Februar * (1 - Verhaeltnis)
                Berechnung_V_RL_m.Maerz = ((RL - V_i_h_soll) * (Belastungsgrad.Maerz) ^ (1 / HK_EXP) + V_i_h_soll) * Verhaeltnis + V_VL.Maerz * (1 - Verhaeltnis)
                Berechnung_V_RL_m.April = ((RL - V_i_h_soll) * (Belastungsgrad.April) ^ (1 / HK_EXP) + V_i_h_soll) * Verhaeltnis + V_VL.April * (1 - Verhaeltnis)
                Berechnung_V_RL_m.Mai = ((RL - V_i_h_soll) * (Belastungsgrad.Mai) ^ (1 / HK_EXP) + V_i_h_soll) * Verhaeltnis + V_VL.Mai * (1 - Verhaeltnis)
                Berechnung_V_RL_m.Juni = ((RL - V_i_h_soll) * (Belastungsgrad.Juni) ^ (1 / HK_EXP) + V_i_h_soll) * Verhaeltnis + V_VL.Juni * (1 - Verhaeltnis)
                Berechnung_V_RL_m.Juli = ((RL - V_i_h_soll) * (Belastungsgrad.Juli) ^ (1 / HK_EXP) + V_i_h_soll) * Verhaeltnis + V_VL.Juli * (1 - Verhaeltnis)
                Berechnung_V_RL_m.August = ((RL - V_i_h_soll) * (Belastungsgrad.August) ^ (1 / HK_EXP) + V_i_h_soll) * Verhaeltnis + V_VL.August * (1 - Verhaeltnis)
                Berechnung_V_RL_m.September = ((RL - V_i_h_soll) * (Belastungsgrad.September) ^ (1 / HK_EXP) + V_i_h_soll) * Verhaeltnis + V_VL.September * (1 - Verhaeltnis)
                Berechnung_V_RL_m.Oktober = ((RL - V_i_h_soll) * (Belastungsgrad.Oktober) ^ (1 / HK_EXP) + V_i_h_soll) * Verhaeltnis + V_VL.Oktober * (1 - Verhaeltnis)
                Berechnung_V_RL_m.November = ((RL - V_i_h_soll) * (Belastungsgrad.November) ^ (1 / HK_EXP) + V_i_h_soll) * Verhaeltnis + V_VL.November * (1 - Verhaeltnis)
                Berechnung_V_RL_m.Dezember = ((RL - V_i_h_soll) * (Belastungsgrad.Dezember) ^ (1 / HK_EXP) + V_i_h_soll) * Verhaeltnis + V_VL.Dezember * (1 - Verhaeltnis)

            Case 2
                ' Here 35 percent of the power-law value is mixed with 65 percent of the flow
                ' temperature. The result therefore lies between the two and closer to the flow
                ' temperature.
                Dim Verhaeltnis As Single = 0.35
                ' Example: a power-law value of 40.5 and V_VL.Januar = 50 give 0.35 * 40.5 + 0.65
                ' * 50 ≈ 14.2 + 32.5 = 46.7. When the ratio is 0, the result is 0.35 * V_i_h_soll
                ' + 0.65 * V_VL.
                Berechnung_V_RL_m.Januar = ((RL - V_i_h_soll) * (Belastungsgrad.Januar) ^ (1 / HK_EXP) + V_i_h_soll) * Verhaeltnis + V_VL.Januar * (1 - Verhaeltnis)
                Berechnung_V_RL_m.Februar = ((RL - V_i_h_soll) * (Belastungsgrad.Februar) ^ (1 / HK_EXP) + V_i_h_soll) * Verhaeltnis + V_VL.Februar * (1 - Verhaeltnis)
                Berechnung_V_RL_m.Maerz = ((RL - V_i_h_soll) * (Belastungsgrad.Maerz) ^ (1 / HK_EXP) + V_i_h_soll) * Verhaeltnis + V_VL.Maerz * (1 - Verhaeltnis)
                Berechnung_V_RL_m.April = ((RL - V_i_h_soll) * (Belastungsgrad.April) ^ (1 / HK_EXP) + V_i_h_soll) * Verhaeltnis + V_VL.April * (1 - Verhaeltnis)
                Berechnung_V_RL_m.Mai = ((RL - V_i_h_soll) * (Belastungsgrad.Mai) ^ (1 / HK_EXP) + V_i_h_soll) * Verhaeltnis + V_VL.Mai * (1 - Verhaeltnis)
                Berechnung_V_RL_m.Juni = ((RL - V_i_h_soll) * (Belastungsgrad.Juni) ^ (1 / HK_EXP) + V_i_h_soll) * Verhaeltnis + V_VL.Juni * (1 - Verhaeltnis)
                Berechnung_V_RL_m.Juli = ((RL - V_i_h_soll) * (Belastungsgrad.Juli) ^ (1 / HK_EXP) + V_i_h_soll) * Verhaeltnis + V_VL.Juli * (1 - Verhaeltnis)
                Berechnung_V_RL_m.August = ((RL - V_i_h_soll) * (Belastungsgrad.August) ^ (1 / HK_EXP) + V_i_h_soll) * Verhaeltnis + V_VL.August * (1 - Verhaeltnis)
                Berechnung_V_RL_m.September = ((RL - V_i_h_soll) * (Belastungsgrad.September) ^ (1 / HK_EXP) + V_i_h_soll) * Verhaeltnis + V_VL.September * (1 - Verhaeltnis)
                Berechnung_V_RL_m.Oktober = ((RL - V_i_h_soll) * (Belastungsgrad.Oktober) ^ (1 / HK_EXP) + V_i_h_soll) * Verhaeltnis + V_VL.Oktober * (1 - Verhaeltnis)
                Berechnung_V_RL_m.November = ((RL - V_i_h_soll) * (Belastungsgrad.November) ^ (1 / HK_EXP) + V_i_h_soll) * Verhaeltnis + V_VL.November * (1 - Verhaeltnis)
                Berechnung_V_RL_m.Dezember = ((RL - V_i_h_soll) * (Belastungsgrad.Dezember) ^ (1 / HK_EXP) + V_i_h_soll) * Verhaeltnis + V_VL.Dezember * (1 - Verhaeltnis)
        End Select
    End Function
End Class
