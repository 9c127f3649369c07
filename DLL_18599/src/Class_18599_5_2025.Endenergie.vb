Partial Public Class Class_18599_5_2025

#Region "Berechnung Endenergie (Jahressummen)"
    ''' <summary>
    ''' Computes, for one usage profile per call, recovered heat, generator output, final energy,
    ''' primary energy and auxiliary energy of heating system DLL_Anlagennummer in the current zone.
    ''' Nutz writes only the _Normal fields and WE only the _WE fields. The other set is left
    ''' untouched, so each profile needs its own call.
    ''' </summary>
    Public Sub Berechnung_Endenergie(ByVal Nutzung As Class_18599_5_2025.VarNutzung)

        ' Declared outside the Select and left at the Single default of 0 unless a branch below
        ' sets it. Only Pumpenmanagement values 0, 1 and 2 are mapped.
        Dim Faktor_Pumpenmanagement As Single

        ' Everything from the lookups to the last annual value runs inside this Try. An exception
        ' anywhere, for example from indexing Heizung with DLL_Anlagennummer or
        ' Primaerenergiefaktor with the carrier code, jumps to the Catch at the bottom and skips
        ' every step after it in this call.
        Try
            ' All results go into DLL_Zone_Ergebnisse. Earlier results in the same object
            ' (Q_h_sol, Q_h_in, Q_h_b_Anteil, Q_h_ce, Q_h_d, Q_h_s, Q_h_g and their aux parts) are
            ' read here and must already hold this run's values.
            With DLL_Zone_Ergebnisse
                ' Holds Faktor_fHS_HI, which is both the divisor of the primary-energy ratio and
                ' the second argument of Berechnung_Heizwert. It first comes from the generator's
                ' carrier, or is 1 for a reference residential building, and is later reassigned
                ' from Primaerenergiefaktor(10) for the auxiliary energy. Which value a line sees
                ' depends on where it sits in the method.
                Dim Faktor_Primaerenergie_aux As Single
                ' Holds PE_Faktor_Erneuerbarer_Anteil, the numerator of the ratio that turns final
                ' energy into primary energy. It goes through the same two phases as
                ' Faktor_Primaerenergie_aux: carrier or reference-building value for the heat,
                ' then Primaerenergiefaktor(10) for the auxiliary energy.
                Dim Faktor_Primaerenergie_Erneuerbarer_Anteil_aux As Single

                ' Only the generator types in the first Case compute Q_h_reg, Q_h_outg and
                ' Q_h_f_BW here. For every other type, including 50 to 59 and 125 to 149, those
                ' fields keep the values they held before the call. The Heizwert and
                ' primary-energy steps below still read Q_h_f_BW for those types.
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ
                    ' A Case with several ranges matches when the type falls in any of them.
                    ' Example: type 63 lands here. Types 0 or below, 60, 61, 65 to 74, 86 to 99
                    ' and 150 or above match no Case at all, so like 50 to 59 they leave Q_h_reg,
                    ' Q_h_outg and Q_h_f_BW as they were.
                    Case 1 To 49, 62 To 64, 75 To 85, 100 To 124
                        ' Select Case True takes the first Case whose condition is True. A
                        ' Pumpenmanagement other than 0, 1 or 2 matches none, so the factor stays
                        ' 0. Each month of Q_h_f_BW then becomes Max(0 − Q_h_reg, 0). Example:
                        ' (1000 + 200) × 0 − 300 gives −300, which is clipped to 0.
                        Select Case True
                            Case DLL_Zone.Heizung(DLL_Anlagennummer).Pumpenmanagement = 0
                                ' Value 0 keeps the sum as it is: 1000 of output plus 200 of Q_h_g
                                ' stays 1200 before the recovered heat is subtracted.
                                Faktor_Pumpenmanagement = 1
                            Case DLL_Zone.Heizung(DLL_Anlagennummer).Pumpenmanagement = 1
                                ' The factor scales Q_h_outg plus Q_h_g: 1.03 adds 3 % and 1.06
                                ' adds 6 %. The recovered heat subtracted afterwards is not
                                ' scaled.
                                Faktor_Pumpenmanagement = 1.03
                            Case DLL_Zone.Heizung(DLL_Anlagennummer).Pumpenmanagement = 2
                                ' Value 2: the same 1200 becomes 1272 before the recovered heat is
                                ' taken off.
                                Faktor_Pumpenmanagement = 1.06
                        End Select

                        ' Recovered heat is Q_h_sol plus Q_h_in per month. It must be set before
                        ' Q_h_f_BW, which subtracts it; moving this block below would leave
                        ' Q_h_f_BW using the previous values of Q_h_reg.
                        Select Case Nutzung
                            ' Every Select on Nutzung in this method has only a Nutz and a WE
                            ' case. A Nutzung value other than these two writes none of the
                            ' per-profile results in that Select, though the factor assignments
                            ' between the Selects still run.
                            Case VarNutzung.Nutz
                                'Q_h_reg
                                .Q_h_reg_Normal.Januar = .Q_h_sol_Normal.Januar + .Q_h_in_Normal.Januar
                                ' Each month reads only the same month of Q_h_sol and Q_h_in, and
                                ' no month reads another, so the twelve monthly lines do not
                                ' depend on each other's order. Example: Q_h_sol 120 and Q_h_in
                                ' 180 in February give Q_h_reg 300.
                                .Q_h_reg_Normal.Februar = .Q_h_sol_Normal.Februar + .Q_h_in_Normal.Februar
                                .Q_h_reg_Normal.Maerz = .Q_h_sol_Normal.Maerz + .Q_h_in_Normal.Maerz
                                .Q_h_reg_Normal.April = .Q_h_sol_Normal.April + .Q_h_in_Normal.April
                                .Q_h_reg_Normal.Mai = .Q_h_sol_Normal.Mai + .Q_h_in_Normal.Mai
                                .Q_h_reg_Normal.Juni = .Q_h_sol_Normal.Juni + .Q_h_in_Normal.Juni
                                .Q_h_reg_Normal.Juli = .Q_h_sol_Normal.Juli + .Q_h_in_Normal.Juli
                                .Q_h_reg_Normal.August = .Q_h_sol_Normal.August + .Q_h_in_Normal.August
                                .Q_h_reg_Normal.September = .Q_h_sol_Normal.September + .Q_h_in_Normal.September
                                .Q_h_reg_Normal.Oktober = .Q_h_sol_Normal.Oktober + .Q_h_in_Normal.Oktober
                                .Q_h_reg_Normal.November = .Q_h_sol_Normal.November + .Q_h_in_Normal.November
                                .Q_h_reg_Normal.Dezember = .Q_h_sol_Normal.Dezember + .Q_h_in_Normal.Dezember
                                ' Jahressumme is passed the whole structure after all twelve
                                ' months are set, so each annual line has to stay after its
                                ' December line.
                                .Q_h_reg_Normal.Jahr = Jahressumme(.Q_h_reg_Normal)
                            ' The WE path repeats the Nutz sum on Q_h_sol_WE and Q_h_in_WE. The
                            ' _Normal Q_h_reg from an earlier Nutz call stays as it was.
                            Case VarNutzung.WE
                                'Q_h_reg
                                .Q_h_reg_WE.Januar = .Q_h_sol_WE.Januar + .Q_h_in_WE.Januar
                                .Q_h_reg_WE.Februar = .Q_h_sol_WE.Februar + .Q_h_in_WE.Februar
                                .Q_h_reg_WE.Maerz = .Q_h_sol_WE.Maerz + .Q_h_in_WE.Maerz
                                .Q_h_reg_WE.April = .Q_h_sol_WE.April + .Q_h_in_WE.April
                                .Q_h_reg_WE.Mai = .Q_h_sol_WE.Mai + .Q_h_in_WE.Mai
                                .Q_h_reg_WE.Juni = .Q_h_sol_WE.Juni + .Q_h_in_WE.Juni
                                .Q_h_reg_WE.Juli = .Q_h_sol_WE.Juli + .Q_h_in_WE.Juli
                                .Q_h_reg_WE.August = .Q_h_sol_WE.August + .Q_h_in_WE.August
                                .Q_h_reg_WE.September = .Q_h_sol_WE.September + .Q_h_in_WE.September
                                .Q_h_reg_WE.Oktober = .Q_h_sol_WE.Oktober + .Q_h_in_WE.Oktober
                                .Q_h_reg_WE.November = .Q_h_sol_WE.November + .Q_h_in_WE.November
                                .Q_h_reg_WE.Dezember = .Q_h_sol_WE.Dezember + .Q_h_in_WE.Dezember
                                .Q_h_reg_WE.Jahr = Jahressumme(.Q_h_reg_WE)
                        End Select

                        ' Only the variant without solar deduction feeds Q_h_f_BW below. Solar
                        ' gains reach it through Q_h_reg, which already contains Q_h_sol, so using
                        ' the deducted variant there would subtract Q_h_sol twice.
                        Select Case Nutzung
                            ' Generator output without solar deduction adds four parts per month:
                            ' Q_h_b_Anteil, Q_h_ce, Q_h_d and Q_h_s. Example: 600 + 150 + 200 + 50
                            ' gives the 1000 used in the final-energy example below. Q_h_g is not
                            ' part of this sum and joins only in the Q_h_f_BW step.
                            Case VarNutzung.Nutz
                                'Q_h_outg
                                .Q_h_outg_ohne_Solarabzug_Normal.Januar = .Q_h_b_Anteil_Normal.Januar + .Q_h_ce_Normal.Januar + .Q_h_d_Normal.Januar + .Q_h_s_Normal.Januar
                                .Q_h_outg_ohne_Solarabzug_Normal.Februar = .Q_h_b_Anteil_Normal.Februar + .Q_h_ce_Normal.Februar + .Q_h_d_Normal.Februar + .Q_h_s_Normal.Februar
                                .Q_h_outg_ohne_Solarabzug_Normal.Maerz = .Q_h_b_Anteil_Normal.Maerz + .Q_h_ce_Normal.Maerz + .Q_h_d_Normal.Maerz + .Q_h_s_Normal.Maerz
                                .Q_h_outg_ohne_Solarabzug_Normal.April = .Q_h_b_Anteil_Normal.April + .Q_h_ce_Normal.April + .Q_h_d_Normal.April + .Q_h_s_Normal.April
                                .Q_h_outg_ohne_Solarabzug_Normal.Mai = .Q_h_b_Anteil_Normal.Mai + .Q_h_ce_Normal.Mai + .Q_h_d_Normal.Mai + .Q_h_s_Normal.Mai
                                .Q_h_outg_ohne_Solarabzug_Normal.Juni = .Q_h_b_Anteil_Normal.Juni + .Q_h_ce_Normal.Juni + .Q_h_d_Normal.Juni + .Q_h_s_Normal.Juni
                                .Q_h_outg_ohne_Solarabzug_Normal.Juli = .Q_h_b_Anteil_Normal.Juli + .Q_h_ce_Normal.Juli + .Q_h_d_Normal.Juli + .Q_h_s_Normal.Juli
                                .Q_h_outg_ohne_Solarabzug_Normal.August = .Q_h_b_Anteil_Normal.August + .Q_h_ce_Normal.August + .Q_h_d_Normal.August + .Q_h_s_Normal.August
                                .Q_h_outg_ohne_Solarabzug_Normal.September = .Q_h_b_Anteil_Normal.September + .Q_h_ce_Normal.September + .Q_h_d_Normal.September + .Q_h_s_Normal.September
                                .Q_h_outg_ohne_Solarabzug_Normal.Oktober = .Q_h_b_Anteil_Normal.Oktober + .Q_h_ce_Normal.Oktober + .Q_h_d_Normal.Oktober + .Q_h_s_Normal.Oktober
                                .Q_h_outg_ohne_Solarabzug_Normal.November = .Q_h_b_Anteil_Normal.November + .Q_h_ce_Normal.November + .Q_h_d_Normal.November + .Q_h_s_Normal.November
                                .Q_h_outg_ohne_Solarabzug_Normal.Dezember = .Q_h_b_Anteil_Normal.Dezember + .Q_h_ce_Normal.Dezember + .Q_h_d_Normal.Dezember + .Q_h_s_Normal.Dezember
                                ' Q_h_f_BW below reads the monthly values of this variant, not
                                ' this annual figure. A change to the annual calculation therefore
                                ' does not alter final energy.
                                .Q_h_outg_ohne_Solarabzug_Normal.Jahr = Jahressumme(.Q_h_outg_ohne_Solarabzug_Normal)

                                ' Same sum minus Q_h_sol, with no floor. A month where Q_h_sol
                                ' exceeds the sum gets a negative value.
                                .Q_h_outg_mit_Solarabzug_Normal.Januar = .Q_h_b_Anteil_Normal.Januar + .Q_h_ce_Normal.Januar + .Q_h_d_Normal.Januar + .Q_h_s_Normal.Januar - .Q_h_sol_Normal.Januar
                                .Q_h_outg_mit_Solarabzug_Normal.Februar = .Q_h_b_Anteil_Normal.Februar + .Q_h_ce_Normal.Februar + .Q_h_d_Normal.Februar + .Q_h_s_Normal.Februar - .Q_h_sol_Normal.Februar
                                .Q_h_outg_mit_Solarabzug_Normal.Maerz = .Q_h_b_Anteil_Normal.Maerz + .Q_h_ce_Normal.Maerz + .Q_h_d_Normal.Maerz + .Q_h_s_Normal.Maerz - .Q_h_sol_Normal.Maerz
                                .Q_h_outg_mit_Solarabzug_Normal.April = .Q_h_b_Anteil_Normal.April + .Q_h_ce_Normal.April + .Q_h_d_Normal.April + .Q_h_s_Normal.April - .Q_h_sol_Normal.April
                                .Q_h_outg_mit_Solarabzug_Normal.Mai = .Q_h_b_Anteil_Normal.Mai + .Q_h_ce_Normal.Mai + .Q_h_d_Normal.Mai + .Q_h_s_Normal.Mai - .Q_h_sol_Normal.Mai
                                .Q_h_outg_mit_Solarabzug_Normal.Juni = .Q_h_b_Anteil_Normal.Juni + .Q_h_ce_Normal.Juni + .Q_h_d_Normal.Juni + .Q_h_s_Normal.Juni - .Q_h_sol_Normal.Juni
                                .Q_h_outg_mit_Solarabzug_Normal.Juli = .Q_h_b_Anteil_Normal.Juli + .Q_h_ce_Normal.Juli + .Q_h_d_Normal.Juli + .Q_h_s_Normal.Juli - .Q_h_sol_Normal.Juli
                                .Q_h_outg_mit_Solarabzug_Normal.August = .Q_h_b_Anteil_Normal.August + .Q_h_ce_Normal.August + .Q_h_d_Normal.August + .Q_h_s_Normal.August - .Q_h_sol_Normal.August
                                .Q_h_outg_mit_Solarabzug_Normal.September = .Q_h_b_Anteil_Normal.September + .Q_h_ce_Normal.September + .Q_h_d_Normal.September + .Q_h_s_Normal.September - .Q_h_sol_Normal.September
                                .Q_h_outg_mit_Solarabzug_Normal.Oktober = .Q_h_b_Anteil_Normal.Oktober + .Q_h_ce_Normal.Oktober + .Q_h_d_Normal.Oktober + .Q_h_s_Normal.Oktober - .Q_h_sol_Normal.Oktober
                                .Q_h_outg_mit_Solarabzug_Normal.November = .Q_h_b_Anteil_Normal.November + .Q_h_ce_Normal.November + .Q_h_d_Normal.November + .Q_h_s_Normal.November - .Q_h_sol_Normal.November
                                .Q_h_outg_mit_Solarabzug_Normal.Dezember = .Q_h_b_Anteil_Normal.Dezember + .Q_h_ce_Normal.Dezember + .Q_h_d_Normal.Dezember + .Q_h_s_Normal.Dezember - .Q_h_sol_Normal.Dezember
                                ' Jahressumme receives the deducted months as they are, negative
                                ' ones included, unlike the clipped months of Q_h_f_BW.
                                .Q_h_outg_mit_Solarabzug_Normal.Jahr = Jahressumme(.Q_h_outg_mit_Solarabzug_Normal)
                            ' The WE branch repeats the Nutz formulas on the _WE fields; a change
                            ' to one branch has to be made in the other.
                            Case VarNutzung.WE
                                'Q_h_outg
                                .Q_h_outg_ohne_Solarabzug_WE.Januar = .Q_h_b_Anteil_WE.Januar + .Q_h_ce_WE.Januar + .Q_h_d_WE.Januar + .Q_h_s_WE.Januar
                                ' Same four parts per month as in the Nutz branch.
                                ' Q_h_b_Anteil_WE, Q_h_ce_WE, Q_h_d_WE and Q_h_s_WE are the only
                                ' inputs, and the _Normal output fields are not touched here.
                                .Q_h_outg_ohne_Solarabzug_WE.Februar = .Q_h_b_Anteil_WE.Februar + .Q_h_ce_WE.Februar + .Q_h_d_WE.Februar + .Q_h_s_WE.Februar
                                .Q_h_outg_ohne_Solarabzug_WE.Maerz = .Q_h_b_Anteil_WE.Maerz + .Q_h_ce_WE.Maerz + .Q_h_d_WE.Maerz + .Q_h_s_WE.Maerz
                                .Q_h_outg_ohne_Solarabzug_WE.April = .Q_h_b_Anteil_WE.April + .Q_h_ce_WE.April + .Q_h_d_WE.April + .Q_h_s_WE.April
                                .Q_h_outg_ohne_Solarabzug_WE.Mai = .Q_h_b_Anteil_WE.Mai + .Q_h_ce_WE.Mai + .Q_h_d_WE.Mai + .Q_h_s_WE.Mai
                                .Q_h_outg_ohne_Solarabzug_WE.Juni = .Q_h_b_Anteil_WE.Juni + .Q_h_ce_WE.Juni + .Q_h_d_WE.Juni + .Q_h_s_WE.Juni
                                .Q_h_outg_ohne_Solarabzug_WE.Juli = .Q_h_b_Anteil_WE.Juli + .Q_h_ce_WE.Juli + .Q_h_d_WE.Juli + .Q_h_s_WE.Juli
                                .Q_h_outg_ohne_Solarabzug_WE.August = .Q_h_b_Anteil_WE.August + .Q_h_ce_WE.August + .Q_h_d_WE.August + .Q_h_s_WE.August
                                .Q_h_outg_ohne_Solarabzug_WE.September = .Q_h_b_Anteil_WE.September + .Q_h_ce_WE.September + .Q_h_d_WE.September + .Q_h_s_WE.September
                                .Q_h_outg_ohne_Solarabzug_WE.Oktober = .Q_h_b_Anteil_WE.Oktober + .Q_h_ce_WE.Oktober + .Q_h_d_WE.Oktober + .Q_h_s_WE.Oktober
                                .Q_h_outg_ohne_Solarabzug_WE.November = .Q_h_b_Anteil_WE.November + .Q_h_ce_WE.November + .Q_h_d_WE.November + .Q_h_s_WE.November
                                .Q_h_outg_ohne_Solarabzug_WE.Dezember = .Q_h_b_Anteil_WE.Dezember + .Q_h_ce_WE.Dezember + .Q_h_d_WE.Dezember + .Q_h_s_WE.Dezember
                                .Q_h_outg_ohne_Solarabzug_WE.Jahr = Jahressumme(.Q_h_outg_ohne_Solarabzug_WE)

                                .Q_h_outg_mit_Solarabzug_WE.Januar = .Q_h_b_Anteil_WE.Januar + .Q_h_ce_WE.Januar + .Q_h_d_WE.Januar + .Q_h_s_WE.Januar - .Q_h_sol_WE.Januar
                                .Q_h_outg_mit_Solarabzug_WE.Februar = .Q_h_b_Anteil_WE.Februar + .Q_h_ce_WE.Februar + .Q_h_d_WE.Februar + .Q_h_s_WE.Februar - .Q_h_sol_WE.Februar
                                .Q_h_outg_mit_Solarabzug_WE.Maerz = .Q_h_b_Anteil_WE.Maerz + .Q_h_ce_WE.Maerz + .Q_h_d_WE.Maerz + .Q_h_s_WE.Maerz - .Q_h_sol_WE.Maerz
                                .Q_h_outg_mit_Solarabzug_WE.April = .Q_h_b_Anteil_WE.April + .Q_h_ce_WE.April + .Q_h_d_WE.April + .Q_h_s_WE.April - .Q_h_sol_WE.April
                                .Q_h_outg_mit_Solarabzug_WE.Mai = .Q_h_b_Anteil_WE.Mai + .Q_h_ce_WE.Mai + .Q_h_d_WE.Mai + .Q_h_s_WE.Mai - .Q_h_sol_WE.Mai
                                .Q_h_outg_mit_Solarabzug_WE.Juni = .Q_h_b_Anteil_WE.Juni + .Q_h_ce_WE.Juni + .Q_h_d_WE.Juni + .Q_h_s_WE.Juni - .Q_h_sol_WE.Juni
                                .Q_h_outg_mit_Solarabzug_WE.Juli = .Q_h_b_Anteil_WE.Juli + .Q_h_ce_WE.Juli + .Q_h_d_WE.Juli + .Q_h_s_WE.Juli - .Q_h_sol_WE.Juli
                                .Q_h_outg_mit_Solarabzug_WE.August = .Q_h_b_Anteil_WE.August + .Q_h_ce_WE.August + .Q_h_d_WE.August + .Q_h_s_WE.August - .Q_h_sol_WE.August
                                .Q_h_outg_mit_Solarabzug_WE.September = .Q_h_b_Anteil_WE.September + .Q_h_ce_WE.September + .Q_h_d_WE.September + .Q_h_s_WE.September - .Q_h_sol_WE.September
                                .Q_h_outg_mit_Solarabzug_WE.Oktober = .Q_h_b_Anteil_WE.Oktober + .Q_h_ce_WE.Oktober + .Q_h_d_WE.Oktober + .Q_h_s_WE.Oktober - .Q_h_sol_WE.Oktober
                                .Q_h_outg_mit_Solarabzug_WE.November = .Q_h_b_Anteil_WE.November + .Q_h_ce_WE.November + .Q_h_d_WE.November + .Q_h_s_WE.November - .Q_h_sol_WE.November
                                .Q_h_outg_mit_Solarabzug_WE.Dezember = .Q_h_b_Anteil_WE.Dezember + .Q_h_ce_WE.Dezember + .Q_h_d_WE.Dezember + .Q_h_s_WE.Dezember - .Q_h_sol_WE.Dezember
                                ' As on the Normal side, negative WE months go to Jahressumme
                                ' without clipping.
                                .Q_h_outg_mit_Solarabzug_WE.Jahr = Jahressumme(.Q_h_outg_mit_Solarabzug_WE)
                        End Select

                        ' This Select reads Q_h_reg and Q_h_outg_ohne_Solarabzug, which the two
                        ' Selects above write for the same Nutzung, so it has to stay after both.
                        ' It also reads Faktor_Pumpenmanagement, which the Select at the top of
                        ' this Case has already set.
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                ' Final energy is (output without solar deduction + Q_h_g) × pump
                                ' factor − recovered heat, floored at 0. Example: 1000 + 200 with
                                ' factor 1.03 gives 1236, and minus 300 recovered that gives 936.
                                ' If recovered heat exceeds the scaled sum the month becomes 0,
                                ' not negative.
                                .Q_h_f_BW_Normal.Januar = Math.Max((.Q_h_outg_ohne_Solarabzug_Normal.Januar + .Q_h_g_Normal.Januar) * Faktor_Pumpenmanagement - .Q_h_reg_Normal.Januar, 0)                 '[KWh]
                                .Q_h_f_BW_Normal.Februar = Math.Max((.Q_h_outg_ohne_Solarabzug_Normal.Februar + .Q_h_g_Normal.Februar) * Faktor_Pumpenmanagement - .Q_h_reg_Normal.Februar, 0)               '[KWh]
                                .Q_h_f_BW_Normal.Maerz = Math.Max((.Q_h_outg_ohne_Solarabzug_Normal.Maerz + .Q_h_g_Normal.Maerz) * Faktor_Pumpenmanagement - .Q_h_reg_Normal.Maerz, 0)               '[KWh]
                                .Q_h_f_BW_Normal.April = Math.Max((.Q_h_outg_ohne_Solarabzug_Normal.April + .Q_h_g_Normal.April) * Faktor_Pumpenmanagement - .Q_h_reg_Normal.April, 0)                '[KWh]
                                .Q_h_f_BW_Normal.Mai = Math.Max((.Q_h_outg_ohne_Solarabzug_Normal.Mai + .Q_h_g_Normal.Mai) * Faktor_Pumpenmanagement - .Q_h_reg_Normal.Mai, 0)                    '[KWh]
                                .Q_h_f_BW_Normal.Juni = Math.Max((.Q_h_outg_ohne_Solarabzug_Normal.Juni + .Q_h_g_Normal.Juni) * Faktor_Pumpenmanagement - .Q_h_reg_Normal.Juni, 0)                 '[KWh]
                                .Q_h_f_BW_Normal.Juli = Math.Max((.Q_h_outg_ohne_Solarabzug_Normal.Juli + .Q_h_g_Normal.Juli) * Faktor_Pumpenmanagement - .Q_h_reg_Normal.Juli, 0)             '[KWh]
                                .Q_h_f_BW_Normal.August = Math.Max((.Q_h_outg_ohne_Solarabzug_Normal.August + .Q_h_g_Normal.August) * Faktor_Pumpenmanagement - .Q_h_reg_Normal.August, 0)            '[KWh]
                                .Q_h_f_BW_Normal.September = Math.Max((.Q_h_outg_ohne_Solarabzug_Normal.September + .Q_h_g_Normal.September) * Faktor_Pumpenmanagement - .Q_h_reg_Normal.September, 0)     '[KWh]
                                .Q_h_f_BW_Normal.Oktober = Math.Max((.Q_h_outg_ohne_Solarabzug_Normal.Oktober + .Q_h_g_Normal.Oktober) * Faktor_Pumpenmanagement - .Q_h_reg_Normal.Oktober, 0)           '[KWh]
                                .Q_h_f_BW_Normal.November = Math.Max((.Q_h_outg_ohne_Solarabzug_Normal.November + .Q_h_g_Normal.November) * Faktor_Pumpenmanagement - .Q_h_reg_Normal.November, 0)    '[KWh]
                                .Q_h_f_BW_Normal.Dezember = Math.Max((.Q_h_outg_ohne_Solarabzug_Normal.Dezember + .Q_h_g_Normal.Dezember) * Faktor_Pumpenmanagement - .Q_h_reg_Normal.Dezember, 0)        '[KWh]
                                ' Jahressumme receives the monthly values after clipping, so no
                                ' month reaches it below 0.
                                .Q_h_f_BW_Normal.Jahr = Jahressumme(.Q_h_f_BW_Normal)                           ' [kWh]
                            Case VarNutzung.WE
                                ' Same formula, pump factor and floor at 0 as for Nutz, applied to
                                ' the _WE fields.
                                .Q_h_f_BW_WE.Januar = Math.Max((.Q_h_outg_ohne_Solarabzug_WE.Januar + .Q_h_g_WE.Januar) * Faktor_Pumpenmanagement - .Q_h_reg_WE.Januar, 0)                 '[KWh]
                                .Q_h_f_BW_WE.Februar = Math.Max((.Q_h_outg_ohne_Solarabzug_WE.Februar + .Q_h_g_WE.Februar) * Faktor_Pumpenmanagement - .Q_h_reg_WE.Februar, 0)               '[KWh]
                                .Q_h_f_BW_WE.Maerz = Math.Max((.Q_h_outg_ohne_Solarabzug_WE.Maerz + .Q_h_g_WE.Maerz) * Faktor_Pumpenmanagement - .Q_h_reg_WE.Maerz, 0)               '[KWh]
                                .Q_h_f_BW_WE.April = Math.Max((.Q_h_outg_ohne_Solarabzug_WE.April + .Q_h_g_WE.April) * Faktor_Pumpenmanagement - .Q_h_reg_WE.April, 0)                      '[KWh]
                                .Q_h_f_BW_WE.Mai = Math.Max((.Q_h_outg_ohne_Solarabzug_WE.Mai + .Q_h_g_WE.Mai) * Faktor_Pumpenmanagement - .Q_h_reg_WE.Mai, 0)                          '[KWh]
                                .Q_h_f_BW_WE.Juni = Math.Max((.Q_h_outg_ohne_Solarabzug_WE.Juni + .Q_h_g_WE.Juni) * Faktor_Pumpenmanagement - .Q_h_reg_WE.Juni, 0)                 '[KWh]
                                .Q_h_f_BW_WE.Juli = Math.Max((.Q_h_outg_ohne_Solarabzug_WE.Juli + .Q_h_g_WE.Juli) * Faktor_Pumpenmanagement - .Q_h_reg_WE.Juli, 0)             '[KWh]
                                .Q_h_f_BW_WE.August = Math.Max((.Q_h_outg_ohne_Solarabzug_WE.August + .Q_h_g_WE.August) * Faktor_Pumpenmanagement - .Q_h_reg_WE.August, 0)            '[KWh]
                                .Q_h_f_BW_WE.September = Math.Max((.Q_h_outg_ohne_Solarabzug_WE.September + .Q_h_g_WE.September) * Faktor_Pumpenmanagement - .Q_h_reg_WE.September, 0)     '[KWh]
                                .Q_h_f_BW_WE.Oktober = Math.Max((.Q_h_outg_ohne_Solarabzug_WE.Oktober + .Q_h_g_WE.Oktober) * Faktor_Pumpenmanagement - .Q_h_reg_WE.Oktober, 0)           '[KWh]
                                .Q_h_f_BW_WE.November = Math.Max((.Q_h_outg_ohne_Solarabzug_WE.November + .Q_h_g_WE.November) * Faktor_Pumpenmanagement - .Q_h_reg_WE.November, 0)    '[KWh]
                                .Q_h_f_BW_WE.Dezember = Math.Max((.Q_h_outg_ohne_Solarabzug_WE.Dezember + .Q_h_g_WE.Dezember) * Faktor_Pumpenmanagement - .Q_h_reg_WE.Dezember, 0)        '[KWh]
                                ' The WE annual final energy is likewise built from months that
                                ' are already clipped at 0.
                                .Q_h_f_BW_WE.Jahr = Jahressumme(.Q_h_f_BW_WE)                           ' [kWh]
                        End Select


                    ' No line in this Case writes Q_h_f_BW. The Heizwert and primary-energy steps
                    ' after the Select still read it for these types, so it has to hold this run's
                    ' value before the method is called.
                    Case 50 To 59                             'Wasserwärmepumpe

                    ' Same precondition as for 50 to 59: Q_h_f_BW_Normal or Q_h_f_BW_WE has to be
                    ' filled before the call, because this empty Case leaves it as it is.
                    Case 125 To 149                       'BHKW

                End Select

                '*************************************************************************************

                Faktor_Primaerenergie_aux = Konstante.Primaerenergiefaktor(DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger).Faktor_fHS_HI
                ' The generator's energy carrier selects both factors. They drive Q_h_f_HW and
                ' Q_h_p for the heat itself, not the auxiliary energy.
                Faktor_Primaerenergie_Erneuerbarer_Anteil_aux = Konstante.Primaerenergiefaktor(DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger).PE_Faktor_Erneuerbarer_Anteil

                'Bewertung Fernwärme (Wohnbau)
                If DLL_Referenzgebaeude And DLL_Wohnbau Then
                    ' For a reference residential building the carrier's factors are replaced.
                    ' With Faktor_fHS_HI = 1 the ratio below reduces to
                    ' DLL_Referenzgebaeude_Primaerenergiefaktor, so primary energy equals Q_h_f_BW
                    ' times that factor. Berechnung_Heizwert gets 1 as well. Both flags must be
                    ' True; either alone keeps the carrier's values.
                    Faktor_Primaerenergie_aux = 1
                    ' Example: with DLL_Referenzgebaeude_Primaerenergiefaktor 1.3, a month with
                    ' Q_h_f_BW of 936 gives Q_h_p of 1216.8, whatever the carrier's own factors
                    ' are.
                    Faktor_Primaerenergie_Erneuerbarer_Anteil_aux = DLL_Referenzgebaeude_Primaerenergiefaktor
                End If


                'Q_h_f_HW
                'Endenergie erzeugt
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Berechnung_Heizwert receives the same Faktor_fHS_HI that divides the
                        ' primary-energy ratio below, so the reference-building override affects
                        ' both results.
                        .Q_h_f_HW_Normal = Berechnung_Heizwert(.Q_h_f_BW_Normal, Faktor_Primaerenergie_aux)
                    Case VarNutzung.WE
                        ' The WE path passes Q_h_f_BW_WE with the same factor and leaves
                        ' Q_h_f_HW_Normal unchanged.
                        .Q_h_f_HW_WE = Berechnung_Heizwert(.Q_h_f_BW_WE, Faktor_Primaerenergie_aux)
                End Select

                'Q_h_p
                Select Case Nutzung
                    ' Q_h_p is built from Q_h_f_BW and not from the Q_h_f_HW just computed, so a
                    ' change to Berechnung_Heizwert does not alter primary energy. The ratio is
                    ' the same for all twelve months of one call.
                    Case VarNutzung.Nutz
                        ' Primary energy is Q_h_f_BW × (PE factor / Faktor_fHS_HI). Example: 936
                        ' kWh with factors 1.2 and 1.0 gives 1123.2. The base is Q_h_f_BW, and
                        ' Faktor_fHS_HI enters only as the divisor of the ratio. Single division
                        ' does not throw, so a Faktor_fHS_HI of 0 yields Infinity or NaN in every
                        ' month.
                        .Q_h_p_Normal.Januar = .Q_h_f_BW_Normal.Januar * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_Normal.Februar = .Q_h_f_BW_Normal.Februar * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_Normal.Maerz = .Q_h_f_BW_Normal.Maerz * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_Normal.April = .Q_h_f_BW_Normal.April * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_Normal.Mai = .Q_h_f_BW_Normal.Mai * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_Normal.Juni = .Q_h_f_BW_Normal.Juni * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_Normal.Juli = .Q_h_f_BW_Normal.Juli * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_Normal.August = .Q_h_f_BW_Normal.August * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_Normal.September = .Q_h_f_BW_Normal.September * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_Normal.Oktober = .Q_h_f_BW_Normal.Oktober * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_Normal.November = .Q_h_f_BW_Normal.November * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_Normal.Dezember = .Q_h_f_BW_Normal.Dezember * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_Normal.Jahr = Jahressumme(.Q_h_p_Normal)
                    ' The WE months use the same ratio. Example: a WE month with Q_h_f_BW 500 and
                    ' factors 1.2 and 1.0 gives 600.
                    Case VarNutzung.WE
                        .Q_h_p_WE.Januar = .Q_h_f_BW_WE.Januar * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_WE.Februar = .Q_h_f_BW_WE.Februar * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_WE.Maerz = .Q_h_f_BW_WE.Maerz * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_WE.April = .Q_h_f_BW_WE.April * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_WE.Mai = .Q_h_f_BW_WE.Mai * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_WE.Juni = .Q_h_f_BW_WE.Juni * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_WE.Juli = .Q_h_f_BW_WE.Juli * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_WE.August = .Q_h_f_BW_WE.August * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_WE.September = .Q_h_f_BW_WE.September * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_WE.Oktober = .Q_h_f_BW_WE.Oktober * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_WE.November = .Q_h_f_BW_WE.November * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_WE.Dezember = .Q_h_f_BW_WE.Dezember * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_WE.Jahr = Jahressumme(.Q_h_p_WE)
                End Select

                '****************************************************************************************************************************

                'Endenergie aus e_f benötigte Endenergie -> unabhängig von der Technik!

                Select Case Nutzung
                    ' Example: ce 10, d 15, s 5, g 12 and sol 8 give the 50 kWh used in the
                    ' Q_h_p_aux example below. Unlike Q_h_f_BW, this sum has no floor at 0.
                    Case VarNutzung.Nutz
                        ' Auxiliary energy is the plain sum of the ce, d, s, g and sol auxiliary
                        ' parts. It runs for every generator type, outside the Erzeuger_Typ
                        ' selection, and the pump-control factor does not apply to it.
                        .Q_h_f_BW_aux_Normal.Januar = .Q_h_ce_aux_Normal.Januar + .Q_h_d_aux_Normal.Januar + .Q_h_s_aux_Normal.Januar + .Q_h_g_aux_Normal.Januar + .Q_h_sol_aux_Normal.Januar
                        .Q_h_f_BW_aux_Normal.Februar = .Q_h_ce_aux_Normal.Februar + .Q_h_d_aux_Normal.Februar + .Q_h_s_aux_Normal.Februar + .Q_h_g_aux_Normal.Februar + .Q_h_sol_aux_Normal.Februar
                        .Q_h_f_BW_aux_Normal.Maerz = .Q_h_ce_aux_Normal.Maerz + .Q_h_d_aux_Normal.Maerz + .Q_h_s_aux_Normal.Maerz + .Q_h_g_aux_Normal.Maerz + .Q_h_sol_aux_Normal.Maerz
                        .Q_h_f_BW_aux_Normal.April = .Q_h_ce_aux_Normal.April + .Q_h_d_aux_Normal.April + .Q_h_s_aux_Normal.April + .Q_h_g_aux_Normal.April + .Q_h_sol_aux_Normal.April
                        .Q_h_f_BW_aux_Normal.Mai = .Q_h_ce_aux_Normal.Mai + .Q_h_d_aux_Normal.Mai + .Q_h_s_aux_Normal.Mai + .Q_h_g_aux_Normal.Mai + .Q_h_sol_aux_Normal.Mai
                        .Q_h_f_BW_aux_Normal.Juni = .Q_h_ce_aux_Normal.Juni + .Q_h_d_aux_Normal.Juni + .Q_h_s_aux_Normal.Juni + .Q_h_g_aux_Normal.Juni + .Q_h_sol_aux_Normal.Juni
                        .Q_h_f_BW_aux_Normal.Juli = .Q_h_ce_aux_Normal.Juli + .Q_h_d_aux_Normal.Juli + .Q_h_s_aux_Normal.Juli + .Q_h_g_aux_Normal.Juli + .Q_h_sol_aux_Normal.Juli
                        .Q_h_f_BW_aux_Normal.August = .Q_h_ce_aux_Normal.August + .Q_h_d_aux_Normal.August + .Q_h_s_aux_Normal.August + .Q_h_g_aux_Normal.August + .Q_h_sol_aux_Normal.August
                        .Q_h_f_BW_aux_Normal.September = .Q_h_ce_aux_Normal.September + .Q_h_d_aux_Normal.September + .Q_h_s_aux_Normal.September + .Q_h_g_aux_Normal.September + .Q_h_sol_aux_Normal.September
                        .Q_h_f_BW_aux_Normal.Oktober = .Q_h_ce_aux_Normal.Oktober + .Q_h_d_aux_Normal.Oktober + .Q_h_s_aux_Normal.Oktober + .Q_h_g_aux_Normal.Oktober + .Q_h_sol_aux_Normal.Oktober
                        .Q_h_f_BW_aux_Normal.November = .Q_h_ce_aux_Normal.November + .Q_h_d_aux_Normal.November + .Q_h_s_aux_Normal.November + .Q_h_g_aux_Normal.November + .Q_h_sol_aux_Normal.November
                        .Q_h_f_BW_aux_Normal.Dezember = .Q_h_ce_aux_Normal.Dezember + .Q_h_d_aux_Normal.Dezember + .Q_h_s_aux_Normal.Dezember + .Q_h_g_aux_Normal.Dezember + .Q_h_sol_aux_Normal.Dezember
                        .Q_h_f_BW_aux_Normal.Jahr = Jahressumme(.Q_h_f_BW_aux_Normal)
                    ' The WE path sums the same five auxiliary parts from the _WE fields. All five
                    ' _WE auxiliary inputs have to be filled before a WE call.
                    Case VarNutzung.WE
                        .Q_h_f_BW_aux_WE.Januar = .Q_h_ce_aux_WE.Januar + .Q_h_d_aux_WE.Januar + .Q_h_s_aux_WE.Januar + .Q_h_g_aux_WE.Januar + .Q_h_sol_aux_WE.Januar
                        .Q_h_f_BW_aux_WE.Februar = .Q_h_ce_aux_WE.Februar + .Q_h_d_aux_WE.Februar + .Q_h_s_aux_WE.Februar + .Q_h_g_aux_WE.Februar + .Q_h_sol_aux_WE.Februar
                        .Q_h_f_BW_aux_WE.Maerz = .Q_h_ce_aux_WE.Maerz + .Q_h_d_aux_WE.Maerz + .Q_h_s_aux_WE.Maerz + .Q_h_g_aux_WE.Maerz + .Q_h_sol_aux_WE.Maerz
                        .Q_h_f_BW_aux_WE.April = .Q_h_ce_aux_WE.April + .Q_h_d_aux_WE.April + .Q_h_s_aux_WE.April + .Q_h_g_aux_WE.April + .Q_h_sol_aux_WE.April
                        .Q_h_f_BW_aux_WE.Mai = .Q_h_ce_aux_WE.Mai + .Q_h_d_aux_WE.Mai + .Q_h_s_aux_WE.Mai + .Q_h_g_aux_WE.Mai + .Q_h_sol_aux_WE.Mai
                        .Q_h_f_BW_aux_WE.Juni = .Q_h_ce_aux_WE.Juni + .Q_h_d_aux_WE.Juni + .Q_h_s_aux_WE.Juni + .Q_h_g_aux_WE.Juni + .Q_h_sol_aux_WE.Juni
                        .Q_h_f_BW_aux_WE.Juli = .Q_h_ce_aux_WE.Juli + .Q_h_d_aux_WE.Juli + .Q_h_s_aux_WE.Juli + .Q_h_g_aux_WE.Juli + .Q_h_sol_aux_WE.Juli
                        .Q_h_f_BW_aux_WE.August = .Q_h_ce_aux_WE.August + .Q_h_d_aux_WE.August + .Q_h_s_aux_WE.August + .Q_h_g_aux_WE.August + .Q_h_sol_aux_WE.August
                        .Q_h_f_BW_aux_WE.September = .Q_h_ce_aux_WE.September + .Q_h_d_aux_WE.September + .Q_h_s_aux_WE.September + .Q_h_g_aux_WE.September + .Q_h_sol_aux_WE.September
                        .Q_h_f_BW_aux_WE.Oktober = .Q_h_ce_aux_WE.Oktober + .Q_h_d_aux_WE.Oktober + .Q_h_s_aux_WE.Oktober + .Q_h_g_aux_WE.Oktober + .Q_h_sol_aux_WE.Oktober
                        .Q_h_f_BW_aux_WE.November = .Q_h_ce_aux_WE.November + .Q_h_d_aux_WE.November + .Q_h_s_aux_WE.November + .Q_h_g_aux_WE.November + .Q_h_sol_aux_WE.November
                        .Q_h_f_BW_aux_WE.Dezember = .Q_h_ce_aux_WE.Dezember + .Q_h_d_aux_WE.Dezember + .Q_h_s_aux_WE.Dezember + .Q_h_g_aux_WE.Dezember + .Q_h_sol_aux_WE.Dezember
                        .Q_h_f_BW_aux_WE.Jahr = Jahressumme(.Q_h_f_BW_aux_WE)
                End Select

                ' From here on the generator's factors are overwritten with those of
                ' Primaerenergiefaktor(10). Every heat value that uses the generator's carrier or
                ' the reference-building override therefore has to be computed above this line.
                ' The override for reference residential buildings does not carry over to the
                ' auxiliary energy.
                Faktor_Primaerenergie_aux = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                ' Both factors are reassigned together. If only one changed, the auxiliary ratio
                ' would mix the generator's carrier with Primaerenergiefaktor(10).
                Faktor_Primaerenergie_Erneuerbarer_Anteil_aux = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                'Q_h_f_HW_aux
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Uses the factor of Primaerenergiefaktor(10) set just above, not the
                        ' generator's carrier and not the reference-building value.
                        .Q_h_f_HW_aux_Normal = Berechnung_Heizwert(.Q_h_f_BW_aux_Normal, Faktor_Primaerenergie_aux)
                    Case VarNutzung.WE
                        ' WE counterpart. It uses Q_h_f_BW_aux_WE with the same
                        ' Primaerenergiefaktor(10) factor and leaves Q_h_f_HW_aux_Normal as it
                        ' was.
                        .Q_h_f_HW_aux_WE = Berechnung_Heizwert(.Q_h_f_BW_aux_WE, Faktor_Primaerenergie_aux)
                End Select

                'Q_h_p_aux
                Select Case Nutzung
                    ' The ratio is computed from the Primaerenergiefaktor(10) values in every
                    ' month. As with the heat, a Faktor_fHS_HI of 0 there turns each auxiliary
                    ' month into Infinity or NaN instead of raising an exception.
                    Case VarNutzung.Nutz
                        ' Same ratio as for the heat, but with the Primaerenergiefaktor(10)
                        ' values. Example: 50 kWh auxiliary energy with factors 1.8 and 1.0 gives
                        ' 90.
                        .Q_h_p_aux_Normal.Januar = .Q_h_f_BW_aux_Normal.Januar * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_aux_Normal.Februar = .Q_h_f_BW_aux_Normal.Februar * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_aux_Normal.Maerz = .Q_h_f_BW_aux_Normal.Maerz * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_aux_Normal.April = .Q_h_f_BW_aux_Normal.April * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_aux_Normal.Mai = .Q_h_f_BW_aux_Normal.Mai * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_aux_Normal.Juni = .Q_h_f_BW_aux_Normal.Juni * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_aux_Normal.Juli = .Q_h_f_BW_aux_Normal.Juli * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_aux_Normal.August = .Q_h_f_BW_aux_Normal.August * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_aux_Normal.September = .Q_h_f_BW_aux_Normal.September * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_aux_Normal.Oktober = .Q_h_f_BW_aux_Normal.Oktober * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_aux_Normal.November = .Q_h_f_BW_aux_Normal.November * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_aux_Normal.Dezember = .Q_h_f_BW_aux_Normal.Dezember * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_aux_Normal.Jahr = Jahressumme(.Q_h_p_aux_Normal)
                    ' The WE months use the same ratio. Example: 40 kWh of Q_h_f_BW_aux_WE with
                    ' factors 1.8 and 1.0 gives 72.
                    Case VarNutzung.WE
                        .Q_h_p_aux_WE.Januar = .Q_h_f_BW_aux_WE.Januar * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_aux_WE.Februar = .Q_h_f_BW_aux_WE.Februar * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_aux_WE.Maerz = .Q_h_f_BW_aux_WE.Maerz * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_aux_WE.April = .Q_h_f_BW_aux_WE.April * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_aux_WE.Mai = .Q_h_f_BW_aux_WE.Mai * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_aux_WE.Juni = .Q_h_f_BW_aux_WE.Juni * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_aux_WE.Juli = .Q_h_f_BW_aux_WE.Juli * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_aux_WE.August = .Q_h_f_BW_aux_WE.August * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_aux_WE.September = .Q_h_f_BW_aux_WE.September * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_aux_WE.Oktober = .Q_h_f_BW_aux_WE.Oktober * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_aux_WE.November = .Q_h_f_BW_aux_WE.November * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_aux_WE.Dezember = .Q_h_f_BW_aux_WE.Dezember * (Faktor_Primaerenergie_Erneuerbarer_Anteil_aux / Faktor_Primaerenergie_aux)
                        .Q_h_p_aux_WE.Jahr = Jahressumme(.Q_h_p_aux_WE)
                End Select

            End With

        Catch ex As Exception
            ' The exception is shown and not rethrown, so the caller continues. Fields written
            ' before the failure keep their new values while the rest keep their old ones.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

#End Region

End Class
