Option Strict Off
Option Explicit On
Imports DLL_Structure

Partial Public Class Class_18599_5_2018

    ''' <summary>
    ''' Fills the monthly generator load ratio and the derived flow, return and heating-circuit
    ''' temperatures for one operating mode only. The results of the other mode are left untouched,
    ''' and any Nutzung other than Nutz or WE changes nothing. DLL_Zone, DLL_Zone_Ergebnisse and
    ''' DLL_Anlagennummer must be set first.
    ''' </summary>
    Public Sub Berechnung_Temperaturen_Erzeuger(ByVal Nutzung As VarNutzung)
        ' The Try covers the whole calculation, including the flow, return and heating-circuit
        ' helper calls, so an exception thrown inside any of them lands in the handler at the end
        ' of this method instead of reaching the caller.
        Try
            ' Inside this block a leading dot reads or writes the results object, while zone
            ' inputs are always spelled out as DLL_Zone; note that f_hydr and the exponent n are
            ' also read from the results object, not from the zone.
            With DLL_Zone_Ergebnisse
                ' Only January's Q_h_max is read, and that value divided by 1000 is the peak for
                ' every month and for both modes. Single division does not throw when it is zero:
                ' a positive numerator then gives +Infinity, which the upper clamp turns into 1.
                Dim Q_h_max As Single = DLL_Zone.Q_h_max.Januar / 1000
                ' Q_h_max is read above this Select, so the zone's January peak is accessed even
                ' when Nutzung matches neither case; with no Case Else, such a call then returns
                ' without writing anything and without a message.
                Select Case Nutzung
                    ' The Nutz branch reads only the _Normal shares, losses and heating hours, and
                    ' writes Beta_h_g_Normal plus the four _Normal temperature results; nothing
                    ' with a _WE suffix is touched here.
                    Case VarNutzung.Nutz
                        ' Months without heating hours get a load ratio of 0 instead of dividing
                        ' by zero.
                        If DLL_Zone.Heizzeit_Normal.Januar > 0 Then
                            ' Load ratio = ((b share + ce losses) * f_hydr + d losses + s losses)
                            ' / (peak * heating hours); f_hydr scales only the first two terms.
                            ' Example: ((2000 + 200) * 1.05 + 300 + 100) / (20000 / 1000 * 200) =
                            ' 2710 / 4000 = 0.6775.
                            .Beta_h_g_Normal.Januar = ((.Q_h_b_Anteil_Normal.Januar + .Q_h_ce_Normal.Januar) * .f_hydr + .Q_h_d_Normal.Januar + .Q_h_s_Normal.Januar) / (Q_h_max * DLL_Zone.Heizzeit_Normal.Januar)
                        Else
                            .Beta_h_g_Normal.Januar = 0

                        End If
                        ' Each month divides by its own heating hours but by January's peak.
                        ' Example: the same 2710 in February with only 100 heating hours gives
                        ' 2710 / (20 * 100) = 1.355, which the clamp below later lowers to 1.
                        If DLL_Zone.Heizzeit_Normal.Februar > 0 Then
                            .Beta_h_g_Normal.Februar = ((.Q_h_b_Anteil_Normal.Februar + .Q_h_ce_Normal.Februar) * .f_hydr + .Q_h_d_Normal.Februar + .Q_h_s_Normal.Februar) / (Q_h_max * DLL_Zone.Heizzeit_Normal.Februar)
                        Else
                            .Beta_h_g_Normal.Februar = 0

                        End If
                        ' The test is strictly greater than zero, so a month with zero or negative
                        ' heating hours gets ratio 0 and skips the division; the energy terms of
                        ' such a month are then ignored.
                        If DLL_Zone.Heizzeit_Normal.Maerz > 0 Then
                            .Beta_h_g_Normal.Maerz = ((.Q_h_b_Anteil_Normal.Maerz + .Q_h_ce_Normal.Maerz) * .f_hydr + .Q_h_d_Normal.Maerz + .Q_h_s_Normal.Maerz) / (Q_h_max * DLL_Zone.Heizzeit_Normal.Maerz)
                        Else
                            .Beta_h_g_Normal.Maerz = 0

                        End If
                        If DLL_Zone.Heizzeit_Normal.April > 0 Then
                            .Beta_h_g_Normal.April = ((.Q_h_b_Anteil_Normal.April + .Q_h_ce_Normal.April) * .f_hydr + .Q_h_d_Normal.April + .Q_h_s_Normal.April) / (Q_h_max * DLL_Zone.Heizzeit_Normal.April)
                        Else
                            .Beta_h_g_Normal.April = 0

                        End If
                        If DLL_Zone.Heizzeit_Normal.Mai > 0 Then
                            .Beta_h_g_Normal.Mai = ((.Q_h_b_Anteil_Normal.Mai + .Q_h_ce_Normal.Mai) * .f_hydr + .Q_h_d_Normal.Mai + .Q_h_s_Normal.Mai) / (Q_h_max * DLL_Zone.Heizzeit_Normal.Mai)
                        Else
                            .Beta_h_g_Normal.Mai = 0

                        End If
                        If DLL_Zone.Heizzeit_Normal.Juni > 0 Then
                            .Beta_h_g_Normal.Juni = ((.Q_h_b_Anteil_Normal.Juni + .Q_h_ce_Normal.Juni) * .f_hydr + .Q_h_d_Normal.Juni + .Q_h_s_Normal.Juni) / (Q_h_max * DLL_Zone.Heizzeit_Normal.Juni)
                        Else
                            .Beta_h_g_Normal.Juni = 0

                        End If
                        If DLL_Zone.Heizzeit_Normal.Juli > 0 Then
                            .Beta_h_g_Normal.Juli = ((.Q_h_b_Anteil_Normal.Juli + .Q_h_ce_Normal.Juli) * .f_hydr + .Q_h_d_Normal.Juli + .Q_h_s_Normal.Juli) / (Q_h_max * DLL_Zone.Heizzeit_Normal.Juli)
                        Else
                            .Beta_h_g_Normal.Juli = 0

                        End If
                        If DLL_Zone.Heizzeit_Normal.August > 0 Then
                            .Beta_h_g_Normal.August = ((.Q_h_b_Anteil_Normal.August + .Q_h_ce_Normal.August) * .f_hydr + .Q_h_d_Normal.August + .Q_h_s_Normal.August) / (Q_h_max * DLL_Zone.Heizzeit_Normal.August)
                        Else
                            .Beta_h_g_Normal.August = 0

                        End If
                        If DLL_Zone.Heizzeit_Normal.September > 0 Then
                            .Beta_h_g_Normal.September = ((.Q_h_b_Anteil_Normal.September + .Q_h_ce_Normal.September) * .f_hydr + .Q_h_d_Normal.September + .Q_h_s_Normal.September) / (Q_h_max * DLL_Zone.Heizzeit_Normal.September)
                        Else
                            .Beta_h_g_Normal.September = 0

                        End If
                        If DLL_Zone.Heizzeit_Normal.Oktober > 0 Then
                            .Beta_h_g_Normal.Oktober = ((.Q_h_b_Anteil_Normal.Oktober + .Q_h_ce_Normal.Oktober) * .f_hydr + .Q_h_d_Normal.Oktober + .Q_h_s_Normal.Oktober) / (Q_h_max * DLL_Zone.Heizzeit_Normal.Oktober)
                        Else
                            .Beta_h_g_Normal.Oktober = 0

                        End If
                        If DLL_Zone.Heizzeit_Normal.November > 0 Then
                            .Beta_h_g_Normal.November = ((.Q_h_b_Anteil_Normal.November + .Q_h_ce_Normal.November) * .f_hydr + .Q_h_d_Normal.November + .Q_h_s_Normal.November) / (Q_h_max * DLL_Zone.Heizzeit_Normal.November)
                        Else
                            .Beta_h_g_Normal.November = 0

                        End If
                        If DLL_Zone.Heizzeit_Normal.Dezember > 0 Then
                            .Beta_h_g_Normal.Dezember = ((.Q_h_b_Anteil_Normal.Dezember + .Q_h_ce_Normal.Dezember) * .f_hydr + .Q_h_d_Normal.Dezember + .Q_h_s_Normal.Dezember) / (Q_h_max * DLL_Zone.Heizzeit_Normal.Dezember)
                        Else
                            .Beta_h_g_Normal.Dezember = 0
                        End If

                        ' The load ratio is clamped to 0..1 before any temperature is derived.
                        ' Above 1 the return curve would pass the design return temperature. Below
                        ' 0 the base would be negative, and a negative base raised to the
                        ' fractional power 1/n gives NaN. The two clamp passes can never both
                        ' apply to one value, so their order does not matter.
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

                        ' The test is written as Not (x >= 0) so that NaN is caught as well, since
                        ' NaN compares false with everything. Example: a January peak of 0 with a
                        ' month whose energy terms sum to 0 gives 0 / 0 = NaN, which this pass
                        ' turns into 0; a negative sum over a zero peak gives -Infinity, also set
                        ' to 0 here.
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

                        ' Flow must be computed before return, because the return calculation
                        ' takes the flow result as an input. Both then feed the heating-circuit
                        ' values below.
                        .V_VL_m_g_Normal = Berechnung_V_VL_m(.Beta_h_g_Normal, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung, .n)
                        ' DLL_Anlagennummer picks one entry of DLL_Zone.Heizung, and the same
                        ' index supplies the design flow temperature one line above, so flow and
                        ' return come from one heating system; its Netzform and overflow-valve
                        ' flag are passed on together with the normal-use room setpoint.
                        .V_RL_m_g_Normal = Berechnung_V_RL_m(.Beta_h_g_Normal, DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur, DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung, .n, DLL_Zone.Heizung(DLL_Anlagennummer).Netzform, .V_VL_m_g_Normal, DLL_Zone.Heizung(DLL_Anlagennummer).Ueberstromventiele_vorhanden)
                        ' Both heating-circuit values are built only from the two monthly
                        ' temperature sets just stored, return first and flow second; the load
                        ' ratio reaches them only through those temperatures.
                        .V_HK_g_Normal = Berechnung_V_HK(.V_RL_m_g_Normal, .V_VL_m_g_Normal)
                        .V_HK_m_g_Normal = Berechnung_V_HK_m(.V_RL_m_g_Normal, .V_VL_m_g_Normal)

                    ' Weekend mode repeats the normal steps with its own heating hours, energy
                    ' shares and room setpoint. It uses the same January peak, f_hydr and exponent
                    ' n.
                    Case VarNutzung.WE
                        ' The weekend branch is independent of the normal one: a month with zero
                        ' weekend heating hours gets ratio 0 even if the same month has normal
                        ' heating hours, and the reverse holds too.
                        If DLL_Zone.Heizzeit_WE.Januar > 0 Then
                            .Beta_h_g_WE.Januar = ((.Q_h_b_Anteil_WE.Januar + .Q_h_ce_WE.Januar) * .f_hydr + .Q_h_d_WE.Januar + .Q_h_s_WE.Januar) / (Q_h_max * DLL_Zone.Heizzeit_WE.Januar)
                        Else
                            .Beta_h_g_WE.Januar = 0

                        End If
                        If DLL_Zone.Heizzeit_WE.Februar > 0 Then
                            .Beta_h_g_WE.Februar = ((.Q_h_b_Anteil_WE.Februar + .Q_h_ce_WE.Februar) * .f_hydr + .Q_h_d_WE.Februar + .Q_h_s_WE.Februar) / (Q_h_max * DLL_Zone.Heizzeit_WE.Februar)
                        Else
                            .Beta_h_g_WE.Februar = 0

                        End If
                        If DLL_Zone.Heizzeit_WE.Maerz > 0 Then
                            .Beta_h_g_WE.Maerz = ((.Q_h_b_Anteil_WE.Maerz + .Q_h_ce_WE.Maerz) * .f_hydr + .Q_h_d_WE.Maerz + .Q_h_s_WE.Maerz) / (Q_h_max * DLL_Zone.Heizzeit_WE.Maerz)
                        Else
                            .Beta_h_g_WE.Maerz = 0

                        End If
                        If DLL_Zone.Heizzeit_WE.April > 0 Then
                            .Beta_h_g_WE.April = ((.Q_h_b_Anteil_WE.April + .Q_h_ce_WE.April) * .f_hydr + .Q_h_d_WE.April + .Q_h_s_WE.April) / (Q_h_max * DLL_Zone.Heizzeit_WE.April)
                        Else
                            .Beta_h_g_WE.April = 0

                        End If
                        If DLL_Zone.Heizzeit_WE.Mai > 0 Then
                            .Beta_h_g_WE.Mai = ((.Q_h_b_Anteil_WE.Mai + .Q_h_ce_WE.Mai) * .f_hydr + .Q_h_d_WE.Mai + .Q_h_s_WE.Mai) / (Q_h_max * DLL_Zone.Heizzeit_WE.Mai)
                        Else
                            .Beta_h_g_WE.Mai = 0

                        End If
                        If DLL_Zone.Heizzeit_WE.Juni > 0 Then
                            .Beta_h_g_WE.Juni = ((.Q_h_b_Anteil_WE.Juni + .Q_h_ce_WE.Juni) * .f_hydr + .Q_h_d_WE.Juni + .Q_h_s_WE.Juni) / (Q_h_max * DLL_Zone.Heizzeit_WE.Juni)
                        Else
                            .Beta_h_g_WE.Juni = 0

                        End If
                        If DLL_Zone.Heizzeit_WE.Juli > 0 Then
                            .Beta_h_g_WE.Juli = ((.Q_h_b_Anteil_WE.Juli + .Q_h_ce_WE.Juli) * .f_hydr + .Q_h_d_WE.Juli + .Q_h_s_WE.Juli) / (Q_h_max * DLL_Zone.Heizzeit_WE.Juli)
                        Else
                            .Beta_h_g_WE.Juli = 0

                        End If
                        If DLL_Zone.Heizzeit_WE.August > 0 Then
                            .Beta_h_g_WE.August = ((.Q_h_b_Anteil_WE.August + .Q_h_ce_WE.August) * .f_hydr + .Q_h_d_WE.August + .Q_h_s_WE.August) / (Q_h_max * DLL_Zone.Heizzeit_WE.August)
                        Else
                            .Beta_h_g_WE.August = 0

                        End If
                        If DLL_Zone.Heizzeit_WE.September > 0 Then
                            .Beta_h_g_WE.September = ((.Q_h_b_Anteil_WE.September + .Q_h_ce_WE.September) * .f_hydr + .Q_h_d_WE.September + .Q_h_s_WE.September) / (Q_h_max * DLL_Zone.Heizzeit_WE.September)
                        Else
                            .Beta_h_g_WE.September = 0

                        End If
                        If DLL_Zone.Heizzeit_WE.Oktober > 0 Then
                            .Beta_h_g_WE.Oktober = ((.Q_h_b_Anteil_WE.Oktober + .Q_h_ce_WE.Oktober) * .f_hydr + .Q_h_d_WE.Oktober + .Q_h_s_WE.Oktober) / (Q_h_max * DLL_Zone.Heizzeit_WE.Oktober)
                        Else
                            .Beta_h_g_WE.Oktober = 0

                        End If
                        If DLL_Zone.Heizzeit_WE.November > 0 Then
                            .Beta_h_g_WE.November = ((.Q_h_b_Anteil_WE.November + .Q_h_ce_WE.November) * .f_hydr + .Q_h_d_WE.November + .Q_h_s_WE.November) / (Q_h_max * DLL_Zone.Heizzeit_WE.November)
                        Else
                            .Beta_h_g_WE.November = 0

                        End If
                        If DLL_Zone.Heizzeit_WE.Dezember > 0 Then
                            .Beta_h_g_WE.Dezember = ((.Q_h_b_Anteil_WE.Dezember + .Q_h_ce_WE.Dezember) * .f_hydr + .Q_h_d_WE.Dezember + .Q_h_s_WE.Dezember) / (Q_h_max * DLL_Zone.Heizzeit_WE.Dezember)
                        Else
                            .Beta_h_g_WE.Dezember = 0
                        End If

                        ' The same two clamp passes as in the normal branch keep every weekend
                        ' ratio in 0..1 before the temperature helpers raise it to the power 1/n;
                        ' NaN from a zero peak is again caught by the Not (x >= 0) form of the
                        ' second pass.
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

                        ' The weekend flow uses the same heating system and design flow
                        ' temperature as normal use but the weekend room setpoint, so only the
                        ' setpoint and the ratios differ between the two modes' temperature
                        ' curves.
                        .V_VL_m_g_WE = Berechnung_V_VL_m(.Beta_h_g_WE, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung, .n)
                        .V_RL_m_g_WE = Berechnung_V_RL_m(.Beta_h_g_WE, DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur, DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung, .n, DLL_Zone.Heizung(DLL_Anlagennummer).Netzform, .V_VL_m_g_WE, DLL_Zone.Heizung(DLL_Anlagennummer).Ueberstromventiele_vorhanden)
                        ' As in the normal branch, the weekend heating-circuit values depend only
                        ' on the weekend return and flow results stored just above.
                        .V_HK_g_WE = Berechnung_V_HK(.V_RL_m_g_WE, .V_VL_m_g_WE)
                        .V_HK_m_g_WE = Berechnung_V_HK_m(.V_RL_m_g_WE, .V_VL_m_g_WE)

                End Select
            End With
        Catch ex As Exception
            ' Any exception is shown in a message box and then swallowed. Months already assigned
            ' keep their new values and the rest keep their old ones; the caller sees no error.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Monthly return temperature from the design return RL, room setpoint V_i_h_soll and exponent
    ''' HK_EXP: (RL - setpoint) * ratio^(1/HK_EXP) + setpoint. So ratio 0 gives the setpoint and
    ''' ratio 1 gives RL. Belastungsgrad is expected in 0..1, as the caller clamps it, and HK_EXP
    ''' must not be 0. Example: RL 55, setpoint 20, ratio 0.5, HK_EXP 1.3 gives 35 * 0.587 + 20 =
    ''' 40.5.
    ''' </summary>
    Public Function Berechnung_V_RL_m(ByVal Belastungsgrad As Class_Structure.VarErgebnisse, ByVal RL As Single, ByVal V_i_h_soll As Single, ByVal HK_EXP As Single, ByVal Netz As Single, ByVal V_VL As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        ' Months are written straight into the function's own return value through this block, so
        ' the result needs no separate local variable.
        With Berechnung_V_RL_m
            ' Netz is Single and is compared exactly with 0, 1 and 2; any other value assigns no
            ' month.
            Select Case Netz
                ' Network form 0 uses the plain curve. Example with RL 55, setpoint 20 and HK_EXP
                ' 1.3: ratio 0.25 gives 0.25 ^ 0.769 = 0.344, so 35 * 0.344 + 20 is about 32.0.
                Case 0
                    ' With a ratio in 0..1 and a positive exponent, ratio ^ (1 / HK_EXP) also lies
                    ' in 0..1, so the result stays between the setpoint and RL and rises with the
                    ' ratio.
                    .Januar = (RL - V_i_h_soll) * Belastungsgrad.Januar ^ (1 / HK_EXP) + V_i_h_soll
                    .Februar = (RL - V_i_h_soll) * Belastungsgrad.Februar ^ (1 / HK_EXP) + V_i_h_soll
                    .Maerz = (RL - V_i_h_soll) * Belastungsgrad.Maerz ^ (1 / HK_EXP) + V_i_h_soll
                    .April = (RL - V_i_h_soll) * Belastungsgrad.April ^ (1 / HK_EXP) + V_i_h_soll
                    .Mai = (RL - V_i_h_soll) * Belastungsgrad.Mai ^ (1 / HK_EXP) + V_i_h_soll
                    ' A month the caller left at ratio 0, such as a summer month without heating
                    ' hours, gets 0 ^ (1 / HK_EXP) = 0 and so returns exactly the room setpoint,
                    ' 20 in the example above, not 0.
                    .Juni = (RL - V_i_h_soll) * Belastungsgrad.Juni ^ (1 / HK_EXP) + V_i_h_soll
                    .Juli = (RL - V_i_h_soll) * Belastungsgrad.Juli ^ (1 / HK_EXP) + V_i_h_soll
                    .August = (RL - V_i_h_soll) * Belastungsgrad.August ^ (1 / HK_EXP) + V_i_h_soll
                    .September = (RL - V_i_h_soll) * Belastungsgrad.September ^ (1 / HK_EXP) + V_i_h_soll
                    .Oktober = (RL - V_i_h_soll) * Belastungsgrad.Oktober ^ (1 / HK_EXP) + V_i_h_soll
                    .November = (RL - V_i_h_soll) * Belastungsgrad.November ^ (1 / HK_EXP) + V_i_h_soll
                    .Dezember = (RL - V_i_h_soll) * Belastungsgrad.Dezember ^ (1 / HK_EXP) + V_i_h_soll

                ' Each Case is its own block scope, so this branch and the next may both declare a
                ' local named Faktor without conflict.
                Case 1
                    ' With Faktor 1 the V_VL term drops out, so this branch yields the same values
                    ' as case 0.
                    Dim Faktor As Single = 1
                    ' The blended form is curve * Faktor + V_VL * (1 - Faktor). Example: a curve
                    ' value of 40.5 and a V_VL of 60 give 40.5 * 1 + 60 * 0 = 40.5.
                    .Januar = (((RL - V_i_h_soll) * Belastungsgrad.Januar ^ (1 / HK_EXP) + V_i_h_soll) * Faktor + V_VL.Januar * (1 - Faktor))
                    .Februar = (((RL - V_i_h_soll) * Belastungsgrad.Februar ^ (1 / HK_EXP) + V_i_h_soll) * Faktor + V_VL.Februar * (1 - Faktor))
                    .Maerz = (((RL - V_i_h_soll) * Belastungsgrad.Maerz ^ (1 / HK_EXP) + V_i_h_soll) * Faktor + V_VL.Maerz * (1 - Faktor))
                    .April = (((RL - V_i_h_soll) * Belastungsgrad.April ^ (1 / HK_EXP) + V_i_h_soll) * Faktor + V_VL.April * (1 - Faktor))
                    .Mai = (((RL - V_i_h_soll) * Belastungsgrad.Mai ^ (1 / HK_EXP) + V_i_h_soll) * Faktor + V_VL.Mai * (1 - Faktor))
                    .Juni = (((RL - V_i_h_soll) * Belastungsgrad.Juni ^ (1 / HK_EXP) + V_i_h_soll) * Faktor + V_VL.Juni * (1 - Faktor))
                    .Juli = (((RL - V_i_h_soll) * Belastungsgrad.Juli ^ (1 / HK_EXP) + V_i_h_soll) * Faktor + V_VL.Juli * (1 - Faktor))
                    .August = (((RL - V_i_h_soll) * Belastungsgrad.August ^ (1 / HK_EXP) + V_i_h_soll) * Faktor + V_VL.August * (1 - Faktor))
                    .September = (((RL - V_i_h_soll) * Belastungsgrad.September ^ (1 / HK_EXP) + V_i_h_soll) * Faktor + V_VL.September * (1 - Faktor))
                    .Oktober = (((RL - V_i_h_soll) * Belastungsgrad.Oktober ^ (1 / HK_EXP) + V_i_h_soll) * Faktor + V_VL.Oktober * (1 - Faktor))
                    .November = (((RL - V_i_h_soll) * Belastungsgrad.November ^ (1 / HK_EXP) + V_i_h_soll) * Faktor + V_VL.November * (1 - Faktor))
                    .Dezember = (((RL - V_i_h_soll) * Belastungsgrad.Dezember ^ (1 / HK_EXP) + V_i_h_soll) * Faktor + V_VL.Dezember * (1 - Faktor))
                ' In this branch the flow input carries 65 % of the weight, so the flow months
                ' must already hold computed values when the function is called.
                Case 2
                    ' Blends 35 % of the curve return temperature with 65 % of the flow
                    ' temperature. Example: a curve return of 40.5 and a V_VL of 60 give 0.35 *
                    ' 40.5 + 0.65 * 60 = 53.2.
                    Dim Faktor As Single = 0.35
                    ' With ratio 0 the curve part is just the setpoint, so the return stays well
                    ' above it here. Example: setpoint 20 and V_VL 60 give 0.35 * 20 + 0.65 * 60 =
                    ' 7 + 39 = 46.
                    .Januar = (((RL - V_i_h_soll) * Belastungsgrad.Januar ^ (1 / HK_EXP) + V_i_h_soll) * Faktor + V_VL.Januar * (1 - Faktor))
                    .Februar = (((RL - V_i_h_soll) * Belastungsgrad.Februar ^ (1 / HK_EXP) + V_i_h_soll) * Faktor + V_VL.Februar * (1 - Faktor))
                    .Maerz = (((RL - V_i_h_soll) * Belastungsgrad.Maerz ^ (1 / HK_EXP) + V_i_h_soll) * Faktor + V_VL.Maerz * (1 - Faktor))
                    .April = (((RL - V_i_h_soll) * Belastungsgrad.April ^ (1 / HK_EXP) + V_i_h_soll) * Faktor + V_VL.April * (1 - Faktor))
                    .Mai = (((RL - V_i_h_soll) * Belastungsgrad.Mai ^ (1 / HK_EXP) + V_i_h_soll) * Faktor + V_VL.Mai * (1 - Faktor))
                    .Juni = (((RL - V_i_h_soll) * Belastungsgrad.Juni ^ (1 / HK_EXP) + V_i_h_soll) * Faktor + V_VL.Juni * (1 - Faktor))
                    .Juli = (((RL - V_i_h_soll) * Belastungsgrad.Juli ^ (1 / HK_EXP) + V_i_h_soll) * Faktor + V_VL.Juli * (1 - Faktor))
                    .August = (((RL - V_i_h_soll) * Belastungsgrad.August ^ (1 / HK_EXP) + V_i_h_soll) * Faktor + V_VL.August * (1 - Faktor))
                    .September = (((RL - V_i_h_soll) * Belastungsgrad.September ^ (1 / HK_EXP) + V_i_h_soll) * Faktor + V_VL.September * (1 - Faktor))
                    .Oktober = (((RL - V_i_h_soll) * Belastungsgrad.Oktober ^ (1 / HK_EXP) + V_i_h_soll) * Faktor + V_VL.Oktober * (1 - Faktor))
                    .November = (((RL - V_i_h_soll) * Belastungsgrad.November ^ (1 / HK_EXP) + V_i_h_soll) * Faktor + V_VL.November * (1 - Faktor))
                    ' Like every month in this branch, December mixes its curve value only with
                    ' the December entry of V_VL, never with another month's flow.
                    .Dezember = (((RL - V_i_h_soll) * Belastungsgrad.Dezember ^ (1 / HK_EXP) + V_i_h_soll) * Faktor + V_VL.Dezember * (1 - Faktor))
            End Select
        End With
    End Function

End Class
