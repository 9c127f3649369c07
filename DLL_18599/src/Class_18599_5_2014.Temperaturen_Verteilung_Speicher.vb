' Computes monthly Beta factors for one usage case at a time, first for the distribution stage
' (Beta_h_d) and then for the storage stage (Beta_h_s). It turns each set into V_VL_m, V_RL_m,
' V_HK and V_HK_m values through the shared Berechnung_ helpers. Both subs read heating times and
' the maximum load from DLL_Zone, read loads and f_hydr from DLL_Zone_Ergebnisse, and write
' results back there. The VarNutzung argument picks either the _Normal or the _WE set of fields.
' The storage sub reads Q_h_d, so those values must already be filled when it runs. Errors are
' shown in a message box and are not rethrown.
Imports System.Math
Imports DLL_Structure
Partial Public Class Class_18599_5_2014

#Region "Berechnung 4.2.5 Übergabe"

#Region "4.2.5.2 Temperaturen"
    ''' <summary>
    ''' Fills Beta_h_d, V_VL_m_d, V_RL_m_d, V_HK_d and V_HK_m_d for the chosen usage. Each month's
    ''' factor is (Q_h_b_Anteil + Q_h_ce) / (Q_h_Max * Heizzeit) * f_hydr. It is forced to 0 when
    ''' the heating time is not positive, then capped at 1. Example: Q_h_max.Januar = 12000 gives
    ''' Q_h_Max = 12. With a heating time of 300 and Q_h_b_Anteil + Q_h_ce = 1800, the ratio is 1800
    ''' / 3600 = 0.5, and f_hydr = 1.02 makes it 0.51.
    ''' </summary>
    Sub Berechnung_Temperaturen_Verteilung(Nutzung As VarNutzung)
        Try
            With DLL_Zone_Ergebnisse
                ' Only the January maximum is read, scaled down by 1000, and it serves as the
                ' reference for all twelve months. The heating-time guard below does not test this
                ' value, so the division also relies on it being non-zero.
                Dim Q_h_Max As Single = DLL_Zone.Q_h_max.Januar / 1000
                ' MonatsWte berechnen
                Select Case Nutzung
                    ' Any VarNutzung value other than Nutz or WE matches no case, and the sub then
                    ' leaves every result untouched.
                    Case VarNutzung.Nutz
                        ' The heating-time test keeps months without heating at a factor of
                        ' exactly 0 instead of dividing by zero hours. f_hydr multiplies the whole
                        ' ratio here, which differs from the storage formula further down.
                        If DLL_Zone.Heizzeit_Normal.Januar > 0 Then .Beta_h_d_Normal.Januar = (.Q_h_b_Anteil_Normal.Januar + .Q_h_ce_Normal.Januar) / (Q_h_Max * DLL_Zone.Heizzeit_Normal.Januar) * .f_hydr Else .Beta_h_d_Normal.Januar = 0
                        If DLL_Zone.Heizzeit_Normal.Februar > 0 Then .Beta_h_d_Normal.Februar = (.Q_h_b_Anteil_Normal.Februar + .Q_h_ce_Normal.Februar) / (Q_h_Max * DLL_Zone.Heizzeit_Normal.Februar) * .f_hydr Else .Beta_h_d_Normal.Februar = 0
                        If DLL_Zone.Heizzeit_Normal.Maerz > 0 Then .Beta_h_d_Normal.Maerz = (.Q_h_b_Anteil_Normal.Maerz + .Q_h_ce_Normal.Maerz) / (Q_h_Max * DLL_Zone.Heizzeit_Normal.Maerz) * .f_hydr Else .Beta_h_d_Normal.Maerz = 0
                        If DLL_Zone.Heizzeit_Normal.April > 0 Then .Beta_h_d_Normal.April = (.Q_h_b_Anteil_Normal.April + .Q_h_ce_Normal.April) / (Q_h_Max * DLL_Zone.Heizzeit_Normal.April) * .f_hydr Else .Beta_h_d_Normal.April = 0
                        If DLL_Zone.Heizzeit_Normal.Mai > 0 Then .Beta_h_d_Normal.Mai = (.Q_h_b_Anteil_Normal.Mai + .Q_h_ce_Normal.Mai) / (Q_h_Max * DLL_Zone.Heizzeit_Normal.Mai) * .f_hydr Else .Beta_h_d_Normal.Mai = 0
                        If DLL_Zone.Heizzeit_Normal.Juni > 0 Then .Beta_h_d_Normal.Juni = (.Q_h_b_Anteil_Normal.Juni + .Q_h_ce_Normal.Juni) / (Q_h_Max * DLL_Zone.Heizzeit_Normal.Juni) * .f_hydr Else .Beta_h_d_Normal.Juni = 0
                        If DLL_Zone.Heizzeit_Normal.Juli > 0 Then .Beta_h_d_Normal.Juli = (.Q_h_b_Anteil_Normal.Juli + .Q_h_ce_Normal.Juli) / (Q_h_Max * DLL_Zone.Heizzeit_Normal.Juli) * .f_hydr Else .Beta_h_d_Normal.Juli = 0
                        If DLL_Zone.Heizzeit_Normal.August > 0 Then .Beta_h_d_Normal.August = (.Q_h_b_Anteil_Normal.August + .Q_h_ce_Normal.August) / (Q_h_Max * DLL_Zone.Heizzeit_Normal.August) * .f_hydr Else .Beta_h_d_Normal.August = 0
                        If DLL_Zone.Heizzeit_Normal.September > 0 Then .Beta_h_d_Normal.September = (.Q_h_b_Anteil_Normal.September + .Q_h_ce_Normal.September) / (Q_h_Max * DLL_Zone.Heizzeit_Normal.September) * .f_hydr Else .Beta_h_d_Normal.September = 0
                        If DLL_Zone.Heizzeit_Normal.Oktober > 0 Then .Beta_h_d_Normal.Oktober = (.Q_h_b_Anteil_Normal.Oktober + .Q_h_ce_Normal.Oktober) / (Q_h_Max * DLL_Zone.Heizzeit_Normal.Oktober) * .f_hydr Else .Beta_h_d_Normal.Oktober = 0
                        If DLL_Zone.Heizzeit_Normal.November > 0 Then .Beta_h_d_Normal.November = (.Q_h_b_Anteil_Normal.November + .Q_h_ce_Normal.November) / (Q_h_Max * DLL_Zone.Heizzeit_Normal.November) * .f_hydr Else .Beta_h_d_Normal.November = 0
                        If DLL_Zone.Heizzeit_Normal.Dezember > 0 Then .Beta_h_d_Normal.Dezember = (.Q_h_b_Anteil_Normal.Dezember + .Q_h_ce_Normal.Dezember) / (Q_h_Max * DLL_Zone.Heizzeit_Normal.Dezember) * .f_hydr Else .Beta_h_d_Normal.Dezember = 0
                        ' This cap runs after all twelve months are computed, so any ratio above 1
                        ' (for example 4000 / 3600 = 1.11) is stored as 1. No lower bound is
                        ' applied, so the factor is kept as computed whenever it is 1 or below.
                        If .Beta_h_d_Normal.Januar > 1 Then .Beta_h_d_Normal.Januar = 1
                        If .Beta_h_d_Normal.Februar > 1 Then .Beta_h_d_Normal.Februar = 1
                        If .Beta_h_d_Normal.Maerz > 1 Then .Beta_h_d_Normal.Maerz = 1
                        If .Beta_h_d_Normal.April > 1 Then .Beta_h_d_Normal.April = 1
                        If .Beta_h_d_Normal.Mai > 1 Then .Beta_h_d_Normal.Mai = 1
                        If .Beta_h_d_Normal.Juni > 1 Then .Beta_h_d_Normal.Juni = 1
                        If .Beta_h_d_Normal.Juli > 1 Then .Beta_h_d_Normal.Juli = 1
                        If .Beta_h_d_Normal.August > 1 Then .Beta_h_d_Normal.August = 1
                        If .Beta_h_d_Normal.September > 1 Then .Beta_h_d_Normal.September = 1
                        If .Beta_h_d_Normal.Oktober > 1 Then .Beta_h_d_Normal.Oktober = 1
                        If .Beta_h_d_Normal.November > 1 Then .Beta_h_d_Normal.November = 1
                        If .Beta_h_d_Normal.Dezember > 1 Then .Beta_h_d_Normal.Dezember = 1
                        ' The clamped Normal factors are combined with the system's
                        ' Vorlauftemperatur, the Normal profile's heating setpoint and .n.
                        ' DLL_Anlagennummer selects which entry of DLL_Zone.Heizung supplies the
                        ' temperatures.
                        .V_VL_m_d_Normal = Berechnung_V_VL_m(.Beta_h_d_Normal, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung, .n)
                        ' This call must come after the previous line because it takes
                        ' V_VL_m_d_Normal as input, along with Ruecklauftemperatur and Netzform
                        ' from the same heating entry.
                        .V_RL_m_d_Normal = Berechnung_V_RL_m(.Beta_h_d_Normal, DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur, DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung, .n, DLL_Zone.Heizung(DLL_Anlagennummer).Netzform, .V_VL_m_d_Normal)
                        ' V_HK_d and V_HK_m_d are both derived from the return and flow results
                        ' just computed. They are therefore only current if both of those calls
                        ' ran first.
                        .V_HK_d_Normal = Berechnung_V_HK(.V_RL_m_d_Normal, .V_VL_m_d_Normal)
                        .V_HK_m_d_Normal = Berechnung_V_HK_m(.V_RL_m_d_Normal, .V_VL_m_d_Normal)
                    ' This mirrors the Nutz branch step for step, but reads Heizzeit_WE,
                    ' Q_h_b_Anteil_WE and Q_h_ce_WE and writes the _WE fields. The reference
                    ' maximum is the same January value.
                    Case VarNutzung.WE
                        ' The same formula as the Normal case: a non-positive WE heating time
                        ' gives 0, and otherwise the demand over (Q_h_Max * hours) is scaled by
                        ' f_hydr.
                        If DLL_Zone.Heizzeit_WE.Januar > 0 Then .Beta_h_d_WE.Januar = (.Q_h_b_Anteil_WE.Januar + .Q_h_ce_WE.Januar) / (Q_h_Max * DLL_Zone.Heizzeit_WE.Januar) * .f_hydr Else .Beta_h_d_WE.Januar = 0
                        If DLL_Zone.Heizzeit_WE.Februar > 0 Then .Beta_h_d_WE.Februar = (.Q_h_b_Anteil_WE.Februar + .Q_h_ce_WE.Februar) / (Q_h_Max * DLL_Zone.Heizzeit_WE.Februar) * .f_hydr Else .Beta_h_d_WE.Februar = 0
                        If DLL_Zone.Heizzeit_WE.Maerz > 0 Then .Beta_h_d_WE.Maerz = (.Q_h_b_Anteil_WE.Maerz + .Q_h_ce_WE.Maerz) / (Q_h_Max * DLL_Zone.Heizzeit_WE.Maerz) * .f_hydr Else .Beta_h_d_WE.Maerz = 0
                        If DLL_Zone.Heizzeit_WE.April > 0 Then .Beta_h_d_WE.April = (.Q_h_b_Anteil_WE.April + .Q_h_ce_WE.April) / (Q_h_Max * DLL_Zone.Heizzeit_WE.April) * .f_hydr Else .Beta_h_d_WE.April = 0
                        If DLL_Zone.Heizzeit_WE.Mai > 0 Then .Beta_h_d_WE.Mai = (.Q_h_b_Anteil_WE.Mai + .Q_h_ce_WE.Mai) / (Q_h_Max * DLL_Zone.Heizzeit_WE.Mai) * .f_hydr Else .Beta_h_d_WE.Mai = 0
                        If DLL_Zone.Heizzeit_WE.Juni > 0 Then .Beta_h_d_WE.Juni = (.Q_h_b_Anteil_WE.Juni + .Q_h_ce_WE.Juni) / (Q_h_Max * DLL_Zone.Heizzeit_WE.Juni) * .f_hydr Else .Beta_h_d_WE.Juni = 0
                        If DLL_Zone.Heizzeit_WE.Juli > 0 Then .Beta_h_d_WE.Juli = (.Q_h_b_Anteil_WE.Juli + .Q_h_ce_WE.Juli) / (Q_h_Max * DLL_Zone.Heizzeit_WE.Juli) * .f_hydr Else .Beta_h_d_WE.Juli = 0
                        If DLL_Zone.Heizzeit_WE.August > 0 Then .Beta_h_d_WE.August = (.Q_h_b_Anteil_WE.August + .Q_h_ce_WE.August) / (Q_h_Max * DLL_Zone.Heizzeit_WE.August) * .f_hydr Else .Beta_h_d_WE.August = 0
                        If DLL_Zone.Heizzeit_WE.September > 0 Then .Beta_h_d_WE.September = (.Q_h_b_Anteil_WE.September + .Q_h_ce_WE.September) / (Q_h_Max * DLL_Zone.Heizzeit_WE.September) * .f_hydr Else .Beta_h_d_WE.September = 0
                        If DLL_Zone.Heizzeit_WE.Oktober > 0 Then .Beta_h_d_WE.Oktober = (.Q_h_b_Anteil_WE.Oktober + .Q_h_ce_WE.Oktober) / (Q_h_Max * DLL_Zone.Heizzeit_WE.Oktober) * .f_hydr Else .Beta_h_d_WE.Oktober = 0
                        If DLL_Zone.Heizzeit_WE.November > 0 Then .Beta_h_d_WE.November = (.Q_h_b_Anteil_WE.November + .Q_h_ce_WE.November) / (Q_h_Max * DLL_Zone.Heizzeit_WE.November) * .f_hydr Else .Beta_h_d_WE.November = 0
                        If DLL_Zone.Heizzeit_WE.Dezember > 0 Then .Beta_h_d_WE.Dezember = (.Q_h_b_Anteil_WE.Dezember + .Q_h_ce_WE.Dezember) / (Q_h_Max * DLL_Zone.Heizzeit_WE.Dezember) * .f_hydr Else .Beta_h_d_WE.Dezember = 0

                        ' The WE factors are capped at 1 only after all months are set, exactly as
                        ' in the Normal branch.
                        If .Beta_h_d_WE.Januar > 1 Then .Beta_h_d_WE.Januar = 1
                        If .Beta_h_d_WE.Februar > 1 Then .Beta_h_d_WE.Februar = 1
                        If .Beta_h_d_WE.Maerz > 1 Then .Beta_h_d_WE.Maerz = 1
                        If .Beta_h_d_WE.April > 1 Then .Beta_h_d_WE.April = 1
                        If .Beta_h_d_WE.Mai > 1 Then .Beta_h_d_WE.Mai = 1
                        If .Beta_h_d_WE.Juni > 1 Then .Beta_h_d_WE.Juni = 1
                        If .Beta_h_d_WE.Juli > 1 Then .Beta_h_d_WE.Juli = 1
                        If .Beta_h_d_WE.August > 1 Then .Beta_h_d_WE.August = 1
                        If .Beta_h_d_WE.September > 1 Then .Beta_h_d_WE.September = 1
                        If .Beta_h_d_WE.Oktober > 1 Then .Beta_h_d_WE.Oktober = 1
                        If .Beta_h_d_WE.November > 1 Then .Beta_h_d_WE.November = 1
                        If .Beta_h_d_WE.Dezember > 1 Then .Beta_h_d_WE.Dezember = 1

                        ' The room setpoint comes from the WE usage profile. The system
                        ' temperatures, Netzform and .n are the same ones used for Normal.
                        .V_VL_m_d_WE = Berechnung_V_VL_m(.Beta_h_d_WE, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung, .n)
                        ' The return value depends on V_VL_m_d_WE from the line above, so the two
                        ' calls must keep this order.
                        .V_RL_m_d_WE = Berechnung_V_RL_m(.Beta_h_d_WE, DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur, DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung, .n, DLL_Zone.Heizung(DLL_Anlagennummer).Netzform, .V_VL_m_d_WE)
                        ' Both derived values use the WE return and flow results. Changing the
                        ' order of the two previous calls would feed them stale data.
                        .V_HK_d_WE = Berechnung_V_HK(.V_RL_m_d_WE, .V_VL_m_d_WE)
                        .V_HK_m_d_WE = Berechnung_V_HK_m(.V_RL_m_d_WE, .V_VL_m_d_WE)
                End Select
            End With
        Catch ex As Exception
            ' A failure anywhere in the branch shows the message and stack trace and then ends the
            ' sub normally. Months and fields written before the error keep their new values, and
            ' later ones keep their old values.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Fills Beta_h_s, V_VL_m_s, V_RL_m_s, V_HK_s and V_HK_m_s for the chosen usage. Unlike the
    ''' distribution factor, f_hydr scales only Q_h_b_Anteil + Q_h_ce. Q_h_d is then added unscaled
    ''' before dividing by Q_h_Max * Heizzeit. Because Q_h_d is read from DLL_Zone_Ergebnisse, it
    ''' has to be populated before this sub is called.
    ''' </summary>
    Sub Berechnung_Temperaturen_Speicher(Nutzung As VarNutzung)
        Try
            With DLL_Zone_Ergebnisse
                ' Like the distribution sub, this uses only January's maximum divided by 1000 as
                ' the reference for every month.
                Dim Q_h_Max As Single = DLL_Zone.Q_h_max.Januar / 1000
                ' MonatsWte berechnen
                Select Case Nutzung
                    ' Only Nutz and WE are handled. Any other VarNutzung value writes nothing.
                    Case VarNutzung.Nutz
                        ' Example: Q_h_Max = 12, heating time 300, Q_h_b_Anteil + Q_h_ce = 1800,
                        ' f_hydr = 1.02 and Q_h_d = 90 give (1836 + 90) / 3600 = 0.535. The
                        ' distribution sub gives 0.51 for the same inputs. A non-positive heating
                        ' time yields 0.
                        If DLL_Zone.Heizzeit_Normal.Januar > 0 Then .Beta_h_s_Normal.Januar = ((.Q_h_b_Anteil_Normal.Januar + .Q_h_ce_Normal.Januar) * .f_hydr + .Q_h_d_Normal.Januar) / (Q_h_Max * DLL_Zone.Heizzeit_Normal.Januar) Else .Beta_h_s_Normal.Januar = 0
                        If DLL_Zone.Heizzeit_Normal.Februar > 0 Then .Beta_h_s_Normal.Februar = ((.Q_h_b_Anteil_Normal.Februar + .Q_h_ce_Normal.Februar) * .f_hydr + .Q_h_d_Normal.Februar) / (Q_h_Max * DLL_Zone.Heizzeit_Normal.Februar) Else .Beta_h_s_Normal.Februar = 0
                        If DLL_Zone.Heizzeit_Normal.Maerz > 0 Then .Beta_h_s_Normal.Maerz = ((.Q_h_b_Anteil_Normal.Maerz + .Q_h_ce_Normal.Maerz) * .f_hydr + .Q_h_d_Normal.Maerz) / (Q_h_Max * DLL_Zone.Heizzeit_Normal.Maerz) Else .Beta_h_s_Normal.Maerz = 0
                        If DLL_Zone.Heizzeit_Normal.April > 0 Then .Beta_h_s_Normal.April = ((.Q_h_b_Anteil_Normal.April + .Q_h_ce_Normal.April) * .f_hydr + .Q_h_d_Normal.April) / (Q_h_Max * DLL_Zone.Heizzeit_Normal.April) Else .Beta_h_s_Normal.April = 0
                        If DLL_Zone.Heizzeit_Normal.Mai > 0 Then .Beta_h_s_Normal.Mai = ((.Q_h_b_Anteil_Normal.Mai + .Q_h_ce_Normal.Mai) * .f_hydr + .Q_h_d_Normal.Mai) / (Q_h_Max * DLL_Zone.Heizzeit_Normal.Mai) Else .Beta_h_s_Normal.Mai = 0
                        If DLL_Zone.Heizzeit_Normal.Juni > 0 Then .Beta_h_s_Normal.Juni = ((.Q_h_b_Anteil_Normal.Juni + .Q_h_ce_Normal.Juni) * .f_hydr + .Q_h_d_Normal.Juni) / (Q_h_Max * DLL_Zone.Heizzeit_Normal.Juni) Else .Beta_h_s_Normal.Juni = 0
                        If DLL_Zone.Heizzeit_Normal.Juli > 0 Then .Beta_h_s_Normal.Juli = ((.Q_h_b_Anteil_Normal.Juli + .Q_h_ce_Normal.Juli) * .f_hydr + .Q_h_d_Normal.Juli) / (Q_h_Max * DLL_Zone.Heizzeit_Normal.Juli) Else .Beta_h_s_Normal.Juli = 0
                        If DLL_Zone.Heizzeit_Normal.August > 0 Then .Beta_h_s_Normal.August = ((.Q_h_b_Anteil_Normal.August + .Q_h_ce_Normal.August) * .f_hydr + .Q_h_d_Normal.August) / (Q_h_Max * DLL_Zone.Heizzeit_Normal.August) Else .Beta_h_s_Normal.August = 0
                        If DLL_Zone.Heizzeit_Normal.September > 0 Then .Beta_h_s_Normal.September = ((.Q_h_b_Anteil_Normal.September + .Q_h_ce_Normal.September) * .f_hydr + .Q_h_d_Normal.September) / (Q_h_Max * DLL_Zone.Heizzeit_Normal.September) Else .Beta_h_s_Normal.September = 0
                        If DLL_Zone.Heizzeit_Normal.Oktober > 0 Then .Beta_h_s_Normal.Oktober = ((.Q_h_b_Anteil_Normal.Oktober + .Q_h_ce_Normal.Oktober) * .f_hydr + .Q_h_d_Normal.Oktober) / (Q_h_Max * DLL_Zone.Heizzeit_Normal.Oktober) Else .Beta_h_s_Normal.Oktober = 0
                        If DLL_Zone.Heizzeit_Normal.November > 0 Then .Beta_h_s_Normal.November = ((.Q_h_b_Anteil_Normal.November + .Q_h_ce_Normal.November) * .f_hydr + .Q_h_d_Normal.November) / (Q_h_Max * DLL_Zone.Heizzeit_Normal.November) Else .Beta_h_s_Normal.November = 0
                        If DLL_Zone.Heizzeit_Normal.Dezember > 0 Then .Beta_h_s_Normal.Dezember = ((.Q_h_b_Anteil_Normal.Dezember + .Q_h_ce_Normal.Dezember) * .f_hydr + .Q_h_d_Normal.Dezember) / (Q_h_Max * DLL_Zone.Heizzeit_Normal.Dezember) Else .Beta_h_s_Normal.Dezember = 0
                        ' This caps the storage factors at 1 once all months are filled. Values at
                        ' or below 1 are left unchanged.
                        If .Beta_h_s_Normal.Januar > 1 Then .Beta_h_s_Normal.Januar = 1
                        If .Beta_h_s_Normal.Februar > 1 Then .Beta_h_s_Normal.Februar = 1
                        If .Beta_h_s_Normal.Maerz > 1 Then .Beta_h_s_Normal.Maerz = 1
                        If .Beta_h_s_Normal.April > 1 Then .Beta_h_s_Normal.April = 1
                        If .Beta_h_s_Normal.Mai > 1 Then .Beta_h_s_Normal.Mai = 1
                        If .Beta_h_s_Normal.Juni > 1 Then .Beta_h_s_Normal.Juni = 1
                        If .Beta_h_s_Normal.Juli > 1 Then .Beta_h_s_Normal.Juli = 1
                        If .Beta_h_s_Normal.August > 1 Then .Beta_h_s_Normal.August = 1
                        If .Beta_h_s_Normal.September > 1 Then .Beta_h_s_Normal.September = 1
                        If .Beta_h_s_Normal.Oktober > 1 Then .Beta_h_s_Normal.Oktober = 1
                        If .Beta_h_s_Normal.November > 1 Then .Beta_h_s_Normal.November = 1
                        If .Beta_h_s_Normal.Dezember > 1 Then .Beta_h_s_Normal.Dezember = 1
                        ' The same helper as in the distribution sub, but fed the storage factors.
                        ' The results go to the _s fields, so the _d results are not overwritten.
                        .V_VL_m_s_Normal = Berechnung_V_VL_m(.Beta_h_s_Normal, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung, .n)
                        ' This needs V_VL_m_s_Normal from the preceding call, together with the
                        ' same heating entry's Ruecklauftemperatur and Netzform.
                        .V_RL_m_s_Normal = Berechnung_V_RL_m(.Beta_h_s_Normal, DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur, DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung, .n, DLL_Zone.Heizung(DLL_Anlagennummer).Netzform, .V_VL_m_s_Normal)
                        ' The derived values combine the storage return and flow results, so they
                        ' must follow the two calls above.
                        .V_HK_s_Normal = Berechnung_V_HK(.V_RL_m_s_Normal, .V_VL_m_s_Normal)
                        .V_HK_m_s_Normal = Berechnung_V_HK_m(.V_RL_m_s_Normal, .V_VL_m_s_Normal)
                    ' The WE branch repeats the Normal storage steps with Heizzeit_WE,
                    ' Q_h_b_Anteil_WE, Q_h_ce_WE and Q_h_d_WE.
                    Case VarNutzung.WE
                        ' As in the Normal branch, f_hydr applies only to Q_h_b_Anteil_WE +
                        ' Q_h_ce_WE, and Q_h_d_WE is added afterwards. A non-positive heating time
                        ' gives 0.
                        If DLL_Zone.Heizzeit_WE.Januar > 0 Then .Beta_h_s_WE.Januar = ((.Q_h_b_Anteil_WE.Januar + .Q_h_ce_WE.Januar) * .f_hydr + .Q_h_d_WE.Januar) / (Q_h_Max * DLL_Zone.Heizzeit_WE.Januar) Else .Beta_h_s_WE.Januar = 0
                        If DLL_Zone.Heizzeit_WE.Februar > 0 Then .Beta_h_s_WE.Februar = ((.Q_h_b_Anteil_WE.Februar + .Q_h_ce_WE.Februar) * .f_hydr + .Q_h_d_WE.Februar) / (Q_h_Max * DLL_Zone.Heizzeit_WE.Februar) Else .Beta_h_s_WE.Februar = 0
                        If DLL_Zone.Heizzeit_WE.Maerz > 0 Then .Beta_h_s_WE.Maerz = ((.Q_h_b_Anteil_WE.Maerz + .Q_h_ce_WE.Maerz) * .f_hydr + .Q_h_d_WE.Maerz) / (Q_h_Max * DLL_Zone.Heizzeit_WE.Maerz) Else .Beta_h_s_WE.Maerz = 0
                        If DLL_Zone.Heizzeit_WE.April > 0 Then .Beta_h_s_WE.April = ((.Q_h_b_Anteil_WE.April + .Q_h_ce_WE.April) * .f_hydr + .Q_h_d_WE.April) / (Q_h_Max * DLL_Zone.Heizzeit_WE.April) Else .Beta_h_s_WE.April = 0
                        If DLL_Zone.Heizzeit_WE.Mai > 0 Then .Beta_h_s_WE.Mai = ((.Q_h_b_Anteil_WE.Mai + .Q_h_ce_WE.Mai) * .f_hydr + .Q_h_d_WE.Mai) / (Q_h_Max * DLL_Zone.Heizzeit_WE.Mai) Else .Beta_h_s_WE.Mai = 0
                        If DLL_Zone.Heizzeit_WE.Juni > 0 Then .Beta_h_s_WE.Juni = ((.Q_h_b_Anteil_WE.Juni + .Q_h_ce_WE.Juni) * .f_hydr + .Q_h_d_WE.Juni) / (Q_h_Max * DLL_Zone.Heizzeit_WE.Juni) Else .Beta_h_s_WE.Juni = 0
                        If DLL_Zone.Heizzeit_WE.Juli > 0 Then .Beta_h_s_WE.Juli = ((.Q_h_b_Anteil_WE.Juli + .Q_h_ce_WE.Juli) * .f_hydr + .Q_h_d_WE.Juli) / (Q_h_Max * DLL_Zone.Heizzeit_WE.Juli) Else .Beta_h_s_WE.Juli = 0
                        If DLL_Zone.Heizzeit_WE.August > 0 Then .Beta_h_s_WE.August = ((.Q_h_b_Anteil_WE.August + .Q_h_ce_WE.August) * .f_hydr + .Q_h_d_WE.August) / (Q_h_Max * DLL_Zone.Heizzeit_WE.August) Else .Beta_h_s_WE.August = 0
                        If DLL_Zone.Heizzeit_WE.September > 0 Then .Beta_h_s_WE.September = ((.Q_h_b_Anteil_WE.September + .Q_h_ce_WE.September) * .f_hydr + .Q_h_d_WE.September) / (Q_h_Max * DLL_Zone.Heizzeit_WE.September) Else .Beta_h_s_WE.September = 0
                        If DLL_Zone.Heizzeit_WE.Oktober > 0 Then .Beta_h_s_WE.Oktober = ((.Q_h_b_Anteil_WE.Oktober + .Q_h_ce_WE.Oktober) * .f_hydr + .Q_h_d_WE.Oktober) / (Q_h_Max * DLL_Zone.Heizzeit_WE.Oktober) Else .Beta_h_s_WE.Oktober = 0
                        If DLL_Zone.Heizzeit_WE.November > 0 Then .Beta_h_s_WE.November = ((.Q_h_b_Anteil_WE.November + .Q_h_ce_WE.November) * .f_hydr + .Q_h_d_WE.November) / (Q_h_Max * DLL_Zone.Heizzeit_WE.November) Else .Beta_h_s_WE.November = 0
                        If DLL_Zone.Heizzeit_WE.Dezember > 0 Then .Beta_h_s_WE.Dezember = ((.Q_h_b_Anteil_WE.Dezember + .Q_h_ce_WE.Dezember) * .f_hydr + .Q_h_d_WE.Dezember) / (Q_h_Max * DLL_Zone.Heizzeit_WE.Dezember) Else .Beta_h_s_WE.Dezember = 0

                        ' The WE storage factors are capped at 1 after all twelve months are set.
                        If .Beta_h_s_WE.Januar > 1 Then .Beta_h_s_WE.Januar = 1
                        If .Beta_h_s_WE.Februar > 1 Then .Beta_h_s_WE.Februar = 1
                        If .Beta_h_s_WE.Maerz > 1 Then .Beta_h_s_WE.Maerz = 1
                        If .Beta_h_s_WE.April > 1 Then .Beta_h_s_WE.April = 1
                        If .Beta_h_s_WE.Mai > 1 Then .Beta_h_s_WE.Mai = 1
                        If .Beta_h_s_WE.Juni > 1 Then .Beta_h_s_WE.Juni = 1
                        If .Beta_h_s_WE.Juli > 1 Then .Beta_h_s_WE.Juli = 1
                        If .Beta_h_s_WE.August > 1 Then .Beta_h_s_WE.August = 1
                        If .Beta_h_s_WE.September > 1 Then .Beta_h_s_WE.September = 1
                        If .Beta_h_s_WE.Oktober > 1 Then .Beta_h_s_WE.Oktober = 1
                        If .Beta_h_s_WE.November > 1 Then .Beta_h_s_WE.November = 1
                        If .Beta_h_s_WE.Dezember > 1 Then .Beta_h_s_WE.Dezember = 1
                        ' The setpoint comes from the WE usage profile, and the system
                        ' temperatures come from the selected DLL_Zone.Heizung entry.
                        .V_VL_m_s_WE = Berechnung_V_VL_m(.Beta_h_s_WE, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung, .n)
                        ' The flow result from the line above is an input here, so the order of
                        ' these two calls must stay as it is.
                        .V_RL_m_s_WE = Berechnung_V_RL_m(.Beta_h_s_WE, DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur, DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung, .n, DLL_Zone.Heizung(DLL_Anlagennummer).Netzform, .V_VL_m_s_WE)
                        ' Both values are derived from the WE storage return and flow results
                        ' computed just before.
                        .V_HK_s_WE = Berechnung_V_HK(.V_RL_m_s_WE, .V_VL_m_s_WE)
                        .V_HK_m_s_WE = Berechnung_V_HK_m(.V_RL_m_s_WE, .V_VL_m_s_WE)
                End Select
            End With
        Catch ex As Exception
            ' As in the distribution sub, an exception only produces a message box. The caller
            ' gets no signal, and any fields not yet written keep their previous values.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
#End Region

#End Region


End Class
