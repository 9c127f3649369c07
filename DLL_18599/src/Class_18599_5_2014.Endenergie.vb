' Computes, for one usage variant, the monthly and annual result series of the zone heating system
' selected by DLL_Anlagennummer, and stores them in the shared DLL_Zone_Ergebnisse object. For the
' generator types listed in the first Select, it builds three series in order: Q_h_reg from two
' inputs, Q_h_outg from four, and Q_h_f_BW from both of these, scaled by a pump-management factor.
' Q_h_f_BW is then turned into Q_h_f_HW through Berechnung_Heizwert, and into Q_h_p through a
' ratio of two factors looked up in Konstante.Primaerenergiefaktor. A parallel aux chain sums five
' aux series and converts them in the same two ways, using a fixed table entry. Every input
' series, DLL_Zone, DLL_Anlagennummer and Konstante must already be filled when the Sub runs,
' because it only reads them.
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_5_2014



    ''' <summary>
    ''' Nutzung selects the field set: Nutz reads and writes only the _Normal fields, and WE only
    ''' the _WE fields. Each block switches on Nutzung on its own, so one call fills one set, and a
    ''' second call with the other value fills the other set without touching the first. A value
    ''' other than Nutz or WE matches no Case, so no result field is written. Exceptions are shown
    ''' to the user and not rethrown, so the caller cannot tell whether the results were updated.
    ''' </summary>
    Public Sub Berechnung_Endenergie(ByVal Nutzung As VarNutzung)

        ' Local Single that starts at 0. Only the first generator branch sets it, and only the
        ' Q_h_f_BW formulas read it.
        Dim Faktor_Pumpenmanagement As Single

        ' If any step throws, the Catch reports it and ends the Sub. Fields assigned before the
        ' failure keep their new values, and fields after it keep whatever they held before, so a
        ' partial run leaves the Normal or WE set mixed.
        Try

            ' Every name that starts with a dot below reads or writes this shared result object,
            ' so both inputs and outputs live in the same place.
            With DLL_Zone_Ergebnisse

                ' Erzeuger_Typ of the selected heating system decides whether the Q_h_reg,
                ' Q_h_outg and Q_h_f_BW chain runs. Types from 50 to 59 or 125 to 149, and any
                ' value outside all listed ranges (for example 65 or 150), skip it. The steps from
                ' the factor lookup onward run for every type.
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ
                    ' The three blocks in this branch must keep their order, because the Q_h_f_BW
                    ' formulas read the Q_h_reg and Q_h_outg values that were written just before
                    ' them in the same call.
                    Case 1 To 49, 62 To 64, 75 To 85, 100 To 124

                        ' Pumpenmanagement 0, 1 and 2 give factors 1, 1.03 and 1.06. Any other
                        ' value leaves the factor at 0. Then (outg + g) * 0 - reg is never above 0
                        ' when reg is non-negative, and Math.Max turns every month of Q_h_f_BW
                        ' into 0.
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Pumpenmanagement
                            Case 0 : Faktor_Pumpenmanagement = 1 '1 Präquisit je Pumpe
                            Case 1 : Faktor_Pumpenmanagement = 1.03 '"Die Pumpe soll nur dann laufen, wenn eine Wärmeanforderung vorhanden ist. Die Pumpe wird abgestellt, wenn die Raumtemperatur um mehr als 2 K überschritten wird oder die Temperatur der Rücklauftemperatur die Vorlauftemperatur um mehr als 5 K überschreitet."  3% Präquisit 
                            Case 2 : Faktor_Pumpenmanagement = 1.06 '"Die Pumpe soll immer dann laufen, wenn eine Wärmeanforderung vorhanden ist, d.h. die Raumtemperatur nicht oder weniger als 2 K überschritten wird und die Temperatur der Rücklauftemperatur die Vorlauftemperatur um weniger als 5 K überschreitet." 6% Präquisit

                        End Select

                        ' Q_h_reg for each month is the sum of Q_h_sol and Q_h_in for that same
                        ' month. It is computed here only so that the Q_h_f_BW step can subtract
                        ' it.
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                .Q_h_reg_Normal.Januar = .Q_h_sol_Normal.Januar + .Q_h_in_Normal.Januar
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
                                ' Jahr is filled by Jahressumme after all twelve months are
                                ' assigned, so that it reads the new monthly values and not stale
                                ' ones.
                                .Q_h_reg_Normal.Jahr = Jahressumme(.Q_h_reg_Normal)


                            ' Same sum as the Nutz case, but using the _WE series only.
                            Case VarNutzung.WE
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


                        ' Q_h_outg for each month adds Q_h_b_Anteil, Q_h_ce, Q_h_d and Q_h_s for
                        ' that month. Together with Q_h_g, it forms the base that the pump factor
                        ' scales.
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                .Q_h_outg_Normal.Januar = .Q_h_b_Anteil_Normal.Januar + .Q_h_ce_Normal.Januar + .Q_h_d_Normal.Januar + .Q_h_s_Normal.Januar
                                .Q_h_outg_Normal.Februar = .Q_h_b_Anteil_Normal.Februar + .Q_h_ce_Normal.Februar + .Q_h_d_Normal.Februar + .Q_h_s_Normal.Februar
                                .Q_h_outg_Normal.Maerz = .Q_h_b_Anteil_Normal.Maerz + .Q_h_ce_Normal.Maerz + .Q_h_d_Normal.Maerz + .Q_h_s_Normal.Maerz
                                .Q_h_outg_Normal.April = .Q_h_b_Anteil_Normal.April + .Q_h_ce_Normal.April + .Q_h_d_Normal.April + .Q_h_s_Normal.April
                                .Q_h_outg_Normal.Mai = .Q_h_b_Anteil_Normal.Mai + .Q_h_ce_Normal.Mai + .Q_h_d_Normal.Mai + .Q_h_s_Normal.Mai
                                .Q_h_outg_Normal.Juni = .Q_h_b_Anteil_Normal.Juni + .Q_h_ce_Normal.Juni + .Q_h_d_Normal.Juni + .Q_h_s_Normal.Juni
                                .Q_h_outg_Normal.Juli = .Q_h_b_Anteil_Normal.Juli + .Q_h_ce_Normal.Juli + .Q_h_d_Normal.Juli + .Q_h_s_Normal.Juli
                                .Q_h_outg_Normal.August = .Q_h_b_Anteil_Normal.August + .Q_h_ce_Normal.August + .Q_h_d_Normal.August + .Q_h_s_Normal.August
                                .Q_h_outg_Normal.September = .Q_h_b_Anteil_Normal.September + .Q_h_ce_Normal.September + .Q_h_d_Normal.September + .Q_h_s_Normal.September
                                .Q_h_outg_Normal.Oktober = .Q_h_b_Anteil_Normal.Oktober + .Q_h_ce_Normal.Oktober + .Q_h_d_Normal.Oktober + .Q_h_s_Normal.Oktober
                                .Q_h_outg_Normal.November = .Q_h_b_Anteil_Normal.November + .Q_h_ce_Normal.November + .Q_h_d_Normal.November + .Q_h_s_Normal.November
                                .Q_h_outg_Normal.Dezember = .Q_h_b_Anteil_Normal.Dezember + .Q_h_ce_Normal.Dezember + .Q_h_d_Normal.Dezember + .Q_h_s_Normal.Dezember
                                ' As with Q_h_reg, Jahr must come after the monthly lines so that
                                ' Jahressumme sees all twelve new values.
                                .Q_h_outg_Normal.Jahr = Jahressumme(.Q_h_outg_Normal)


                            ' Mirrors the Nutz sum on the _WE series. Q_h_g is not included here;
                            ' it is added only in the next step.
                            Case VarNutzung.WE
                                .Q_h_outg_WE.Januar = .Q_h_b_Anteil_WE.Januar + .Q_h_ce_WE.Januar + .Q_h_d_WE.Januar + .Q_h_s_WE.Januar
                                .Q_h_outg_WE.Februar = .Q_h_b_Anteil_WE.Februar + .Q_h_ce_WE.Februar + .Q_h_d_WE.Februar + .Q_h_s_WE.Februar
                                .Q_h_outg_WE.Maerz = .Q_h_b_Anteil_WE.Maerz + .Q_h_ce_WE.Maerz + .Q_h_d_WE.Maerz + .Q_h_s_WE.Maerz
                                .Q_h_outg_WE.April = .Q_h_b_Anteil_WE.April + .Q_h_ce_WE.April + .Q_h_d_WE.April + .Q_h_s_WE.April
                                .Q_h_outg_WE.Mai = .Q_h_b_Anteil_WE.Mai + .Q_h_ce_WE.Mai + .Q_h_d_WE.Mai + .Q_h_s_WE.Mai
                                .Q_h_outg_WE.Juni = .Q_h_b_Anteil_WE.Juni + .Q_h_ce_WE.Juni + .Q_h_d_WE.Juni + .Q_h_s_WE.Juni
                                .Q_h_outg_WE.Juli = .Q_h_b_Anteil_WE.Juli + .Q_h_ce_WE.Juli + .Q_h_d_WE.Juli + .Q_h_s_WE.Juli
                                .Q_h_outg_WE.August = .Q_h_b_Anteil_WE.August + .Q_h_ce_WE.August + .Q_h_d_WE.August + .Q_h_s_WE.August
                                .Q_h_outg_WE.September = .Q_h_b_Anteil_WE.September + .Q_h_ce_WE.September + .Q_h_d_WE.September + .Q_h_s_WE.September
                                .Q_h_outg_WE.Oktober = .Q_h_b_Anteil_WE.Oktober + .Q_h_ce_WE.Oktober + .Q_h_d_WE.Oktober + .Q_h_s_WE.Oktober
                                .Q_h_outg_WE.November = .Q_h_b_Anteil_WE.November + .Q_h_ce_WE.November + .Q_h_d_WE.November + .Q_h_s_WE.November
                                .Q_h_outg_WE.Dezember = .Q_h_b_Anteil_WE.Dezember + .Q_h_ce_WE.Dezember + .Q_h_d_WE.Dezember + .Q_h_s_WE.Dezember
                                .Q_h_outg_WE.Jahr = Jahressumme(.Q_h_outg_WE)

                        End Select

                        ' Q_h_f_BW = max((Q_h_outg + Q_h_g) * factor - Q_h_reg, 0), applied month
                        ' by month.
                        Select Case Nutzung

                            Case VarNutzung.Nutz

                                ' Example with factor 1.03, outg 1000, g 200 and reg 150: 1200 *
                                ' 1.03 = 1236, and 1236 - 150 = 1086. If reg were 1300, the result
                                ' 1236 - 1300 = -64 would be clamped to 0.
                                .Q_h_f_BW_Normal.Januar = (Math.Max((.Q_h_outg_Normal.Januar + .Q_h_g_Normal.Januar) * Faktor_Pumpenmanagement - .Q_h_reg_Normal.Januar, 0))
                                .Q_h_f_BW_Normal.Februar = (Math.Max((.Q_h_outg_Normal.Februar + .Q_h_g_Normal.Februar) * Faktor_Pumpenmanagement - .Q_h_reg_Normal.Februar, 0))
                                .Q_h_f_BW_Normal.Maerz = (Math.Max((.Q_h_outg_Normal.Maerz + .Q_h_g_Normal.Maerz) * Faktor_Pumpenmanagement - .Q_h_reg_Normal.Maerz, 0))
                                .Q_h_f_BW_Normal.April = (Math.Max((.Q_h_outg_Normal.April + .Q_h_g_Normal.April) * Faktor_Pumpenmanagement - .Q_h_reg_Normal.April, 0))
                                .Q_h_f_BW_Normal.Mai = (Math.Max((.Q_h_outg_Normal.Mai + .Q_h_g_Normal.Mai) * Faktor_Pumpenmanagement - .Q_h_reg_Normal.Mai, 0))
                                .Q_h_f_BW_Normal.Juni = (Math.Max((.Q_h_outg_Normal.Juni + .Q_h_g_Normal.Juni) * Faktor_Pumpenmanagement - .Q_h_reg_Normal.Juni, 0))
                                .Q_h_f_BW_Normal.Juli = (Math.Max((.Q_h_outg_Normal.Juli + .Q_h_g_Normal.Juli) * Faktor_Pumpenmanagement - .Q_h_reg_Normal.Juli, 0))
                                .Q_h_f_BW_Normal.August = (Math.Max((.Q_h_outg_Normal.August + .Q_h_g_Normal.August) * Faktor_Pumpenmanagement - .Q_h_reg_Normal.August, 0))
                                .Q_h_f_BW_Normal.September = (Math.Max((.Q_h_outg_Normal.September + .Q_h_g_Normal.September) * Faktor_Pumpenmanagement - .Q_h_reg_Normal.September, 0))
                                .Q_h_f_BW_Normal.Oktober = (Math.Max((.Q_h_outg_Normal.Oktober + .Q_h_g_Normal.Oktober) * Faktor_Pumpenmanagement - .Q_h_reg_Normal.Oktober, 0))
                                .Q_h_f_BW_Normal.November = (Math.Max((.Q_h_outg_Normal.November + .Q_h_g_Normal.November) * Faktor_Pumpenmanagement - .Q_h_reg_Normal.November, 0))
                                .Q_h_f_BW_Normal.Dezember = (Math.Max((.Q_h_outg_Normal.Dezember + .Q_h_g_Normal.Dezember) * Faktor_Pumpenmanagement - .Q_h_reg_Normal.Dezember, 0))
                                ' Each month is clamped before the annual value is formed, so a
                                ' month where Q_h_reg is larger than the scaled base adds 0. It
                                ' never offsets the other months.
                                .Q_h_f_BW_Normal.Jahr = Jahressumme(.Q_h_f_BW_Normal)


                            ' Same formula on the _WE series, using the same pump factor that was
                            ' set from the single Pumpenmanagement value above.
                            Case VarNutzung.WE


                                .Q_h_f_BW_WE.Januar = (Math.Max((.Q_h_outg_WE.Januar + .Q_h_g_WE.Januar) * Faktor_Pumpenmanagement - .Q_h_reg_WE.Januar, 0))
                                .Q_h_f_BW_WE.Februar = (Math.Max((.Q_h_outg_WE.Februar + .Q_h_g_WE.Februar) * Faktor_Pumpenmanagement - .Q_h_reg_WE.Februar, 0))
                                .Q_h_f_BW_WE.Maerz = (Math.Max((.Q_h_outg_WE.Maerz + .Q_h_g_WE.Maerz) * Faktor_Pumpenmanagement - .Q_h_reg_WE.Maerz, 0))
                                .Q_h_f_BW_WE.April = (Math.Max((.Q_h_outg_WE.April + .Q_h_g_WE.April) * Faktor_Pumpenmanagement - .Q_h_reg_WE.April, 0))
                                .Q_h_f_BW_WE.Mai = (Math.Max((.Q_h_outg_WE.Mai + .Q_h_g_WE.Mai) * Faktor_Pumpenmanagement - .Q_h_reg_WE.Mai, 0))
                                .Q_h_f_BW_WE.Juni = (Math.Max((.Q_h_outg_WE.Juni + .Q_h_g_WE.Juni) * Faktor_Pumpenmanagement - .Q_h_reg_WE.Juni, 0))
                                .Q_h_f_BW_WE.Juli = (Math.Max((.Q_h_outg_WE.Juli + .Q_h_g_WE.Juli) * Faktor_Pumpenmanagement - .Q_h_reg_WE.Juli, 0))
                                .Q_h_f_BW_WE.August = (Math.Max((.Q_h_outg_WE.August + .Q_h_g_WE.August) * Faktor_Pumpenmanagement - .Q_h_reg_WE.August, 0))
                                .Q_h_f_BW_WE.September = (Math.Max((.Q_h_outg_WE.September + .Q_h_g_WE.September) * Faktor_Pumpenmanagement - .Q_h_reg_WE.September, 0))
                                .Q_h_f_BW_WE.Oktober = (Math.Max((.Q_h_outg_WE.Oktober + .Q_h_g_WE.Oktober) * Faktor_Pumpenmanagement - .Q_h_reg_WE.Oktober, 0))
                                .Q_h_f_BW_WE.November = (Math.Max((.Q_h_outg_WE.November + .Q_h_g_WE.November) * Faktor_Pumpenmanagement - .Q_h_reg_WE.November, 0))
                                .Q_h_f_BW_WE.Dezember = (Math.Max((.Q_h_outg_WE.Dezember + .Q_h_g_WE.Dezember) * Faktor_Pumpenmanagement - .Q_h_reg_WE.Dezember, 0))
                                ' Jahr is taken from the twelve clamped monthly values, exactly as
                                ' in the Normal case.
                                .Q_h_f_BW_WE.Jahr = Jahressumme(.Q_h_f_BW_WE)


                        End Select

                    ' For these types nothing runs here. The Q_h_f_BW, Q_h_reg and Q_h_outg fields
                    ' are not written in this call, and the conversion steps below use whatever
                    ' Q_h_f_BW already holds.
                    Case 50 To 59, 125 To 149

                End Select

                ' Both factors come from the Primaerenergiefaktor entry indexed by the heating
                ' system's Erzeuger_Energietraeger. They are read for every generator type and are
                ' used for the main chain only; the aux chain uses its own pair.
                Dim fHS_HI_Zone As Single
                Dim PE_Faktor_Erneuerbarer_Anteil_Zone As Single
                fHS_HI_Zone = Konstante.Primaerenergiefaktor(DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger).Faktor_fHS_HI
                PE_Faktor_Erneuerbarer_Anteil_Zone = Konstante.Primaerenergiefaktor(DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger).PE_Faktor_Erneuerbarer_Anteil

                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' The whole Q_h_f_HW series is replaced by the result of
                        ' Berechnung_Heizwert, which is given the Q_h_f_BW series and fHS_HI_Zone.
                        ' Q_h_f_BW therefore has to be complete before this call.
                        .Q_h_f_HW_Normal = Berechnung_Heizwert(.Q_h_f_BW_Normal, fHS_HI_Zone)
                    Case VarNutzung.WE
                        .Q_h_f_HW_WE = Berechnung_Heizwert(.Q_h_f_BW_WE, fHS_HI_Zone)
                End Select

                ' Q_h_p multiplies each month of Q_h_f_BW by PE_Faktor_Erneuerbarer_Anteil_Zone /
                ' fHS_HI_Zone. Example: with factors 1.1 and 1.11 the ratio is about 0.991, so a
                ' month of 1086 becomes about 1076.2.
                Select Case Nutzung
                    Case VarNutzung.Nutz

                        ' If fHS_HI_Zone is 0, Single division yields Infinity or NaN instead of
                        ' throwing. The Catch does not see it, and the value goes into the months
                        ' and into Jahr.
                        .Q_h_p_Normal.Januar = .Q_h_f_BW_Normal.Januar * (PE_Faktor_Erneuerbarer_Anteil_Zone / fHS_HI_Zone)
                        .Q_h_p_Normal.Februar = .Q_h_f_BW_Normal.Februar * (PE_Faktor_Erneuerbarer_Anteil_Zone / fHS_HI_Zone)
                        .Q_h_p_Normal.Maerz = .Q_h_f_BW_Normal.Maerz * (PE_Faktor_Erneuerbarer_Anteil_Zone / fHS_HI_Zone)
                        .Q_h_p_Normal.April = .Q_h_f_BW_Normal.April * (PE_Faktor_Erneuerbarer_Anteil_Zone / fHS_HI_Zone)
                        .Q_h_p_Normal.Mai = .Q_h_f_BW_Normal.Mai * (PE_Faktor_Erneuerbarer_Anteil_Zone / fHS_HI_Zone)
                        .Q_h_p_Normal.Juni = .Q_h_f_BW_Normal.Juni * (PE_Faktor_Erneuerbarer_Anteil_Zone / fHS_HI_Zone)
                        .Q_h_p_Normal.Juli = .Q_h_f_BW_Normal.Juli * (PE_Faktor_Erneuerbarer_Anteil_Zone / fHS_HI_Zone)
                        .Q_h_p_Normal.August = .Q_h_f_BW_Normal.August * (PE_Faktor_Erneuerbarer_Anteil_Zone / fHS_HI_Zone)
                        .Q_h_p_Normal.September = .Q_h_f_BW_Normal.September * (PE_Faktor_Erneuerbarer_Anteil_Zone / fHS_HI_Zone)
                        .Q_h_p_Normal.Oktober = .Q_h_f_BW_Normal.Oktober * (PE_Faktor_Erneuerbarer_Anteil_Zone / fHS_HI_Zone)
                        .Q_h_p_Normal.November = .Q_h_f_BW_Normal.November * (PE_Faktor_Erneuerbarer_Anteil_Zone / fHS_HI_Zone)
                        .Q_h_p_Normal.Dezember = .Q_h_f_BW_Normal.Dezember * (PE_Faktor_Erneuerbarer_Anteil_Zone / fHS_HI_Zone)
                        ' Jahr is filled only after all twelve converted months are stored.
                        .Q_h_p_Normal.Jahr = Jahressumme(.Q_h_p_Normal)

                    ' Same ratio applied to Q_h_f_BW_WE. It uses the same two factors, because
                    ' they depend only on the heating system and not on Nutzung.
                    Case VarNutzung.WE

                        .Q_h_p_WE.Januar = .Q_h_f_BW_WE.Januar * (PE_Faktor_Erneuerbarer_Anteil_Zone / fHS_HI_Zone)
                        .Q_h_p_WE.Februar = .Q_h_f_BW_WE.Februar * (PE_Faktor_Erneuerbarer_Anteil_Zone / fHS_HI_Zone)
                        .Q_h_p_WE.Maerz = .Q_h_f_BW_WE.Maerz * (PE_Faktor_Erneuerbarer_Anteil_Zone / fHS_HI_Zone)
                        .Q_h_p_WE.April = .Q_h_f_BW_WE.April * (PE_Faktor_Erneuerbarer_Anteil_Zone / fHS_HI_Zone)
                        .Q_h_p_WE.Mai = .Q_h_f_BW_WE.Mai * (PE_Faktor_Erneuerbarer_Anteil_Zone / fHS_HI_Zone)
                        .Q_h_p_WE.Juni = .Q_h_f_BW_WE.Juni * (PE_Faktor_Erneuerbarer_Anteil_Zone / fHS_HI_Zone)
                        .Q_h_p_WE.Juli = .Q_h_f_BW_WE.Juli * (PE_Faktor_Erneuerbarer_Anteil_Zone / fHS_HI_Zone)
                        .Q_h_p_WE.August = .Q_h_f_BW_WE.August * (PE_Faktor_Erneuerbarer_Anteil_Zone / fHS_HI_Zone)
                        .Q_h_p_WE.September = .Q_h_f_BW_WE.September * (PE_Faktor_Erneuerbarer_Anteil_Zone / fHS_HI_Zone)
                        .Q_h_p_WE.Oktober = .Q_h_f_BW_WE.Oktober * (PE_Faktor_Erneuerbarer_Anteil_Zone / fHS_HI_Zone)
                        .Q_h_p_WE.November = .Q_h_f_BW_WE.November * (PE_Faktor_Erneuerbarer_Anteil_Zone / fHS_HI_Zone)
                        .Q_h_p_WE.Dezember = .Q_h_f_BW_WE.Dezember * (PE_Faktor_Erneuerbarer_Anteil_Zone / fHS_HI_Zone)
                        .Q_h_p_WE.Jahr = Jahressumme(.Q_h_p_WE)

                End Select


                '############## AUXILIAR #########################

                Select Case Nutzung
                    ' Q_h_f_BW_aux for each month adds Q_h_ce_aux, Q_h_d_aux, Q_h_s_aux, Q_h_g_aux
                    ' and Q_h_sol_aux. There is no pump factor and no clamp to 0, and this runs
                    ' for every generator type, including those that skip the main chain.
                    Case VarNutzung.Nutz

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
                        ' Jahr follows the twelve monthly sums so that Jahressumme reads the
                        ' values just written.
                        .Q_h_f_BW_aux_Normal.Jahr = Jahressumme(.Q_h_f_BW_aux_Normal)

                    ' The same five-term sum on the _WE aux series.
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


                ' The aux factors are always read from the fixed entry 10, not from the zone's
                ' Erzeuger_Energietraeger. Changing the heating system's carrier therefore changes
                ' the main conversion but not the aux conversion.
                Dim fHS_HI_Zone_aux As Single
                Dim PE_Faktor_Erneuerbarer_Anteil_Zone_aux As Single
                fHS_HI_Zone_aux = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                PE_Faktor_Erneuerbarer_Anteil_Zone_aux = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' As in the main chain, the whole Q_h_f_HW_aux series is replaced by the
                        ' result of Berechnung_Heizwert, here fed with the aux sum and the
                        ' entry-10 fHS factor.
                        .Q_h_f_HW_aux_Normal = Berechnung_Heizwert(.Q_h_f_BW_aux_Normal, fHS_HI_Zone_aux)
                    Case VarNutzung.WE
                        .Q_h_f_HW_aux_WE = Berechnung_Heizwert(.Q_h_f_BW_aux_WE, fHS_HI_Zone_aux)
                End Select


                ' Q_h_p_aux = Q_h_f_BW_aux * (PE / fHS) from entry 10. Example: an aux month of 40
                ' with a ratio of 1.8 / 1.0 gives 72. A factor of 0 again gives Infinity or NaN
                ' and no exception.
                Select Case Nutzung
                    Case VarNutzung.Nutz

                        .Q_h_p_aux_Normal.Januar = .Q_h_f_BW_aux_Normal.Januar * (PE_Faktor_Erneuerbarer_Anteil_Zone_aux / fHS_HI_Zone_aux)
                        .Q_h_p_aux_Normal.Februar = .Q_h_f_BW_aux_Normal.Februar * (PE_Faktor_Erneuerbarer_Anteil_Zone_aux / fHS_HI_Zone_aux)
                        .Q_h_p_aux_Normal.Maerz = .Q_h_f_BW_aux_Normal.Maerz * (PE_Faktor_Erneuerbarer_Anteil_Zone_aux / fHS_HI_Zone_aux)
                        .Q_h_p_aux_Normal.April = .Q_h_f_BW_aux_Normal.April * (PE_Faktor_Erneuerbarer_Anteil_Zone_aux / fHS_HI_Zone_aux)
                        .Q_h_p_aux_Normal.Mai = .Q_h_f_BW_aux_Normal.Mai * (PE_Faktor_Erneuerbarer_Anteil_Zone_aux / fHS_HI_Zone_aux)
                        .Q_h_p_aux_Normal.Juni = .Q_h_f_BW_aux_Normal.Juni * (PE_Faktor_Erneuerbarer_Anteil_Zone_aux / fHS_HI_Zone_aux)
                        .Q_h_p_aux_Normal.Juli = .Q_h_f_BW_aux_Normal.Juli * (PE_Faktor_Erneuerbarer_Anteil_Zone_aux / fHS_HI_Zone_aux)
                        .Q_h_p_aux_Normal.August = .Q_h_f_BW_aux_Normal.August * (PE_Faktor_Erneuerbarer_Anteil_Zone_aux / fHS_HI_Zone_aux)
                        .Q_h_p_aux_Normal.September = .Q_h_f_BW_aux_Normal.September * (PE_Faktor_Erneuerbarer_Anteil_Zone_aux / fHS_HI_Zone_aux)
                        .Q_h_p_aux_Normal.Oktober = .Q_h_f_BW_aux_Normal.Oktober * (PE_Faktor_Erneuerbarer_Anteil_Zone_aux / fHS_HI_Zone_aux)
                        .Q_h_p_aux_Normal.November = .Q_h_f_BW_aux_Normal.November * (PE_Faktor_Erneuerbarer_Anteil_Zone_aux / fHS_HI_Zone_aux)
                        .Q_h_p_aux_Normal.Dezember = .Q_h_f_BW_aux_Normal.Dezember * (PE_Faktor_Erneuerbarer_Anteil_Zone_aux / fHS_HI_Zone_aux)
                        ' Jahr comes after the monthly values, like every other series in this
                        ' Sub.
                        .Q_h_p_aux_Normal.Jahr = Jahressumme(.Q_h_p_aux_Normal)

                    ' The same conversion for the WE aux series, using the entry-10 factors.
                    Case VarNutzung.WE

                        .Q_h_p_aux_WE.Januar = .Q_h_f_BW_aux_WE.Januar * (PE_Faktor_Erneuerbarer_Anteil_Zone_aux / fHS_HI_Zone_aux)
                        .Q_h_p_aux_WE.Februar = .Q_h_f_BW_aux_WE.Februar * (PE_Faktor_Erneuerbarer_Anteil_Zone_aux / fHS_HI_Zone_aux)
                        .Q_h_p_aux_WE.Maerz = .Q_h_f_BW_aux_WE.Maerz * (PE_Faktor_Erneuerbarer_Anteil_Zone_aux / fHS_HI_Zone_aux)
                        .Q_h_p_aux_WE.April = .Q_h_f_BW_aux_WE.April * (PE_Faktor_Erneuerbarer_Anteil_Zone_aux / fHS_HI_Zone_aux)
                        .Q_h_p_aux_WE.Mai = .Q_h_f_BW_aux_WE.Mai * (PE_Faktor_Erneuerbarer_Anteil_Zone_aux / fHS_HI_Zone_aux)
                        .Q_h_p_aux_WE.Juni = .Q_h_f_BW_aux_WE.Juni * (PE_Faktor_Erneuerbarer_Anteil_Zone_aux / fHS_HI_Zone_aux)
                        .Q_h_p_aux_WE.Juli = .Q_h_f_BW_aux_WE.Juli * (PE_Faktor_Erneuerbarer_Anteil_Zone_aux / fHS_HI_Zone_aux)
                        .Q_h_p_aux_WE.August = .Q_h_f_BW_aux_WE.August * (PE_Faktor_Erneuerbarer_Anteil_Zone_aux / fHS_HI_Zone_aux)
                        .Q_h_p_aux_WE.September = .Q_h_f_BW_aux_WE.September * (PE_Faktor_Erneuerbarer_Anteil_Zone_aux / fHS_HI_Zone_aux)
                        .Q_h_p_aux_WE.Oktober = .Q_h_f_BW_aux_WE.Oktober * (PE_Faktor_Erneuerbarer_Anteil_Zone_aux / fHS_HI_Zone_aux)
                        .Q_h_p_aux_WE.November = .Q_h_f_BW_aux_WE.November * (PE_Faktor_Erneuerbarer_Anteil_Zone_aux / fHS_HI_Zone_aux)
                        .Q_h_p_aux_WE.Dezember = .Q_h_f_BW_aux_WE.Dezember * (PE_Faktor_Erneuerbarer_Anteil_Zone_aux / fHS_HI_Zone_aux)
                        ' This is the last result written. If an earlier step throws, this value
                        ' keeps whatever it held before the call.
                        .Q_h_p_aux_WE.Jahr = Jahressumme(.Q_h_p_aux_WE)

                End Select


            End With


        Catch ex As Exception
            ' Shows the exception message and stack trace in a modal message box, then ends the
            ' Sub normally without rethrowing. Any result fields that were not reached keep their
            ' previous contents.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

End Class
