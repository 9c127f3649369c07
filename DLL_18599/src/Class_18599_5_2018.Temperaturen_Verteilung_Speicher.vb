' Derives monthly load ratios for a zone's heating distribution and storage stages, then turns
' them into circuit temperature values. Both procedures read demands, heating hours and plant
' settings from DLL_Zone and write their results into DLL_Zone_Ergebnisse. The Nutzung argument
' picks either the Normal or the WE set of fields. Each procedure first fills twelve monthly Beta
' values and caps them at 1. It then passes the twelve-month set to Berechnung_V_VL_m,
' Berechnung_V_RL_m, Berechnung_V_HK and Berechnung_V_HK_m in that order, because the return value
' needs the flow value and the circuit values need both. Errors are not raised to the caller; they
' are shown in a message box.
Imports DLL_Structure.Class_Structure
Partial Public Class Class_18599_5_2018

    'Klassenstruktur

    Public Sub Berechnung_Temperaturen_Verteilung(ByVal Nutzung As VarNutzung)

        ' Any exception in the steps below is caught at the end. Fields written before the failure
        ' keep their new values, and later fields keep whatever they held before the call.
        Try
            ' Every member starting with a dot is read from or written to DLL_Zone_Ergebnisse.
            ' Inputs without the dot come from DLL_Zone, so both objects and DLL_Anlagennummer
            ' must be set before this runs.
            With DLL_Zone_Ergebnisse
                ' The January peak load, divided by 1000, is the reference power for all twelve
                ' months, not each month's own peak. Example: a Q_h_max.Januar of 20000 gives 20.
                Dim Leistung_h_max As Single = DLL_Zone.Q_h_max.Januar / 1000

                ' Only Nutz and WE do any work. Any other VarNutzung value falls through the
                ' Select and leaves all results untouched.
                Select Case Nutzung

                    ' Normal usage: this branch uses the Normal demands, heating hours, room set
                    ' temperature and result fields throughout.
                    Case VarNutzung.Nutz
                        ' Divides the month's Q_h_b_Anteil plus Q_h_ce by what the reference power
                        ' would supply over the heating hours, then multiplies by f_hydr. Example:
                        ' 3000 over 20 times 300 gives 0.5, and times an f_hydr of 1.02 gives
                        ' 0.51. A month with no heating hours gets 0, which avoids dividing by
                        ' zero hours. The guard does not cover a zero reference power.
                        If DLL_Zone.Heizzeit_Normal.Januar > 0 Then _
                        .Beta_h_d_Normal.Januar = (.Q_h_b_Anteil_Normal.Januar + .Q_h_ce_Normal.Januar) / (Leistung_h_max * DLL_Zone.Heizzeit_Normal.Januar) * .f_hydr Else _
                        .Beta_h_d_Normal.Januar = 0
                        If DLL_Zone.Heizzeit_Normal.Februar > 0 Then _
                        .Beta_h_d_Normal.Februar = (.Q_h_b_Anteil_Normal.Februar + .Q_h_ce_Normal.Februar) / (Leistung_h_max * DLL_Zone.Heizzeit_Normal.Februar) * .f_hydr Else _
                        .Beta_h_d_Normal.Februar = 0
                        If DLL_Zone.Heizzeit_Normal.Maerz > 0 Then _
                        .Beta_h_d_Normal.Maerz = (.Q_h_b_Anteil_Normal.Maerz + .Q_h_ce_Normal.Maerz) / (Leistung_h_max * DLL_Zone.Heizzeit_Normal.Maerz) * .f_hydr Else _
                        .Beta_h_d_Normal.Maerz = 0
                        If DLL_Zone.Heizzeit_Normal.April > 0 Then _
                        .Beta_h_d_Normal.April = (.Q_h_b_Anteil_Normal.April + .Q_h_ce_Normal.April) / (Leistung_h_max * DLL_Zone.Heizzeit_Normal.April) * .f_hydr Else _
                        .Beta_h_d_Normal.April = 0
                        If DLL_Zone.Heizzeit_Normal.Mai > 0 Then _
                        .Beta_h_d_Normal.Mai = (.Q_h_b_Anteil_Normal.Mai + .Q_h_ce_Normal.Mai) / (Leistung_h_max * DLL_Zone.Heizzeit_Normal.Mai) * .f_hydr Else _
                        .Beta_h_d_Normal.Mai = 0
                        If DLL_Zone.Heizzeit_Normal.Juni > 0 Then _
                        .Beta_h_d_Normal.Juni = (.Q_h_b_Anteil_Normal.Juni + .Q_h_ce_Normal.Juni) / (Leistung_h_max * DLL_Zone.Heizzeit_Normal.Juni) * .f_hydr Else _
                        .Beta_h_d_Normal.Juni = 0
                        If DLL_Zone.Heizzeit_Normal.Juli > 0 Then _
                        .Beta_h_d_Normal.Juli = (.Q_h_b_Anteil_Normal.Juli + .Q_h_ce_Normal.Juli) / (Leistung_h_max * DLL_Zone.Heizzeit_Normal.Juli) * .f_hydr Else _
                        .Beta_h_d_Normal.Juli = 0
                        If DLL_Zone.Heizzeit_Normal.August > 0 Then _
                        .Beta_h_d_Normal.August = (.Q_h_b_Anteil_Normal.August + .Q_h_ce_Normal.August) / (Leistung_h_max * DLL_Zone.Heizzeit_Normal.August) * .f_hydr Else _
                        .Beta_h_d_Normal.August = 0
                        If DLL_Zone.Heizzeit_Normal.September > 0 Then _
                        .Beta_h_d_Normal.September = (.Q_h_b_Anteil_Normal.September + .Q_h_ce_Normal.September) / (Leistung_h_max * DLL_Zone.Heizzeit_Normal.September) * .f_hydr Else _
                        .Beta_h_d_Normal.September = 0
                        If DLL_Zone.Heizzeit_Normal.Oktober > 0 Then _
                        .Beta_h_d_Normal.Oktober = (.Q_h_b_Anteil_Normal.Oktober + .Q_h_ce_Normal.Oktober) / (Leistung_h_max * DLL_Zone.Heizzeit_Normal.Oktober) * .f_hydr Else _
                        .Beta_h_d_Normal.Oktober = 0
                        If DLL_Zone.Heizzeit_Normal.November > 0 Then _
                        .Beta_h_d_Normal.November = (.Q_h_b_Anteil_Normal.November + .Q_h_ce_Normal.November) / (Leistung_h_max * DLL_Zone.Heizzeit_Normal.November) * .f_hydr Else _
                        .Beta_h_d_Normal.November = 0
                        ' Months are written one by one, so the month name must match across the
                        ' Heizzeit, demand and Beta fields in every pair of lines.
                        If DLL_Zone.Heizzeit_Normal.Dezember > 0 Then _
                        .Beta_h_d_Normal.Dezember = (.Q_h_b_Anteil_Normal.Dezember + .Q_h_ce_Normal.Dezember) / (Leistung_h_max * DLL_Zone.Heizzeit_Normal.Dezember) * .f_hydr Else _
                        .Beta_h_d_Normal.Dezember = 0

                        ' Caps each month at full load, so a month whose demand exceeds reference
                        ' power times hours counts as 1. With the numbers above, a sum of 7000
                        ' gives 1.19, which is stored as 1. Negative values are not raised to 0.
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

                        ' Computes the flow-side value for each month from the capped ratios, the
                        ' plant's flow temperature, the Normal room set temperature and .n. It
                        ' must run before the next line, which takes its result as input.
                        .V_VL_m_d_Normal = Berechnung_V_VL_m(.Beta_h_d_Normal, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung, .n)
                        ' The return-side value also depends on the network form and on the flow
                        ' result just computed. Swapping these two calls would pass a stale flow
                        ' value.
                        .V_RL_m_d_Normal = Berechnung_V_RL_m(.Beta_h_d_Normal, DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur, DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung, .n, DLL_Zone.Heizung(DLL_Anlagennummer).Netzform, .V_VL_m_d_Normal)
                        ' Both circuit results combine the return and flow values already stored,
                        ' so they are computed last.
                        .V_HK_d_Normal = Berechnung_V_HK(.V_RL_m_d_Normal, .V_VL_m_d_Normal)
                        .V_HK_m_d_Normal = Berechnung_V_HK_m(.V_RL_m_d_Normal, .V_VL_m_d_Normal)


                    ' Weekend-type usage repeats the Normal steps, but every demand, hour count,
                    ' set temperature and result is the WE variant. A change to one branch has to
                    ' be repeated in the other.
                    Case VarNutzung.WE
                        ' Uses the same formula as the Normal ratio. The reference power is still
                        ' the January value shared by both branches.
                        If DLL_Zone.Heizzeit_WE.Januar > 0 Then _
                        .Beta_h_d_WE.Januar = (.Q_h_b_Anteil_WE.Januar + .Q_h_ce_WE.Januar) / (Leistung_h_max * DLL_Zone.Heizzeit_WE.Januar) * .f_hydr Else _
                        .Beta_h_d_WE.Januar = 0
                        If DLL_Zone.Heizzeit_WE.Februar > 0 Then _
                        .Beta_h_d_WE.Februar = (.Q_h_b_Anteil_WE.Februar + .Q_h_ce_WE.Februar) / (Leistung_h_max * DLL_Zone.Heizzeit_WE.Februar) * .f_hydr Else _
                        .Beta_h_d_WE.Februar = 0
                        If DLL_Zone.Heizzeit_WE.Maerz > 0 Then _
                        .Beta_h_d_WE.Maerz = (.Q_h_b_Anteil_WE.Maerz + .Q_h_ce_WE.Maerz) / (Leistung_h_max * DLL_Zone.Heizzeit_WE.Maerz) * .f_hydr Else _
                        .Beta_h_d_WE.Maerz = 0
                        If DLL_Zone.Heizzeit_WE.April > 0 Then _
                        .Beta_h_d_WE.April = (.Q_h_b_Anteil_WE.April + .Q_h_ce_WE.April) / (Leistung_h_max * DLL_Zone.Heizzeit_WE.April) * .f_hydr Else _
                        .Beta_h_d_WE.April = 0
                        If DLL_Zone.Heizzeit_WE.Mai > 0 Then _
                        .Beta_h_d_WE.Mai = (.Q_h_b_Anteil_WE.Mai + .Q_h_ce_WE.Mai) / (Leistung_h_max * DLL_Zone.Heizzeit_WE.Mai) * .f_hydr Else _
                        .Beta_h_d_WE.Mai = 0
                        If DLL_Zone.Heizzeit_WE.Juni > 0 Then _
                        .Beta_h_d_WE.Juni = (.Q_h_b_Anteil_WE.Juni + .Q_h_ce_WE.Juni) / (Leistung_h_max * DLL_Zone.Heizzeit_WE.Juni) * .f_hydr Else _
                        .Beta_h_d_WE.Juni = 0
                        If DLL_Zone.Heizzeit_WE.Juli > 0 Then _
                        .Beta_h_d_WE.Juli = (.Q_h_b_Anteil_WE.Juli + .Q_h_ce_WE.Juli) / (Leistung_h_max * DLL_Zone.Heizzeit_WE.Juli) * .f_hydr Else _
                        .Beta_h_d_WE.Juli = 0
                        If DLL_Zone.Heizzeit_WE.August > 0 Then _
                        .Beta_h_d_WE.August = (.Q_h_b_Anteil_WE.August + .Q_h_ce_WE.August) / (Leistung_h_max * DLL_Zone.Heizzeit_WE.August) * .f_hydr Else _
                        .Beta_h_d_WE.August = 0
                        If DLL_Zone.Heizzeit_WE.September > 0 Then _
                        .Beta_h_d_WE.September = (.Q_h_b_Anteil_WE.September + .Q_h_ce_WE.September) / (Leistung_h_max * DLL_Zone.Heizzeit_WE.September) * .f_hydr Else _
                        .Beta_h_d_WE.September = 0
                        If DLL_Zone.Heizzeit_WE.Oktober > 0 Then _
                        .Beta_h_d_WE.Oktober = (.Q_h_b_Anteil_WE.Oktober + .Q_h_ce_WE.Oktober) / (Leistung_h_max * DLL_Zone.Heizzeit_WE.Oktober) * .f_hydr Else _
                        .Beta_h_d_WE.Oktober = 0
                        If DLL_Zone.Heizzeit_WE.November > 0 Then _
                        .Beta_h_d_WE.November = (.Q_h_b_Anteil_WE.November + .Q_h_ce_WE.November) / (Leistung_h_max * DLL_Zone.Heizzeit_WE.November) * .f_hydr Else _
                        .Beta_h_d_WE.November = 0
                        If DLL_Zone.Heizzeit_WE.Dezember > 0 Then _
                        .Beta_h_d_WE.Dezember = (.Q_h_b_Anteil_WE.Dezember + .Q_h_ce_WE.Dezember) / (Leistung_h_max * DLL_Zone.Heizzeit_WE.Dezember) * .f_hydr Else _
                        .Beta_h_d_WE.Dezember = 0

                        ' Capping must finish before the temperature calls below, which receive
                        ' the whole WE set at once.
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

                        ' Flow and return keep the same order dependency as in the Normal branch.
                        ' They use the WE room set temperature but the same flow and return
                        ' temperatures from Heizung(DLL_Anlagennummer).
                        .V_VL_m_d_WE = Berechnung_V_VL_m(.Beta_h_d_WE, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung, .n)
                        .V_RL_m_d_WE = Berechnung_V_RL_m(.Beta_h_d_WE, DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur, DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung, .n, DLL_Zone.Heizung(DLL_Anlagennummer).Netzform, .V_VL_m_d_WE)
                        .V_HK_d_WE = Berechnung_V_HK(.V_RL_m_d_WE, .V_VL_m_d_WE)
                        .V_HK_m_d_WE = Berechnung_V_HK_m(.V_RL_m_d_WE, .V_VL_m_d_WE)

                End Select
            End With

        Catch ex As Exception
            ' Shows the message and stack trace to the user. The procedure then returns normally,
            ' so callers cannot tell that the calculation stopped early.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' The storage stage has the same structure as the distribution procedure, but its ratio also
    ''' adds Q_h_d for the matching usage and writes to the _s fields.
    ''' </summary>
    Public Sub Berechnung_Temperaturen_Speicher(ByVal Nutzung As VarNutzung)


        ' Error handling works as in the distribution procedure: the message box replaces any
        ' exception the caller would otherwise see.
        Try
            With DLL_Zone_Ergebnisse

                ' Declared without As, so its type follows the project's Option Infer setting. Its
                ' value is the same January reference power as in the distribution procedure.
                Dim Leistung_h_max = DLL_Zone.Q_h_max.Januar / 1000

                ' Selects between the Normal and WE sets. Other values leave the storage results
                ' unchanged.
                Select Case Nutzung

                    ' Normal usage. Only the _s fields are written, so the _d results from the
                    ' distribution procedure stay as they were.
                    Case VarNutzung.Nutz
                        ' Here f_hydr scales only Q_h_b_Anteil plus Q_h_ce, and Q_h_d is added
                        ' unscaled before dividing. Example: 3000 times 1.02 plus 300, over 20
                        ' times 300, gives 3360/6000 = 0.56. That is higher than the 0.51
                        ' distribution ratio for the same month.
                        If DLL_Zone.Heizzeit_Normal.Januar > 0 Then _
                        .Beta_h_s_Normal.Januar = ((.Q_h_b_Anteil_Normal.Januar + .Q_h_ce_Normal.Januar) * .f_hydr + .Q_h_d_Normal.Januar) / (Leistung_h_max * DLL_Zone.Heizzeit_Normal.Januar) Else _
                        .Beta_h_s_Normal.Januar = 0
                        If DLL_Zone.Heizzeit_Normal.Februar > 0 Then _
                        .Beta_h_s_Normal.Februar = ((.Q_h_b_Anteil_Normal.Februar + .Q_h_ce_Normal.Februar) * .f_hydr + .Q_h_d_Normal.Februar) / (Leistung_h_max * DLL_Zone.Heizzeit_Normal.Februar) Else _
                        .Beta_h_s_Normal.Februar = 0
                        If DLL_Zone.Heizzeit_Normal.Maerz > 0 Then _
                        .Beta_h_s_Normal.Maerz = ((.Q_h_b_Anteil_Normal.Maerz + .Q_h_ce_Normal.Maerz) * .f_hydr + .Q_h_d_Normal.Maerz) / (Leistung_h_max * DLL_Zone.Heizzeit_Normal.Maerz) Else _
                        .Beta_h_s_Normal.Maerz = 0
                        If DLL_Zone.Heizzeit_Normal.April > 0 Then _
                        .Beta_h_s_Normal.April = ((.Q_h_b_Anteil_Normal.April + .Q_h_ce_Normal.April) * .f_hydr + .Q_h_d_Normal.April) / (Leistung_h_max * DLL_Zone.Heizzeit_Normal.April) Else _
                        .Beta_h_s_Normal.April = 0
                        If DLL_Zone.Heizzeit_Normal.Mai > 0 Then _
                        .Beta_h_s_Normal.Mai = ((.Q_h_b_Anteil_Normal.Mai + .Q_h_ce_Normal.Mai) * .f_hydr + .Q_h_d_Normal.Mai) / (Leistung_h_max * DLL_Zone.Heizzeit_Normal.Mai) Else _
                        .Beta_h_s_Normal.Mai = 0
                        If DLL_Zone.Heizzeit_Normal.Juni > 0 Then _
                        .Beta_h_s_Normal.Juni = ((.Q_h_b_Anteil_Normal.Juni + .Q_h_ce_Normal.Juni) * .f_hydr + .Q_h_d_Normal.Juni) / (Leistung_h_max * DLL_Zone.Heizzeit_Normal.Juni) Else _
                        .Beta_h_s_Normal.Juni = 0
                        If DLL_Zone.Heizzeit_Normal.Juli > 0 Then _
                        .Beta_h_s_Normal.Juli = ((.Q_h_b_Anteil_Normal.Juli + .Q_h_ce_Normal.Juli) * .f_hydr + .Q_h_d_Normal.Juli) / (Leistung_h_max * DLL_Zone.Heizzeit_Normal.Juli) Else _
                        .Beta_h_s_Normal.Juli = 0
                        If DLL_Zone.Heizzeit_Normal.August > 0 Then _
                        .Beta_h_s_Normal.August = ((.Q_h_b_Anteil_Normal.August + .Q_h_ce_Normal.August) * .f_hydr + .Q_h_d_Normal.August) / (Leistung_h_max * DLL_Zone.Heizzeit_Normal.August) Else _
                        .Beta_h_s_Normal.August = 0
                        If DLL_Zone.Heizzeit_Normal.September > 0 Then _
                        .Beta_h_s_Normal.September = ((.Q_h_b_Anteil_Normal.September + .Q_h_ce_Normal.September) * .f_hydr + .Q_h_d_Normal.September) / (Leistung_h_max * DLL_Zone.Heizzeit_Normal.September) Else _
                        .Beta_h_s_Normal.September = 0
                        If DLL_Zone.Heizzeit_Normal.Oktober > 0 Then _
                        .Beta_h_s_Normal.Oktober = ((.Q_h_b_Anteil_Normal.Oktober + .Q_h_ce_Normal.Oktober) * .f_hydr + .Q_h_d_Normal.Oktober) / (Leistung_h_max * DLL_Zone.Heizzeit_Normal.Oktober) Else _
                        .Beta_h_s_Normal.Oktober = 0
                        If DLL_Zone.Heizzeit_Normal.November > 0 Then _
                        .Beta_h_s_Normal.November = ((.Q_h_b_Anteil_Normal.November + .Q_h_ce_Normal.November) * .f_hydr + .Q_h_d_Normal.November) / (Leistung_h_max * DLL_Zone.Heizzeit_Normal.November) Else _
                        .Beta_h_s_Normal.November = 0
                        If DLL_Zone.Heizzeit_Normal.Dezember > 0 Then _
                        .Beta_h_s_Normal.Dezember = ((.Q_h_b_Anteil_Normal.Dezember + .Q_h_ce_Normal.Dezember) * .f_hydr + .Q_h_d_Normal.Dezember) / (Leistung_h_max * DLL_Zone.Heizzeit_Normal.Dezember) Else _
                        .Beta_h_s_Normal.Dezember = 0

                        ' Capped at 1 as before. When Q_h_d is positive, the storage ratio reaches
                        ' the cap at a lower demand than the distribution ratio does.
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

                        ' The four temperature steps match the distribution stage but take the
                        ' storage ratios and write to the _s result fields, in the same required
                        ' order.
                        .V_VL_m_s_Normal = Berechnung_V_VL_m(.Beta_h_s_Normal, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung, .n)
                        .V_RL_m_s_Normal = Berechnung_V_RL_m(.Beta_h_s_Normal, DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur, DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung, .n, DLL_Zone.Heizung(DLL_Anlagennummer).Netzform, .V_VL_m_s_Normal)
                        .V_HK_s_Normal = Berechnung_V_HK(.V_RL_m_s_Normal, .V_VL_m_s_Normal)
                        .V_HK_m_s_Normal = Berechnung_V_HK_m(.V_RL_m_s_Normal, .V_VL_m_s_Normal)


                    ' This branch reads Q_h_d_WE, so whatever value that field holds at call time
                    ' goes into every month's ratio.
                    Case VarNutzung.WE
                        If DLL_Zone.Heizzeit_WE.Januar > 0 Then _
                        .Beta_h_s_WE.Januar = ((.Q_h_b_Anteil_WE.Januar + .Q_h_ce_WE.Januar) * .f_hydr + .Q_h_d_WE.Januar) / (Leistung_h_max * DLL_Zone.Heizzeit_WE.Januar) Else _
                        .Beta_h_s_WE.Januar = 0
                        If DLL_Zone.Heizzeit_WE.Februar > 0 Then _
                        .Beta_h_s_WE.Februar = ((.Q_h_b_Anteil_WE.Februar + .Q_h_ce_WE.Februar) * .f_hydr + .Q_h_d_WE.Februar) / (Leistung_h_max * DLL_Zone.Heizzeit_WE.Februar) Else _
                        .Beta_h_s_WE.Februar = 0
                        If DLL_Zone.Heizzeit_WE.Maerz > 0 Then _
                        .Beta_h_s_WE.Maerz = ((.Q_h_b_Anteil_WE.Maerz + .Q_h_ce_WE.Maerz) * .f_hydr + .Q_h_d_WE.Maerz) / (Leistung_h_max * DLL_Zone.Heizzeit_WE.Maerz) Else _
                        .Beta_h_s_WE.Maerz = 0
                        If DLL_Zone.Heizzeit_WE.April > 0 Then _
                        .Beta_h_s_WE.April = ((.Q_h_b_Anteil_WE.April + .Q_h_ce_WE.April) * .f_hydr + .Q_h_d_WE.April) / (Leistung_h_max * DLL_Zone.Heizzeit_WE.April) Else _
                        .Beta_h_s_WE.April = 0
                        If DLL_Zone.Heizzeit_WE.Mai > 0 Then _
                        .Beta_h_s_WE.Mai = ((.Q_h_b_Anteil_WE.Mai + .Q_h_ce_WE.Mai) * .f_hydr + .Q_h_d_WE.Mai) / (Leistung_h_max * DLL_Zone.Heizzeit_WE.Mai) Else _
                        .Beta_h_s_WE.Mai = 0
                        If DLL_Zone.Heizzeit_WE.Juni > 0 Then _
                        .Beta_h_s_WE.Juni = ((.Q_h_b_Anteil_WE.Juni + .Q_h_ce_WE.Juni) * .f_hydr + .Q_h_d_WE.Juni) / (Leistung_h_max * DLL_Zone.Heizzeit_WE.Juni) Else _
                        .Beta_h_s_WE.Juni = 0
                        If DLL_Zone.Heizzeit_WE.Juli > 0 Then _
                        .Beta_h_s_WE.Juli = ((.Q_h_b_Anteil_WE.Juli + .Q_h_ce_WE.Juli) * .f_hydr + .Q_h_d_WE.Juli) / (Leistung_h_max * DLL_Zone.Heizzeit_WE.Juli) Else _
                        .Beta_h_s_WE.Juli = 0
                        If DLL_Zone.Heizzeit_WE.August > 0 Then _
                        .Beta_h_s_WE.August = ((.Q_h_b_Anteil_WE.August + .Q_h_ce_WE.August) * .f_hydr + .Q_h_d_WE.August) / (Leistung_h_max * DLL_Zone.Heizzeit_WE.August) Else _
                        .Beta_h_s_WE.August = 0
                        If DLL_Zone.Heizzeit_WE.September > 0 Then _
                        .Beta_h_s_WE.September = ((.Q_h_b_Anteil_WE.September + .Q_h_ce_WE.September) * .f_hydr + .Q_h_d_WE.September) / (Leistung_h_max * DLL_Zone.Heizzeit_WE.September) Else _
                        .Beta_h_s_WE.September = 0
                        If DLL_Zone.Heizzeit_WE.Oktober > 0 Then _
                        .Beta_h_s_WE.Oktober = ((.Q_h_b_Anteil_WE.Oktober + .Q_h_ce_WE.Oktober) * .f_hydr + .Q_h_d_WE.Oktober) / (Leistung_h_max * DLL_Zone.Heizzeit_WE.Oktober) Else _
                        .Beta_h_s_WE.Oktober = 0
                        If DLL_Zone.Heizzeit_WE.November > 0 Then _
                        .Beta_h_s_WE.November = ((.Q_h_b_Anteil_WE.November + .Q_h_ce_WE.November) * .f_hydr + .Q_h_d_WE.November) / (Leistung_h_max * DLL_Zone.Heizzeit_WE.November) Else _
                        .Beta_h_s_WE.November = 0
                        If DLL_Zone.Heizzeit_WE.Dezember > 0 Then _
                        .Beta_h_s_WE.Dezember = ((.Q_h_b_Anteil_WE.Dezember + .Q_h_ce_WE.Dezember) * .f_hydr + .Q_h_d_WE.Dezember) / (Leistung_h_max * DLL_Zone.Heizzeit_WE.Dezember) Else _
                        .Beta_h_s_WE.Dezember = 0

                        ' A month with zero WE heating hours was set to 0 above and passes the cap
                        ' unchanged.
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

                        ' Flow comes first again, because the return step on the next line takes
                        ' the flow result as input.
                        .V_VL_m_s_WE = Berechnung_V_VL_m(.Beta_h_s_WE, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung, .n)
                        .V_RL_m_s_WE = Berechnung_V_RL_m(.Beta_h_s_WE, DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur, DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung, .n, DLL_Zone.Heizung(DLL_Anlagennummer).Netzform, .V_VL_m_s_WE)
                        .V_HK_s_WE = Berechnung_V_HK(.V_RL_m_s_WE, .V_VL_m_s_WE)
                        .V_HK_m_s_WE = Berechnung_V_HK_m(.V_RL_m_s_WE, .V_VL_m_s_WE)

                End Select
            End With


        Catch ex As Exception
            ' A failure in either branch ends here. Results already written stay in
            ' DLL_Zone_Ergebnisse, mixed with values from earlier runs.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

End Class
