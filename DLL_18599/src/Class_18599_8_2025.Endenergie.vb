' Works out the monthly and annual domestic hot water energy figures for one zone and one hot
' water system, either for the "Nutz" variant or the "WE" variant chosen by the caller. Each stage
' fills monthly record fields on DLL_Zone_Ergebnisse and later stages read them back, so the order
' matters: regained heat, then generator output with and without the solar deduction, then
' delivered energy by generator type, then its Heizwert and primary energy, and last the auxiliary
' electricity with its own Heizwert and primary energy. The generator type, energy carrier and
' reference-building flags come from shared class state. Any exception ends the run and is only
' shown in a message box.
Imports System.Environment
Imports System.Math

Partial Public Class Class_18599_8_2025


    ''' <summary>
    ''' Nutzung picks one of two parallel sets of result fields (the "_Normal" fields for Nutz, the
    ''' "_WE" fields for WE), so a call for one variant never writes the other's results. A value
    ''' that is neither of these matches no case in any Select below and produces no monthly
    ''' results. The inputs it reads (Q_w_b, Q_w_ce, Q_w_d, Q_w_s, Q_w_g, Q_w_sol, Q_w_in and the
    ''' aux records) must already be filled for that variant when this runs, because they are only
    ''' read here.
    ''' </summary>
    Public Sub Berechnung_Endenergie(ByVal Nutzung As VarNutzung)

        ' Everything runs inside one Try. If a step throws, the steps before it have already
        ' written their results and the steps after it keep whatever they held before, so the zone
        ' results can be partly updated.
        Try

            ' Each field starting with a dot refers to DLL_Zone_Ergebnisse. Every result computed
            ' here is stored on that object and not returned.
            With DLL_Zone_Ergebnisse
                ' This is Single and is filled further down from table entry 10's Faktor_fHS_HI.
                ' It is the divisor for the aux Heizwert step and for the aux primary energy step.
                Dim f_PE_Strom As Single
                ' This is filled from the renewable primary energy factor of the same table entry
                ' 10. It is used only in the aux primary energy ratio.
                Dim f_PE_Strom_ern As Single

                ' --- Nutzenergie korrigieren
                Select Case Nutzung
                    ' The regained energy Q_w_reg is the sum of solar gain and the Q_w_in term,
                    ' worked out month by month. It has to be set before the delivered energy
                    ' step, which subtracts it. For example, Q_w_sol 30 plus Q_w_in 5 gives
                    ' Q_w_reg 35.
                    Case VarNutzung.Nutz
                        .Q_w_reg_Normal.Januar = .Q_w_sol_Normal.Januar + .Q_w_in_Normal.Januar
                        .Q_w_reg_Normal.Februar = .Q_w_sol_Normal.Februar + .Q_w_in_Normal.Februar
                        .Q_w_reg_Normal.Maerz = .Q_w_sol_Normal.Maerz + .Q_w_in_Normal.Maerz
                        .Q_w_reg_Normal.April = .Q_w_sol_Normal.April + .Q_w_in_Normal.April
                        .Q_w_reg_Normal.Mai = .Q_w_sol_Normal.Mai + .Q_w_in_Normal.Mai
                        .Q_w_reg_Normal.Juni = .Q_w_sol_Normal.Juni + .Q_w_in_Normal.Juni
                        .Q_w_reg_Normal.Juli = .Q_w_sol_Normal.Juli + .Q_w_in_Normal.Juli
                        .Q_w_reg_Normal.August = .Q_w_sol_Normal.August + .Q_w_in_Normal.August
                        .Q_w_reg_Normal.September = .Q_w_sol_Normal.September + .Q_w_in_Normal.September
                        .Q_w_reg_Normal.Oktober = .Q_w_sol_Normal.Oktober + .Q_w_in_Normal.Oktober
                        .Q_w_reg_Normal.November = .Q_w_sol_Normal.November + .Q_w_in_Normal.November
                        .Q_w_reg_Normal.Dezember = .Q_w_sol_Normal.Dezember + .Q_w_in_Normal.Dezember

                        ' The annual value is written only after all twelve months are set, so
                        ' Jahressumme sees this run's monthly values. The same pattern ends every
                        ' monthly block below.
                        .Q_w_reg_Normal.Jahr = Jahressumme(.Q_w_reg_Normal)

                    ' This is the same sum as the Nutz branch but reads and writes only the "_WE"
                    ' records.
                    Case VarNutzung.WE
                        .Q_w_reg_WE.Januar = .Q_w_sol_WE.Januar + .Q_w_in_WE.Januar
                        .Q_w_reg_WE.Februar = .Q_w_sol_WE.Februar + .Q_w_in_WE.Februar
                        .Q_w_reg_WE.Maerz = .Q_w_sol_WE.Maerz + .Q_w_in_WE.Maerz
                        .Q_w_reg_WE.April = .Q_w_sol_WE.April + .Q_w_in_WE.April
                        .Q_w_reg_WE.Mai = .Q_w_sol_WE.Mai + .Q_w_in_WE.Mai
                        .Q_w_reg_WE.Juni = .Q_w_sol_WE.Juni + .Q_w_in_WE.Juni
                        .Q_w_reg_WE.Juli = .Q_w_sol_WE.Juli + .Q_w_in_WE.Juli
                        .Q_w_reg_WE.August = .Q_w_sol_WE.August + .Q_w_in_WE.August
                        .Q_w_reg_WE.September = .Q_w_sol_WE.September + .Q_w_in_WE.September
                        .Q_w_reg_WE.Oktober = .Q_w_sol_WE.Oktober + .Q_w_in_WE.Oktober
                        .Q_w_reg_WE.November = .Q_w_sol_WE.November + .Q_w_in_WE.November
                        .Q_w_reg_WE.Dezember = .Q_w_sol_WE.Dezember + .Q_w_in_WE.Dezember

                        .Q_w_reg_WE.Jahr = Jahressumme(.Q_w_reg_WE)
                End Select




                ' --- Gesamtbedarf an Endenergie ohne Solarabzug ----
                Select Case Nutzung
                    ' The generator output without the solar deduction adds the four loss and
                    ' demand parts b, ce, d and s. For example, 50 + 5 + 10 + 15 gives 80.
                    Case VarNutzung.Nutz
                        .Q_w_outg_ohne_Solarabzug_Normal.Januar = .Q_w_b_Normal.Januar + .Q_w_ce_Normal.Januar + .Q_w_d_Normal.Januar + .Q_w_s_Normal.Januar
                        .Q_w_outg_ohne_Solarabzug_Normal.Februar = .Q_w_b_Normal.Februar + .Q_w_ce_Normal.Februar + .Q_w_d_Normal.Februar + .Q_w_s_Normal.Februar
                        .Q_w_outg_ohne_Solarabzug_Normal.Maerz = .Q_w_b_Normal.Maerz + .Q_w_ce_Normal.Maerz + .Q_w_d_Normal.Maerz + .Q_w_s_Normal.Maerz
                        .Q_w_outg_ohne_Solarabzug_Normal.April = .Q_w_b_Normal.April + .Q_w_ce_Normal.April + .Q_w_d_Normal.April + .Q_w_s_Normal.April
                        .Q_w_outg_ohne_Solarabzug_Normal.Mai = .Q_w_b_Normal.Mai + .Q_w_ce_Normal.Mai + .Q_w_d_Normal.Mai + .Q_w_s_Normal.Mai
                        .Q_w_outg_ohne_Solarabzug_Normal.Juni = .Q_w_b_Normal.Juni + .Q_w_ce_Normal.Juni + .Q_w_d_Normal.Juni + .Q_w_s_Normal.Juni
                        .Q_w_outg_ohne_Solarabzug_Normal.Juli = .Q_w_b_Normal.Juli + .Q_w_ce_Normal.Juli + .Q_w_d_Normal.Juli + .Q_w_s_Normal.Juli
                        .Q_w_outg_ohne_Solarabzug_Normal.August = .Q_w_b_Normal.August + .Q_w_ce_Normal.August + .Q_w_d_Normal.August + .Q_w_s_Normal.August
                        .Q_w_outg_ohne_Solarabzug_Normal.September = .Q_w_b_Normal.September + .Q_w_ce_Normal.September + .Q_w_d_Normal.September + .Q_w_s_Normal.September
                        .Q_w_outg_ohne_Solarabzug_Normal.Oktober = .Q_w_b_Normal.Oktober + .Q_w_ce_Normal.Oktober + .Q_w_d_Normal.Oktober + .Q_w_s_Normal.Oktober
                        .Q_w_outg_ohne_Solarabzug_Normal.November = .Q_w_b_Normal.November + .Q_w_ce_Normal.November + .Q_w_d_Normal.November + .Q_w_s_Normal.November
                        .Q_w_outg_ohne_Solarabzug_Normal.Dezember = .Q_w_b_Normal.Dezember + .Q_w_ce_Normal.Dezember + .Q_w_d_Normal.Dezember + .Q_w_s_Normal.Dezember

                        ' The delivered energy step below starts from this value and not from the
                        ' solar-deducted one. Solar enters there only through Q_w_reg.
                        .Q_w_outg_ohne_Solarabzug_Normal.Jahr = Jahressumme(.Q_w_outg_ohne_Solarabzug_Normal)

                        ' This is the same four-part sum minus Q_w_sol. With the numbers above and
                        ' Q_w_sol 30, 80 − 30 gives 50. No later step in this method reads it, and
                        ' it is not clamped, so a month with a large solar gain can go negative
                        ' here.
                        .Q_w_outg_mit_Solarabzug_Normal.Januar = .Q_w_b_Normal.Januar + .Q_w_ce_Normal.Januar + .Q_w_d_Normal.Januar + .Q_w_s_Normal.Januar - .Q_w_sol_Normal.Januar
                        .Q_w_outg_mit_Solarabzug_Normal.Februar = .Q_w_b_Normal.Februar + .Q_w_ce_Normal.Februar + .Q_w_d_Normal.Februar + .Q_w_s_Normal.Februar - .Q_w_sol_Normal.Februar
                        .Q_w_outg_mit_Solarabzug_Normal.Maerz = .Q_w_b_Normal.Maerz + .Q_w_ce_Normal.Maerz + .Q_w_d_Normal.Maerz + .Q_w_s_Normal.Maerz - .Q_w_sol_Normal.Maerz
                        .Q_w_outg_mit_Solarabzug_Normal.April = .Q_w_b_Normal.April + .Q_w_ce_Normal.April + .Q_w_d_Normal.April + .Q_w_s_Normal.April - .Q_w_sol_Normal.April
                        .Q_w_outg_mit_Solarabzug_Normal.Mai = .Q_w_b_Normal.Mai + .Q_w_ce_Normal.Mai + .Q_w_d_Normal.Mai + .Q_w_s_Normal.Mai - .Q_w_sol_Normal.Mai
                        .Q_w_outg_mit_Solarabzug_Normal.Juni = .Q_w_b_Normal.Juni + .Q_w_ce_Normal.Juni + .Q_w_d_Normal.Juni + .Q_w_s_Normal.Juni - .Q_w_sol_Normal.Juni
                        .Q_w_outg_mit_Solarabzug_Normal.Juli = .Q_w_b_Normal.Juli + .Q_w_ce_Normal.Juli + .Q_w_d_Normal.Juli + .Q_w_s_Normal.Juli - .Q_w_sol_Normal.Juli
                        .Q_w_outg_mit_Solarabzug_Normal.August = .Q_w_b_Normal.August + .Q_w_ce_Normal.August + .Q_w_d_Normal.August + .Q_w_s_Normal.August - .Q_w_sol_Normal.August
                        .Q_w_outg_mit_Solarabzug_Normal.September = .Q_w_b_Normal.September + .Q_w_ce_Normal.September + .Q_w_d_Normal.September + .Q_w_s_Normal.September - .Q_w_sol_Normal.September
                        .Q_w_outg_mit_Solarabzug_Normal.Oktober = .Q_w_b_Normal.Oktober + .Q_w_ce_Normal.Oktober + .Q_w_d_Normal.Oktober + .Q_w_s_Normal.Oktober - .Q_w_sol_Normal.Oktober
                        .Q_w_outg_mit_Solarabzug_Normal.November = .Q_w_b_Normal.November + .Q_w_ce_Normal.November + .Q_w_d_Normal.November + .Q_w_s_Normal.November - .Q_w_sol_Normal.November
                        .Q_w_outg_mit_Solarabzug_Normal.Dezember = .Q_w_b_Normal.Dezember + .Q_w_ce_Normal.Dezember + .Q_w_d_Normal.Dezember + .Q_w_s_Normal.Dezember - .Q_w_sol_Normal.Dezember

                        ' The annual sum covers the unclamped monthly values, negatives included.
                        .Q_w_outg_mit_Solarabzug_Normal.Jahr = Jahressumme(.Q_w_outg_mit_Solarabzug_Normal)

                    ' The WE branch repeats both the with and without sums on the "_WE" records.
                    Case VarNutzung.WE
                        .Q_w_outg_ohne_Solarabzug_WE.Januar = .Q_w_b_WE.Januar + .Q_w_ce_WE.Januar + .Q_w_d_WE.Januar + .Q_w_s_WE.Januar
                        .Q_w_outg_ohne_Solarabzug_WE.Februar = .Q_w_b_WE.Februar + .Q_w_ce_WE.Februar + .Q_w_d_WE.Februar + .Q_w_s_WE.Februar
                        .Q_w_outg_ohne_Solarabzug_WE.Maerz = .Q_w_b_WE.Maerz + .Q_w_ce_WE.Maerz + .Q_w_d_WE.Maerz + .Q_w_s_WE.Maerz
                        .Q_w_outg_ohne_Solarabzug_WE.April = .Q_w_b_WE.April + .Q_w_ce_WE.April + .Q_w_d_WE.April + .Q_w_s_WE.April
                        .Q_w_outg_ohne_Solarabzug_WE.Mai = .Q_w_b_WE.Mai + .Q_w_ce_WE.Mai + .Q_w_d_WE.Mai + .Q_w_s_WE.Mai
                        .Q_w_outg_ohne_Solarabzug_WE.Juni = .Q_w_b_WE.Juni + .Q_w_ce_WE.Juni + .Q_w_d_WE.Juni + .Q_w_s_WE.Juni
                        .Q_w_outg_ohne_Solarabzug_WE.Juli = .Q_w_b_WE.Juli + .Q_w_ce_WE.Juli + .Q_w_d_WE.Juli + .Q_w_s_WE.Juli
                        .Q_w_outg_ohne_Solarabzug_WE.August = .Q_w_b_WE.August + .Q_w_ce_WE.August + .Q_w_d_WE.August + .Q_w_s_WE.August
                        .Q_w_outg_ohne_Solarabzug_WE.September = .Q_w_b_WE.September + .Q_w_ce_WE.September + .Q_w_d_WE.September + .Q_w_s_WE.September
                        .Q_w_outg_ohne_Solarabzug_WE.Oktober = .Q_w_b_WE.Oktober + .Q_w_ce_WE.Oktober + .Q_w_d_WE.Oktober + .Q_w_s_WE.Oktober
                        .Q_w_outg_ohne_Solarabzug_WE.November = .Q_w_b_WE.November + .Q_w_ce_WE.November + .Q_w_d_WE.November + .Q_w_s_WE.November
                        .Q_w_outg_ohne_Solarabzug_WE.Dezember = .Q_w_b_WE.Dezember + .Q_w_ce_WE.Dezember + .Q_w_d_WE.Dezember + .Q_w_s_WE.Dezember

                        .Q_w_outg_ohne_Solarabzug_WE.Jahr = Jahressumme(.Q_w_outg_ohne_Solarabzug_WE)

                        .Q_w_outg_mit_Solarabzug_WE.Januar = .Q_w_b_WE.Januar + .Q_w_ce_WE.Januar + .Q_w_d_WE.Januar + .Q_w_s_WE.Januar - .Q_w_sol_WE.Januar
                        .Q_w_outg_mit_Solarabzug_WE.Februar = .Q_w_b_WE.Februar + .Q_w_ce_WE.Februar + .Q_w_d_WE.Februar + .Q_w_s_WE.Februar - .Q_w_sol_WE.Februar
                        .Q_w_outg_mit_Solarabzug_WE.Maerz = .Q_w_b_WE.Maerz + .Q_w_ce_WE.Maerz + .Q_w_d_WE.Maerz + .Q_w_s_WE.Maerz - .Q_w_sol_WE.Maerz
                        .Q_w_outg_mit_Solarabzug_WE.April = .Q_w_b_WE.April + .Q_w_ce_WE.April + .Q_w_d_WE.April + .Q_w_s_WE.April - .Q_w_sol_WE.April
                        .Q_w_outg_mit_Solarabzug_WE.Mai = .Q_w_b_WE.Mai + .Q_w_ce_WE.Mai + .Q_w_d_WE.Mai + .Q_w_s_WE.Mai - .Q_w_sol_WE.Mai
                        .Q_w_outg_mit_Solarabzug_WE.Juni = .Q_w_b_WE.Juni + .Q_w_ce_WE.Juni + .Q_w_d_WE.Juni + .Q_w_s_WE.Juni - .Q_w_sol_WE.Juni
                        .Q_w_outg_mit_Solarabzug_WE.Juli = .Q_w_b_WE.Juli + .Q_w_ce_WE.Juli + .Q_w_d_WE.Juli + .Q_w_s_WE.Juli - .Q_w_sol_WE.Juli
                        .Q_w_outg_mit_Solarabzug_WE.August = .Q_w_b_WE.August + .Q_w_ce_WE.August + .Q_w_d_WE.August + .Q_w_s_WE.August - .Q_w_sol_WE.August
                        .Q_w_outg_mit_Solarabzug_WE.September = .Q_w_b_WE.September + .Q_w_ce_WE.September + .Q_w_d_WE.September + .Q_w_s_WE.September - .Q_w_sol_WE.September
                        .Q_w_outg_mit_Solarabzug_WE.Oktober = .Q_w_b_WE.Oktober + .Q_w_ce_WE.Oktober + .Q_w_d_WE.Oktober + .Q_w_s_WE.Oktober - .Q_w_sol_WE.Oktober
                        .Q_w_outg_mit_Solarabzug_WE.November = .Q_w_b_WE.November + .Q_w_ce_WE.November + .Q_w_d_WE.November + .Q_w_s_WE.November - .Q_w_sol_WE.November
                        .Q_w_outg_mit_Solarabzug_WE.Dezember = .Q_w_b_WE.Dezember + .Q_w_ce_WE.Dezember + .Q_w_d_WE.Dezember + .Q_w_s_WE.Dezember - .Q_w_sol_WE.Dezember

                        .Q_w_outg_mit_Solarabzug_WE.Jahr = Jahressumme(.Q_w_outg_mit_Solarabzug_WE)
                End Select

                ' -------------------------------------
                ' Energiemenge ermitteln
                ' -------------------------------------
                Select DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ
                    ' The delivered energy formula depends on the generator type read from this
                    ' system's entry in DLL_Zone.Warmwasser. Types 1 to 49 and 100 add the
                    ' generator term Q_w_g. Types 60 and 61 scale by Q_w_g_Faktor instead. Types
                    ' 125 to 149 have a case with no statements. Any other type matches no case.
                    ' In both of those last situations, Q_w_f_BW keeps its earlier contents and
                    ' the Heizwert and primary energy steps below use those contents.
                    Case 1 To 49, 100      ' --- Wärmeerzeugung direkt ---

                        Select Case Nutzung  ' f_Ausnutzung wurde durch den Referenzmodus ersetzt.
                            Case VarNutzung.Nutz
                                ' Delivered energy equals output without the solar deduction, plus
                                ' the generator term, minus the regained energy. For example, 80 +
                                ' 12 − 35 gives 57.
                                .Q_w_f_BW_Normal.Januar = .Q_w_outg_ohne_Solarabzug_Normal.Januar + .Q_w_g_Normal.Januar - .Q_w_reg_Normal.Januar
                                .Q_w_f_BW_Normal.Februar = .Q_w_outg_ohne_Solarabzug_Normal.Februar + .Q_w_g_Normal.Februar - .Q_w_reg_Normal.Februar
                                .Q_w_f_BW_Normal.Maerz = .Q_w_outg_ohne_Solarabzug_Normal.Maerz + .Q_w_g_Normal.Maerz - .Q_w_reg_Normal.Maerz
                                .Q_w_f_BW_Normal.April = .Q_w_outg_ohne_Solarabzug_Normal.April + .Q_w_g_Normal.April - .Q_w_reg_Normal.April
                                .Q_w_f_BW_Normal.Mai = .Q_w_outg_ohne_Solarabzug_Normal.Mai + .Q_w_g_Normal.Mai - .Q_w_reg_Normal.Mai
                                .Q_w_f_BW_Normal.Juni = .Q_w_outg_ohne_Solarabzug_Normal.Juni + .Q_w_g_Normal.Juni - .Q_w_reg_Normal.Juni
                                .Q_w_f_BW_Normal.Juli = .Q_w_outg_ohne_Solarabzug_Normal.Juli + .Q_w_g_Normal.Juli - .Q_w_reg_Normal.Juli
                                .Q_w_f_BW_Normal.August = .Q_w_outg_ohne_Solarabzug_Normal.August + .Q_w_g_Normal.August - .Q_w_reg_Normal.August
                                .Q_w_f_BW_Normal.September = .Q_w_outg_ohne_Solarabzug_Normal.September + .Q_w_g_Normal.September - .Q_w_reg_Normal.September
                                .Q_w_f_BW_Normal.Oktober = .Q_w_outg_ohne_Solarabzug_Normal.Oktober + .Q_w_g_Normal.Oktober - .Q_w_reg_Normal.Oktober
                                .Q_w_f_BW_Normal.November = .Q_w_outg_ohne_Solarabzug_Normal.November + .Q_w_g_Normal.November - .Q_w_reg_Normal.November
                                .Q_w_f_BW_Normal.Dezember = .Q_w_outg_ohne_Solarabzug_Normal.Dezember + .Q_w_g_Normal.Dezember - .Q_w_reg_Normal.Dezember

                                ' A month where the regained energy is larger than the demand
                                ' would come out negative. Such a month is set to 0. For example,
                                ' 80 + 12 − 130 gives −38, which is stored as 0. Without this,
                                ' negative months would lower the annual sum and the primary
                                ' energy.
                                If .Q_w_f_BW_Normal.Januar < 0 Then .Q_w_f_BW_Normal.Januar = 0
                                If .Q_w_f_BW_Normal.Februar < 0 Then .Q_w_f_BW_Normal.Februar = 0
                                If .Q_w_f_BW_Normal.Maerz < 0 Then .Q_w_f_BW_Normal.Maerz = 0
                                If .Q_w_f_BW_Normal.April < 0 Then .Q_w_f_BW_Normal.April = 0
                                If .Q_w_f_BW_Normal.Mai < 0 Then .Q_w_f_BW_Normal.Mai = 0
                                If .Q_w_f_BW_Normal.Juni < 0 Then .Q_w_f_BW_Normal.Juni = 0
                                If .Q_w_f_BW_Normal.Juli < 0 Then .Q_w_f_BW_Normal.Juli = 0
                                If .Q_w_f_BW_Normal.August < 0 Then .Q_w_f_BW_Normal.August = 0
                                If .Q_w_f_BW_Normal.September < 0 Then .Q_w_f_BW_Normal.September = 0
                                If .Q_w_f_BW_Normal.Oktober < 0 Then .Q_w_f_BW_Normal.Oktober = 0
                                If .Q_w_f_BW_Normal.November < 0 Then .Q_w_f_BW_Normal.November = 0
                                If .Q_w_f_BW_Normal.Dezember < 0 Then .Q_w_f_BW_Normal.Dezember = 0

                                ' The annual value is summed after clamping, so it never includes
                                ' a negative month.
                                .Q_w_f_BW_Normal.Jahr = Jahressumme(.Q_w_f_BW_Normal)


                            ' This branch applies the same formula and clamp to the "_WE" records.
                            Case VarNutzung.WE

                                .Q_w_f_BW_WE.Januar = .Q_w_outg_ohne_Solarabzug_WE.Januar + .Q_w_g_WE.Januar - .Q_w_reg_WE.Januar
                                .Q_w_f_BW_WE.Februar = .Q_w_outg_ohne_Solarabzug_WE.Februar + .Q_w_g_WE.Februar - .Q_w_reg_WE.Februar
                                .Q_w_f_BW_WE.Maerz = .Q_w_outg_ohne_Solarabzug_WE.Maerz + .Q_w_g_WE.Maerz - .Q_w_reg_WE.Maerz
                                .Q_w_f_BW_WE.April = .Q_w_outg_ohne_Solarabzug_WE.April + .Q_w_g_WE.April - .Q_w_reg_WE.April
                                .Q_w_f_BW_WE.Mai = .Q_w_outg_ohne_Solarabzug_WE.Mai + .Q_w_g_WE.Mai - .Q_w_reg_WE.Mai
                                .Q_w_f_BW_WE.Juni = .Q_w_outg_ohne_Solarabzug_WE.Juni + .Q_w_g_WE.Juni - .Q_w_reg_WE.Juni
                                .Q_w_f_BW_WE.Juli = .Q_w_outg_ohne_Solarabzug_WE.Juli + .Q_w_g_WE.Juli - .Q_w_reg_WE.Juli
                                .Q_w_f_BW_WE.August = .Q_w_outg_ohne_Solarabzug_WE.August + .Q_w_g_WE.August - .Q_w_reg_WE.August
                                .Q_w_f_BW_WE.September = .Q_w_outg_ohne_Solarabzug_WE.September + .Q_w_g_WE.September - .Q_w_reg_WE.September
                                .Q_w_f_BW_WE.Oktober = .Q_w_outg_ohne_Solarabzug_WE.Oktober + .Q_w_g_WE.Oktober - .Q_w_reg_WE.Oktober
                                .Q_w_f_BW_WE.November = .Q_w_outg_ohne_Solarabzug_WE.November + .Q_w_g_WE.November - .Q_w_reg_WE.November
                                .Q_w_f_BW_WE.Dezember = .Q_w_outg_ohne_Solarabzug_WE.Dezember + .Q_w_g_WE.Dezember - .Q_w_reg_WE.Dezember

                                If .Q_w_f_BW_WE.Januar < 0 Then .Q_w_f_BW_WE.Januar = 0
                                If .Q_w_f_BW_WE.Februar < 0 Then .Q_w_f_BW_WE.Februar = 0
                                If .Q_w_f_BW_WE.Maerz < 0 Then .Q_w_f_BW_WE.Maerz = 0
                                If .Q_w_f_BW_WE.April < 0 Then .Q_w_f_BW_WE.April = 0
                                If .Q_w_f_BW_WE.Mai < 0 Then .Q_w_f_BW_WE.Mai = 0
                                If .Q_w_f_BW_WE.Juni < 0 Then .Q_w_f_BW_WE.Juni = 0
                                If .Q_w_f_BW_WE.Juli < 0 Then .Q_w_f_BW_WE.Juli = 0
                                If .Q_w_f_BW_WE.August < 0 Then .Q_w_f_BW_WE.August = 0
                                If .Q_w_f_BW_WE.September < 0 Then .Q_w_f_BW_WE.September = 0
                                If .Q_w_f_BW_WE.Oktober < 0 Then .Q_w_f_BW_WE.Oktober = 0
                                If .Q_w_f_BW_WE.November < 0 Then .Q_w_f_BW_WE.November = 0
                                If .Q_w_f_BW_WE.Dezember < 0 Then .Q_w_f_BW_WE.Dezember = 0

                                .Q_w_f_BW_WE.Jahr = Jahressumme(.Q_w_f_BW_WE)
                        End Select


                    ' For these combined systems the generator effect is a multiplier on the
                    ' generator output, not an added amount.
                    Case 60, 61  ' --- Kombianlagen ---

                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                ' Delivered energy equals output without the solar deduction,
                                ' times Q_w_g_Faktor, minus the regained energy. For example, 80 ×
                                ' 1.2 − 35 gives 61. A single Q_w_g_Faktor value is shared by both
                                ' variants and all months.
                                .Q_w_f_BW_Normal.Januar = .Q_w_outg_ohne_Solarabzug_Normal.Januar * .Q_w_g_Faktor - .Q_w_reg_Normal.Januar
                                .Q_w_f_BW_Normal.Februar = .Q_w_outg_ohne_Solarabzug_Normal.Februar * .Q_w_g_Faktor - .Q_w_reg_Normal.Februar
                                .Q_w_f_BW_Normal.Maerz = .Q_w_outg_ohne_Solarabzug_Normal.Maerz * .Q_w_g_Faktor - .Q_w_reg_Normal.Maerz
                                .Q_w_f_BW_Normal.April = .Q_w_outg_ohne_Solarabzug_Normal.April * .Q_w_g_Faktor - .Q_w_reg_Normal.April
                                .Q_w_f_BW_Normal.Mai = .Q_w_outg_ohne_Solarabzug_Normal.Mai * .Q_w_g_Faktor - .Q_w_reg_Normal.Mai
                                .Q_w_f_BW_Normal.Juni = .Q_w_outg_ohne_Solarabzug_Normal.Juni * .Q_w_g_Faktor - .Q_w_reg_Normal.Juni
                                .Q_w_f_BW_Normal.Juli = .Q_w_outg_ohne_Solarabzug_Normal.Juli * .Q_w_g_Faktor - .Q_w_reg_Normal.Juli
                                .Q_w_f_BW_Normal.August = .Q_w_outg_ohne_Solarabzug_Normal.August * .Q_w_g_Faktor - .Q_w_reg_Normal.August
                                .Q_w_f_BW_Normal.September = .Q_w_outg_ohne_Solarabzug_Normal.September * .Q_w_g_Faktor - .Q_w_reg_Normal.September
                                .Q_w_f_BW_Normal.Oktober = .Q_w_outg_ohne_Solarabzug_Normal.Oktober * .Q_w_g_Faktor - .Q_w_reg_Normal.Oktober
                                .Q_w_f_BW_Normal.November = .Q_w_outg_ohne_Solarabzug_Normal.November * .Q_w_g_Faktor - .Q_w_reg_Normal.November
                                .Q_w_f_BW_Normal.Dezember = .Q_w_outg_ohne_Solarabzug_Normal.Dezember * .Q_w_g_Faktor - .Q_w_reg_Normal.Dezember

                                ' Each negative month is clamped to 0 before the annual sum, as in
                                ' the direct-generation case.
                                If .Q_w_f_BW_Normal.Januar < 0 Then .Q_w_f_BW_Normal.Januar = 0
                                If .Q_w_f_BW_Normal.Februar < 0 Then .Q_w_f_BW_Normal.Februar = 0
                                If .Q_w_f_BW_Normal.Maerz < 0 Then .Q_w_f_BW_Normal.Maerz = 0
                                If .Q_w_f_BW_Normal.April < 0 Then .Q_w_f_BW_Normal.April = 0
                                If .Q_w_f_BW_Normal.Mai < 0 Then .Q_w_f_BW_Normal.Mai = 0
                                If .Q_w_f_BW_Normal.Juni < 0 Then .Q_w_f_BW_Normal.Juni = 0
                                If .Q_w_f_BW_Normal.Juli < 0 Then .Q_w_f_BW_Normal.Juli = 0
                                If .Q_w_f_BW_Normal.August < 0 Then .Q_w_f_BW_Normal.August = 0
                                If .Q_w_f_BW_Normal.September < 0 Then .Q_w_f_BW_Normal.September = 0
                                If .Q_w_f_BW_Normal.Oktober < 0 Then .Q_w_f_BW_Normal.Oktober = 0
                                If .Q_w_f_BW_Normal.November < 0 Then .Q_w_f_BW_Normal.November = 0
                                If .Q_w_f_BW_Normal.Dezember < 0 Then .Q_w_f_BW_Normal.Dezember = 0

                                .Q_w_f_BW_Normal.Jahr = Jahressumme(.Q_w_f_BW_Normal)
                            ' The WE branch uses the same Q_w_g_Faktor with the "_WE" monthly
                            ' records.
                            Case VarNutzung.WE
                                .Q_w_f_BW_WE.Januar = .Q_w_outg_ohne_Solarabzug_WE.Januar * .Q_w_g_Faktor - .Q_w_reg_WE.Januar
                                .Q_w_f_BW_WE.Februar = .Q_w_outg_ohne_Solarabzug_WE.Februar * .Q_w_g_Faktor - .Q_w_reg_WE.Februar
                                .Q_w_f_BW_WE.Maerz = .Q_w_outg_ohne_Solarabzug_WE.Maerz * .Q_w_g_Faktor - .Q_w_reg_WE.Maerz
                                .Q_w_f_BW_WE.April = .Q_w_outg_ohne_Solarabzug_WE.April * .Q_w_g_Faktor - .Q_w_reg_WE.April
                                .Q_w_f_BW_WE.Mai = .Q_w_outg_ohne_Solarabzug_WE.Mai * .Q_w_g_Faktor - .Q_w_reg_WE.Mai
                                .Q_w_f_BW_WE.Juni = .Q_w_outg_ohne_Solarabzug_WE.Juni * .Q_w_g_Faktor - .Q_w_reg_WE.Juni
                                .Q_w_f_BW_WE.Juli = .Q_w_outg_ohne_Solarabzug_WE.Juli * .Q_w_g_Faktor - .Q_w_reg_WE.Juli
                                .Q_w_f_BW_WE.August = .Q_w_outg_ohne_Solarabzug_WE.August * .Q_w_g_Faktor - .Q_w_reg_WE.August
                                .Q_w_f_BW_WE.September = .Q_w_outg_ohne_Solarabzug_WE.September * .Q_w_g_Faktor - .Q_w_reg_WE.September
                                .Q_w_f_BW_WE.Oktober = .Q_w_outg_ohne_Solarabzug_WE.Oktober * .Q_w_g_Faktor - .Q_w_reg_WE.Oktober
                                .Q_w_f_BW_WE.November = .Q_w_outg_ohne_Solarabzug_WE.November * .Q_w_g_Faktor - .Q_w_reg_WE.November
                                .Q_w_f_BW_WE.Dezember = .Q_w_outg_ohne_Solarabzug_WE.Dezember * .Q_w_g_Faktor - .Q_w_reg_WE.Dezember

                                If .Q_w_f_BW_WE.Januar < 0 Then .Q_w_f_BW_WE.Januar = 0
                                If .Q_w_f_BW_WE.Februar < 0 Then .Q_w_f_BW_WE.Februar = 0
                                If .Q_w_f_BW_WE.Maerz < 0 Then .Q_w_f_BW_WE.Maerz = 0
                                If .Q_w_f_BW_WE.April < 0 Then .Q_w_f_BW_WE.April = 0
                                If .Q_w_f_BW_WE.Mai < 0 Then .Q_w_f_BW_WE.Mai = 0
                                If .Q_w_f_BW_WE.Juni < 0 Then .Q_w_f_BW_WE.Juni = 0
                                If .Q_w_f_BW_WE.Juli < 0 Then .Q_w_f_BW_WE.Juli = 0
                                If .Q_w_f_BW_WE.August < 0 Then .Q_w_f_BW_WE.August = 0
                                If .Q_w_f_BW_WE.September < 0 Then .Q_w_f_BW_WE.September = 0
                                If .Q_w_f_BW_WE.Oktober < 0 Then .Q_w_f_BW_WE.Oktober = 0
                                If .Q_w_f_BW_WE.November < 0 Then .Q_w_f_BW_WE.November = 0
                                If .Q_w_f_BW_WE.Dezember < 0 Then .Q_w_f_BW_WE.Dezember = 0

                                .Q_w_f_BW_WE.Jahr = Jahressumme(.Q_w_f_BW_WE)
                        End Select

                    Case 125 To 149 ' BHKW
                End Select

                ' -------------------------------------
                ' --- Primärenergie und CO2-Ausstoß ---
                ' -------------------------------------
                Dim fHS_HI = Konstante.Primaerenergiefaktor(CInt(DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Energietraeger)).Faktor_fHS_HI
                ' Both factors come from the primary energy table row chosen by the system's
                ' energy carrier, converted with CInt. The same row supplies the Heizwert divisor
                ' and the renewable factor.
                Dim pe_ern = Konstante.Primaerenergiefaktor(CInt(DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Energietraeger)).PE_Faktor_Erneuerbarer_Anteil
                ' For a residential reference building (both flags set), the carrier's factors are
                ' replaced. fHS_HI becomes 1, so the Heizwert step and the division below leave
                ' values unscaled. pe_ern becomes the fixed reference factor. In that case,
                ' primary energy is simply delivered energy times
                ' DLL_Referenzgebaeude_Primaerenergiefaktor.
                If DLL_Referenzgebaeude And DLL_Wohnbau Then
                    fHS_HI = 1
                    pe_ern = DLL_Referenzgebaeude_Primaerenergiefaktor
                End If


                ' Berechnung Heizwert Endenergie
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' The Heizwert record is built from the clamped Q_w_f_BW record using
                        ' fHS_HI. It is assigned as a whole record for the chosen variant only.
                        .Q_w_f_HW_Normal = Berechnung_Heizwert(.Q_w_f_BW_Normal, fHS_HI)    ' Verwendung von Brennwert Q_f
                    Case VarNutzung.WE
                        .Q_w_f_HW_WE = Berechnung_Heizwert(.Q_w_f_BW_WE, fHS_HI)    ' Verwendung von Brennwert Q_f
                End Select

                ' Berechnung Primärenergie
                Select Case Nutzung

                    Case VarNutzung.Nutz
                        ' Each month's primary energy is the month's delivered energy times pe_ern
                        ' divided by fHS_HI, the same ratio in every month. For example, 110 ×
                        ' (0.2 / 1.1) gives 20. With the reference-building override, 110 ×
                        ' (factor / 1) gives 110 times the factor.
                        .Q_w_p_Normal.Januar = .Q_w_f_BW_Normal.Januar * (pe_ern / fHS_HI)
                        .Q_w_p_Normal.Februar = .Q_w_f_BW_Normal.Februar * (pe_ern / fHS_HI)
                        .Q_w_p_Normal.Maerz = .Q_w_f_BW_Normal.Maerz * (pe_ern / fHS_HI)
                        .Q_w_p_Normal.April = .Q_w_f_BW_Normal.April * (pe_ern / fHS_HI)
                        .Q_w_p_Normal.Mai = .Q_w_f_BW_Normal.Mai * (pe_ern / fHS_HI)
                        .Q_w_p_Normal.Juni = .Q_w_f_BW_Normal.Juni * (pe_ern / fHS_HI)
                        .Q_w_p_Normal.Juli = .Q_w_f_BW_Normal.Juli * (pe_ern / fHS_HI)
                        .Q_w_p_Normal.August = .Q_w_f_BW_Normal.August * (pe_ern / fHS_HI)
                        .Q_w_p_Normal.September = .Q_w_f_BW_Normal.September * (pe_ern / fHS_HI)
                        .Q_w_p_Normal.Oktober = .Q_w_f_BW_Normal.Oktober * (pe_ern / fHS_HI)
                        .Q_w_p_Normal.November = .Q_w_f_BW_Normal.November * (pe_ern / fHS_HI)
                        .Q_w_p_Normal.Dezember = .Q_w_f_BW_Normal.Dezember * (pe_ern / fHS_HI)

                        ' Because the monthly inputs were clamped, the annual primary energy is
                        ' non-negative as long as pe_ern and fHS_HI are both positive.
                        .Q_w_p_Normal.Jahr = Jahressumme(.Q_w_p_Normal)

                    Case VarNutzung.WE
                        ' This applies the same ratio to the WE delivered energy.
                        .Q_w_p_WE.Januar = .Q_w_f_BW_WE.Januar * (pe_ern / fHS_HI)
                        .Q_w_p_WE.Februar = .Q_w_f_BW_WE.Februar * (pe_ern / fHS_HI)
                        .Q_w_p_WE.Maerz = .Q_w_f_BW_WE.Maerz * (pe_ern / fHS_HI)
                        .Q_w_p_WE.April = .Q_w_f_BW_WE.April * (pe_ern / fHS_HI)
                        .Q_w_p_WE.Mai = .Q_w_f_BW_WE.Mai * (pe_ern / fHS_HI)
                        .Q_w_p_WE.Juni = .Q_w_f_BW_WE.Juni * (pe_ern / fHS_HI)
                        .Q_w_p_WE.Juli = .Q_w_f_BW_WE.Juli * (pe_ern / fHS_HI)
                        .Q_w_p_WE.August = .Q_w_f_BW_WE.August * (pe_ern / fHS_HI)
                        .Q_w_p_WE.September = .Q_w_f_BW_WE.September * (pe_ern / fHS_HI)
                        .Q_w_p_WE.Oktober = .Q_w_f_BW_WE.Oktober * (pe_ern / fHS_HI)
                        .Q_w_p_WE.November = .Q_w_f_BW_WE.November * (pe_ern / fHS_HI)
                        .Q_w_p_WE.Dezember = .Q_w_f_BW_WE.Dezember * (pe_ern / fHS_HI)

                        .Q_w_p_WE.Jahr = Jahressumme(.Q_w_p_WE)
                End Select


                ' -------------------------------------
                ' Hilfsenergie ermitteln
                ' -------------------------------------
                ' Eintrag in Tabelle E_w_f (Endenergie), 15.12.2016
                ' Hilfsenergie von anderen Maschinen nicht im Ergebnis (Tabelle E_f_w)

                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' The auxiliary electricity for one month is the sum of the distribution,
                        ' storage, generator and solar aux records. For example, 3 + 1 + 4 + 2
                        ' gives 10. These values are not clamped.
                        .Q_w_f_BW_aux_Normal.Januar = .Q_w_d_aux_Normal.Januar + .Q_w_s_aux_Normal.Januar + .Q_w_g_aux_Normal.Januar + .Q_w_sol_aux_Normal.Januar
                        .Q_w_f_BW_aux_Normal.Februar = .Q_w_d_aux_Normal.Februar + .Q_w_s_aux_Normal.Februar + .Q_w_g_aux_Normal.Februar + .Q_w_sol_aux_Normal.Februar
                        .Q_w_f_BW_aux_Normal.Maerz = .Q_w_d_aux_Normal.Maerz + .Q_w_s_aux_Normal.Maerz + .Q_w_g_aux_Normal.Maerz + .Q_w_sol_aux_Normal.Maerz
                        .Q_w_f_BW_aux_Normal.April = .Q_w_d_aux_Normal.April + .Q_w_s_aux_Normal.April + .Q_w_g_aux_Normal.April + .Q_w_sol_aux_Normal.April
                        .Q_w_f_BW_aux_Normal.Mai = .Q_w_d_aux_Normal.Mai + .Q_w_s_aux_Normal.Mai + .Q_w_g_aux_Normal.Mai + .Q_w_sol_aux_Normal.Mai
                        .Q_w_f_BW_aux_Normal.Juni = .Q_w_d_aux_Normal.Juni + .Q_w_s_aux_Normal.Juni + .Q_w_g_aux_Normal.Juni + .Q_w_sol_aux_Normal.Juni
                        .Q_w_f_BW_aux_Normal.Juli = .Q_w_d_aux_Normal.Juli + .Q_w_s_aux_Normal.Juli + .Q_w_g_aux_Normal.Juli + .Q_w_sol_aux_Normal.Juli
                        .Q_w_f_BW_aux_Normal.August = .Q_w_d_aux_Normal.August + .Q_w_s_aux_Normal.August + .Q_w_g_aux_Normal.August + .Q_w_sol_aux_Normal.August
                        .Q_w_f_BW_aux_Normal.September = .Q_w_d_aux_Normal.September + .Q_w_s_aux_Normal.September + .Q_w_g_aux_Normal.September + .Q_w_sol_aux_Normal.September
                        .Q_w_f_BW_aux_Normal.Oktober = .Q_w_d_aux_Normal.Oktober + .Q_w_s_aux_Normal.Oktober + .Q_w_g_aux_Normal.Oktober + .Q_w_sol_aux_Normal.Oktober
                        .Q_w_f_BW_aux_Normal.November = .Q_w_d_aux_Normal.November + .Q_w_s_aux_Normal.November + .Q_w_g_aux_Normal.November + .Q_w_sol_aux_Normal.November
                        .Q_w_f_BW_aux_Normal.Dezember = .Q_w_d_aux_Normal.Dezember + .Q_w_s_aux_Normal.Dezember + .Q_w_g_aux_Normal.Dezember + .Q_w_sol_aux_Normal.Dezember

                        ' This annual aux value is the base for both the aux Heizwert step and the
                        ' aux primary energy step below.
                        .Q_w_f_BW_aux_Normal.Jahr = Jahressumme(.Q_w_f_BW_aux_Normal)

                    Case VarNutzung.WE
                        .Q_w_f_BW_aux_WE.Januar = .Q_w_d_aux_WE.Januar + .Q_w_s_aux_WE.Januar + .Q_w_g_aux_WE.Januar + .Q_w_sol_aux_WE.Januar
                        .Q_w_f_BW_aux_WE.Februar = .Q_w_d_aux_WE.Februar + .Q_w_s_aux_WE.Februar + .Q_w_g_aux_WE.Februar + .Q_w_sol_aux_WE.Februar
                        .Q_w_f_BW_aux_WE.Maerz = .Q_w_d_aux_WE.Maerz + .Q_w_s_aux_WE.Maerz + .Q_w_g_aux_WE.Maerz + .Q_w_sol_aux_WE.Maerz
                        .Q_w_f_BW_aux_WE.April = .Q_w_d_aux_WE.April + .Q_w_s_aux_WE.April + .Q_w_g_aux_WE.April + .Q_w_sol_aux_WE.April
                        .Q_w_f_BW_aux_WE.Mai = .Q_w_d_aux_WE.Mai + .Q_w_s_aux_WE.Mai + .Q_w_g_aux_WE.Mai + .Q_w_sol_aux_WE.Mai
                        .Q_w_f_BW_aux_WE.Juni = .Q_w_d_aux_WE.Juni + .Q_w_s_aux_WE.Juni + .Q_w_g_aux_WE.Juni + .Q_w_sol_aux_WE.Juni
                        .Q_w_f_BW_aux_WE.Juli = .Q_w_d_aux_WE.Juli + .Q_w_s_aux_WE.Juli + .Q_w_g_aux_WE.Juli + .Q_w_sol_aux_WE.Juli
                        .Q_w_f_BW_aux_WE.August = .Q_w_d_aux_WE.August + .Q_w_s_aux_WE.August + .Q_w_g_aux_WE.August + .Q_w_sol_aux_WE.August
                        .Q_w_f_BW_aux_WE.September = .Q_w_d_aux_WE.September + .Q_w_s_aux_WE.September + .Q_w_g_aux_WE.September + .Q_w_sol_aux_WE.September
                        .Q_w_f_BW_aux_WE.Oktober = .Q_w_d_aux_WE.Oktober + .Q_w_s_aux_WE.Oktober + .Q_w_g_aux_WE.Oktober + .Q_w_sol_aux_WE.Oktober
                        .Q_w_f_BW_aux_WE.November = .Q_w_d_aux_WE.November + .Q_w_s_aux_WE.November + .Q_w_g_aux_WE.November + .Q_w_sol_aux_WE.November
                        .Q_w_f_BW_aux_WE.Dezember = .Q_w_d_aux_WE.Dezember + .Q_w_s_aux_WE.Dezember + .Q_w_g_aux_WE.Dezember + .Q_w_sol_aux_WE.Dezember

                        .Q_w_f_BW_aux_WE.Jahr = Jahressumme(.Q_w_f_BW_aux_WE)
                End Select


                ' -------------------------------------
                ' --- Primärenergie und CO2-Ausstoß ---
                ' -------------------------------------
                ' Berechnung Heizwert
                ' Strom
                f_PE_Strom = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                ' The auxiliary electricity always uses table entry 10, whatever energy carrier
                ' the generator uses. The residential reference-building override above does not
                ' reach these two factors.
                f_PE_Strom_ern = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' The aux Heizwert uses the entry-10 divisor held in f_PE_Strom, not the
                        ' generator's fHS_HI.
                        .Q_w_f_HW_aux_Normal = Berechnung_Heizwert(.Q_w_f_BW_aux_Normal, f_PE_Strom)
                    Case VarNutzung.WE
                        .Q_w_f_HW_aux_WE = Berechnung_Heizwert(.Q_w_f_BW_aux_WE, f_PE_Strom)
                End Select

                ' Berechnung Primärenergie
                Select Case Nutzung

                    Case VarNutzung.Nutz
                        ' The aux primary energy is the aux electricity times the renewable factor
                        ' divided by the entry-10 Faktor_fHS_HI. For example, 10 × (0.5 / 1.0)
                        ' gives 5. Both factors are Single, so a zero divisor yields Infinity or
                        ' NaN instead of an exception.
                        .Q_w_p_aux_Normal.Januar = .Q_w_f_BW_aux_Normal.Januar * (f_PE_Strom_ern / f_PE_Strom)
                        .Q_w_p_aux_Normal.Februar = .Q_w_f_BW_aux_Normal.Februar * (f_PE_Strom_ern / f_PE_Strom)
                        .Q_w_p_aux_Normal.Maerz = .Q_w_f_BW_aux_Normal.Maerz * (f_PE_Strom_ern / f_PE_Strom)
                        .Q_w_p_aux_Normal.April = .Q_w_f_BW_aux_Normal.April * (f_PE_Strom_ern / f_PE_Strom)
                        .Q_w_p_aux_Normal.Mai = .Q_w_f_BW_aux_Normal.Mai * (f_PE_Strom_ern / f_PE_Strom)
                        .Q_w_p_aux_Normal.Juni = .Q_w_f_BW_aux_Normal.Juni * (f_PE_Strom_ern / f_PE_Strom)
                        .Q_w_p_aux_Normal.Juli = .Q_w_f_BW_aux_Normal.Juli * (f_PE_Strom_ern / f_PE_Strom)
                        .Q_w_p_aux_Normal.August = .Q_w_f_BW_aux_Normal.August * (f_PE_Strom_ern / f_PE_Strom)
                        .Q_w_p_aux_Normal.September = .Q_w_f_BW_aux_Normal.September * (f_PE_Strom_ern / f_PE_Strom)
                        .Q_w_p_aux_Normal.Oktober = .Q_w_f_BW_aux_Normal.Oktober * (f_PE_Strom_ern / f_PE_Strom)
                        .Q_w_p_aux_Normal.November = .Q_w_f_BW_aux_Normal.November * (f_PE_Strom_ern / f_PE_Strom)
                        .Q_w_p_aux_Normal.Dezember = .Q_w_f_BW_aux_Normal.Dezember * (f_PE_Strom_ern / f_PE_Strom)

                        ' The annual aux primary energy is summed from these twelve monthly
                        ' values.
                        .Q_w_p_aux_Normal.Jahr = Jahressumme(.Q_w_p_aux_Normal)

                    Case VarNutzung.WE
                        ' The same entry-10 ratio is applied to the WE aux records.
                        .Q_w_p_aux_WE.Januar = .Q_w_f_BW_aux_WE.Januar * (f_PE_Strom_ern / f_PE_Strom)
                        .Q_w_p_aux_WE.Februar = .Q_w_f_BW_aux_WE.Februar * (f_PE_Strom_ern / f_PE_Strom)
                        .Q_w_p_aux_WE.Maerz = .Q_w_f_BW_aux_WE.Maerz * (f_PE_Strom_ern / f_PE_Strom)
                        .Q_w_p_aux_WE.April = .Q_w_f_BW_aux_WE.April * (f_PE_Strom_ern / f_PE_Strom)
                        .Q_w_p_aux_WE.Mai = .Q_w_f_BW_aux_WE.Mai * (f_PE_Strom_ern / f_PE_Strom)
                        .Q_w_p_aux_WE.Juni = .Q_w_f_BW_aux_WE.Juni * (f_PE_Strom_ern / f_PE_Strom)
                        .Q_w_p_aux_WE.Juli = .Q_w_f_BW_aux_WE.Juli * (f_PE_Strom_ern / f_PE_Strom)
                        .Q_w_p_aux_WE.August = .Q_w_f_BW_aux_WE.August * (f_PE_Strom_ern / f_PE_Strom)
                        .Q_w_p_aux_WE.September = .Q_w_f_BW_aux_WE.September * (f_PE_Strom_ern / f_PE_Strom)
                        .Q_w_p_aux_WE.Oktober = .Q_w_f_BW_aux_WE.Oktober * (f_PE_Strom_ern / f_PE_Strom)
                        .Q_w_p_aux_WE.November = .Q_w_f_BW_aux_WE.November * (f_PE_Strom_ern / f_PE_Strom)
                        .Q_w_p_aux_WE.Dezember = .Q_w_f_BW_aux_WE.Dezember * (f_PE_Strom_ern / f_PE_Strom)

                        .Q_w_p_aux_WE.Jahr = Jahressumme(.Q_w_p_aux_WE)
                End Select

            End With

        Catch ex As Exception
            ' The exception is not rethrown, so the caller carries on without knowing which
            ' results were updated. The message shown joins the exception text and the stack trace
            ' with a hyphen.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

End Class
