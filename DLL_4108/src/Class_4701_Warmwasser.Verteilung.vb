Imports DLL_Structure.Class_Structure

Partial Public Class Class_4701_Warmwasser


    ''' <summary>
    ''' Fills the hot-water distribution entries of Ergebnisse.Q_W(Anlagennummer). These are the
    ''' per-area pipe loss q_TW_d, the per-area pump energy q_TW_d_HE and the per-area heat credit
    ''' q_H_TW_d, plus the U values, ambient temperatures, loss factors, lengths and pump data
    ''' behind them. Ergebnisse is passed ByVal and the updated value is returned, so callers have
    ''' to use the return value. A q_tw_d_verfahren other than 0 to 3, or a q_tw_d_system other than
    ''' 0 or 1, writes nothing and returns the entry unchanged.
    ''' </summary>
    Function Berechnung_q_TW_d(Warmwasser As Var4701Warmwasser, ByVal Ergebnisse As VarWohnbauErgebnisse, Anlagennummer As Single) As VarWohnbauErgebnisse


        ' Every read and write in this function goes through Ergebnisse.Q_W(Anlagennummer), so one
        ' call changes only that entry. Its area is read once here and then scales every derived
        ' length, both pump formulas and each per-area result. Nothing in the function writes the
        ' area back or changes it.
        Dim Nutzfläche As Single
        ' These loss totals start at zero on every call. If q_tw_d_Zirkulation is neither 0 nor 1,
        ' the loss Select below sets none of them and leaves q_TW_d as it was. The heat credit is
        ' then worked out from these zeros.
        Dim q_tw_d_L_V As Single
        ' Riser loss. Every formula that sets it already multiplies by
        ' Dauer_Trinkwasserperiode_4701_10, and the credit step reads it again afterwards, so it
        ' must hold its final value before the Wärmeverlust lines run.
        Dim q_tw_d_L_S As Single
        ' Branch loss. Each computed system sets it, including every branch-only case, where it is
        ' the only one of the three losses that is not zero.
        Dim q_tw_d_L_SL As Single
        ' These three hold the credit shares of the horizontal, riser and branch groups, and their
        ' sum divided by Nutzfläche becomes q_H_TW_d. Each share is a pipe loss times 1 − loss
        ' factor times a period ratio, so a loss factor of 1 removes that group from the credit.
        Dim Wärmeverlust_ZLP_monat As Single
        Dim Wärmeverlust_StLg_Monat As Single
        Dim Wärmeverlust_StLt_Monat As Single


        ' This read sits outside the Try, so an exception from looking up Q_W(Anlagennummer)
        ' reaches the caller and not the message box. Every later division uses this area. In
        ' Single arithmetic a zero area gives Infinity or NaN rather than an exception, and those
        ' values are stored as results.
        Nutzfläche = Ergebnisse.Q_W(Anlagennummer).Nutzflaeche

        ' The Try wraps every write, so a failure part-way through returns an entry whose earlier
        ' fields are already replaced while later ones still hold their old values. The returned
        ' value carries no flag saying whether the run finished.
        Try


            ''''''''''''''''''''''' Auswahl Verfahren oder pauschal
            ' q_tw_d_verfahren is a Single and Select Case compares it exactly, so only the whole
            ' values 0 to 3 select a method.
            Select Case Warmwasser.q_tw_d_verfahren

                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' Norm
                Case 0
                    ' q_tw_d_system chooses between the full three-group network (0) and the
                    ' branch-only network (1). The same two-way choice is repeated in the detail
                    ' and Bestand methods, and any other value leaves every field untouched for
                    ' this method.
                    Select Case Warmwasser.q_tw_d_system      '0=Standard

                        ' Steps in this case run in order. Fixed U values, temperatures, loss
                        ' factors, lengths and pump data are stored on the entry, then the losses
                        ' are computed from those stored fields, then the credit, then the 500 m²
                        ' cut-off. The loss formulas read the entry fields and not locals, so each
                        ' field has to be set before the Rechnen block reads it.
                        Case 0  '0= Standard

                            '######################################## Standard der Norm festlegen
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV = 0.2
                            ' All three pipe groups get the same default U value of 0.2 here. The
                            ' Bestand method takes these values from a table instead, and the
                            ' detail method can override each one afterwards.
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS = 0.2
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL = 0.2


                            ' Only the horizontal ambient temperature depends on
                            ' q_tw_d_thermischer_huelle; riser and branch are fixed at 20 just
                            ' below. A lower ambient raises the loss: with 13 the circulating
                            ' horizontal term uses 50 − 13 = 37 instead of 30, about 23 % more for
                            ' that part.
                            Select Case Warmwasser.q_tw_d_thermischer_huelle
                                Case 0
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LV = 13
                                Case 1
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LV = 20
                                ' Any other value leaves the horizontal ambient temperature the
                                ' entry already held, and that value then feeds the loss and
                                ' credit below.
                                Case Else
                            End Select
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LS = 20
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LSL = 20

                            ' The same switch sets the horizontal loss factor. With 1, the credit
                            ' step multiplies the horizontal loss by 1 − 1 = 0, so none of it
                            ' counts as credit. With 0.15, 85 % of it does.
                            Select Case Warmwasser.q_tw_d_thermischer_huelle
                                Case 0
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LV = 1
                                Case 1
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LV = 0.15
                                Case Else
                            End Select
                            ' Riser and branch loss factors are fixed at 0.15, so 85 % of those
                            ' two losses flows into the credit below.
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LS = 0.15
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LSL = 0.15

                            ' Here q_tw_d_Zirkulation 0 means a circulating network and 1 means
                            ' one without circulation, as the Case 1 label of the cut-off states.
                            ' Three Selects on it set lengths and pump data, and two later ones
                            ' choose the loss formulas and the cut-off.
                            Select Case Warmwasser.q_tw_d_Zirkulation
                                Case 0
                                    ' Horizontal length for 150 m² is 26 + 3 = 29 m with
                                    ' circulation, or 13 + 1.5 = 14.5 m without.
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LV = 26 + 0.02 * Nutzfläche
                                Case 1
                                    ' Without circulation the horizontal length is exactly half
                                    ' the circulating one at every area: 13 + 0.01·A against 26 +
                                    ' 0.02·A.
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LV = 13 + 0.01 * Nutzfläche
                                ' For any value other than 0 or 1, the horizontal and riser
                                ' lengths and the pump data keep their previous values as well.
                                Case Else
                                    'nicht möglich
                            End Select


                            ' Riser length is proportional to area with no fixed part, so it is
                            ' zero at zero area. This Select has no Case Else, so for other values
                            ' the riser length the entry held before is kept.
                            Select Case Warmwasser.q_tw_d_Zirkulation
                                Case 0
                                    ' Riser length for 150 m² is 11.25 m with circulation, or 5.7
                                    ' m without.
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LS = 0.075 * Nutzfläche
                                Case 1
                                    ' 0.038 is a little over half of 0.075, so without circulation
                                    ' the riser length is about 51 % of the circulating one at the
                                    ' same area.
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LS = 0.038 * Nutzfläche
                            End Select


                            Select Case Warmwasser.q_tw_d_Installationswand
                                Case False
                                    ' Branch length scales per 80 m² of area: 150 m² gives
                                    ' 6·150/80 = 11.25 m, or 7.5 m when q_tw_d_Installationswand
                                    ' is True.
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL = 6 * (Nutzfläche / 80)
                                Case True
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL = 4 * (Nutzfläche / 80)
                            End Select

                            ' Pump power and run time are stored on the entry and read again by
                            ' the loss and pump-energy formulas below. Only the circulating case
                            ' gives them non-zero values.
                            Select Case Warmwasser.q_tw_d_Zirkulation
                                Case 0
                                    ' Pump power for 150 m² is 27 + 1.2 = 28.2.
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_P_Pumpe = 27 + 0.008 * Nutzfläche
                                    ' Pump run time in hours. It grows with the area and tends
                                    ' towards 10 + 1/0.07 ≈ 24.3, passing 24 only above about 35
                                    ' 000 m², where 24 − z in the loss formulas turns negative.
                                    ' Example: 150 m² gives 10 + 1/(0.07 + 0.333) ≈ 12.48 h. A
                                    ' zero area gives 50/0 = Infinity and so z = 10.
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_z_Pumpe = 10 + 1 / (0.07 + 50 / Nutzfläche)
                                Case 1
                                    ' Without circulation the pump values are set to zero rather
                                    ' than left alone, so pump data the entry held before do not
                                    ' remain on it.
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_P_Pumpe = 0
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_z_Pumpe = 0
                            End Select


                            '########################################Rechnen

                            Select Case Warmwasser.q_tw_d_Zirkulation
                                ' The loss formulas switch on the same value as the length Selects
                                ' above, so the lengths they read belong to the chosen case. Each
                                ' term is 0.001 (or 0.0005) × U × length × temperature difference
                                ' × Dauer_Trinkwasserperiode_4701_10 × hours.
                                Case 0
                                    ' Horizontal pipes with circulation are charged at 50 minus
                                    ' ambient during the z pump hours. For the remaining 24 − z
                                    ' hours they are charged at 32 minus ambient with half the
                                    ' factor. Example, 150 m², U 0.2, 29 m, ambient 13, z 12.48:
                                    ' 0.001·0.2·29·37·12.48 ≈ 2.68, plus 0.0005·0.2·29·19·11.52 ≈
                                    ' 0.63. That makes about 3.31 times
                                    ' Dauer_Trinkwasserperiode_4701_10.
                                    q_tw_d_L_V = 0.001 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LV * (50 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LV) * Konstante.Dauer_Trinkwasserperiode_4701_10 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_z_Pumpe + 0.0005 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LV * (32 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LV) * Konstante.Dauer_Trinkwasserperiode_4701_10 * (24 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_z_Pumpe)
                                    ' Same structure as the horizontal loss, with ambient 20.
                                    ' Example, 150 m², U 0.2, 11.25 m, z 12.48:
                                    ' 0.001·0.2·11.25·30·12.48 ≈ 0.842, plus
                                    ' 0.0005·0.2·11.25·12·11.52 ≈ 0.156. That makes about 0.998
                                    ' times Dauer_Trinkwasserperiode_4701_10.
                                    q_tw_d_L_S = 0.001 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LS * (50 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LS) * Konstante.Dauer_Trinkwasserperiode_4701_10 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_z_Pumpe + 0.0005 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LS * (32 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LS) * Konstante.Dauer_Trinkwasserperiode_4701_10 * (24 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_z_Pumpe)
                                    ' Branch pipes are always charged at 32 minus ambient over 24
                                    ' hours, even with circulation. Example, 150 m², 11.25 m, U
                                    ' 0.2, ambient 20: 0.001·0.2·11.25·12·24 ≈ 0.648 times
                                    ' Dauer_Trinkwasserperiode_4701_10.
                                    q_tw_d_L_SL = 0.001 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL * (32 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LSL) * Konstante.Dauer_Trinkwasserperiode_4701_10 * 24

                                    ' Continuing the 150 m² example: (3.313 + 0.998 + 0.648) / 150
                                    ' ≈ 0.0331 times Dauer_Trinkwasserperiode_4701_10.
                                    Ergebnisse.Q_W(Anlagennummer).q_TW_d = (q_tw_d_L_V + q_tw_d_L_S + q_tw_d_L_SL) / Nutzfläche

                                    ' Pump energy per area. Example, 150 m²: 28.2·12.48/1000 ≈
                                    ' 0.352 times Dauer_Trinkwasserperiode_4701_10, then divided
                                    ' by 150.
                                    Ergebnisse.Q_W(Anlagennummer).q_TW_d_HE = Ergebnisse.Q_W(Anlagennummer).q_tw_d_P_Pumpe * Konstante.Dauer_Trinkwasserperiode_4701_10 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_z_Pumpe / (1000 * Nutzfläche)

                                ' This case does not read the pump fields at all. It uses the
                                ' fixed factor 24 and the 0.001 coefficient for each of the three
                                ' groups.
                                Case 1
                                    ' Without circulation all three pipe groups use 32 minus
                                    ' ambient for the full 24 hours, and no pump energy arises.
                                    q_tw_d_L_V = 0.001 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LV * (32 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LV) * Konstante.Dauer_Trinkwasserperiode_4701_10 * 24
                                    ' Example without circulation, 150 m²,
                                    ' q_tw_d_thermischer_huelle 0, q_tw_d_Installationswand False.
                                    ' Horizontal: 0.001·0.2·14.5·19·24 ≈ 1.322. Riser:
                                    ' 0.001·0.2·5.7·12·24 ≈ 0.328, with 5.7 = 0.038·150. Branch:
                                    ' 0.648. Each is a multiple of
                                    ' Dauer_Trinkwasserperiode_4701_10.
                                    q_tw_d_L_S = 0.001 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LS * (32 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LS) * Konstante.Dauer_Trinkwasserperiode_4701_10 * 24
                                    q_tw_d_L_SL = 0.001 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL * (32 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LSL) * Konstante.Dauer_Trinkwasserperiode_4701_10 * 24

                                    ' For that example q_TW_d ≈ 2.298 / 150 ≈ 0.0153 times
                                    ' Dauer_Trinkwasserperiode_4701_10. That is lower than the
                                    ' circulating 0.0331, because no hours are charged against 50.
                                    Ergebnisse.Q_W(Anlagennummer).q_TW_d = (q_tw_d_L_V + q_tw_d_L_S + q_tw_d_L_SL) / Nutzfläche
                                    ' Set to zero explicitly, so a pump-energy value the entry
                                    ' held before does not survive once the case has no
                                    ' circulation.
                                    Ergebnisse.Q_W(Anlagennummer).q_TW_d_HE = 0
                            End Select

                            '#########################################Wärmeverlust interne Wärmegutschrift
                            Wärmeverlust_ZLP_monat = (Konstante.Dauer_Heizperiode_4701_10 / 350) * (1 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LV) * q_tw_d_L_V
                            ' Each share scales its loss by Dauer_Heizperiode_4701_10 / 350 and by
                            ' 1 − loss factor. Example, circulating 150 m² with
                            ' q_tw_d_thermischer_huelle 0: horizontal 0 (factor 1), riser
                            ' 0.85·0.998, branch 0.85·0.648. Each is a multiple of
                            ' Dauer_Trinkwasserperiode_4701_10 and Dauer_Heizperiode_4701_10 /
                            ' 350.
                            Wärmeverlust_StLg_Monat = (Konstante.Dauer_Heizperiode_4701_10 / 350) * (1 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LS) * q_tw_d_L_S
                            Wärmeverlust_StLt_Monat = (Konstante.Dauer_Heizperiode_4701_10 / 350) * (1 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LSL) * q_tw_d_L_SL

                            ' In that example the sum is 0.85·1.646 ≈ 1.399, and dividing by 150
                            ' gives about 0.00933 times both period factors.
                            Ergebnisse.Q_W(Anlagennummer).q_H_TW_d = (Wärmeverlust_ZLP_monat + Wärmeverlust_StLg_Monat + Wärmeverlust_StLt_Monat) / Nutzfläche

                            '################################################### Systeme die laut Norm nicht möglich sind

                            Select Case Warmwasser.q_tw_d_Zirkulation
                                ' Only the case without circulation has a cut-off. A circulating
                                ' network of any size keeps its computed results.
                                Case 1 '1= Ohne Zirkulation
                                    ' Applies only strictly above 500 m², so exactly 500 is still
                                    ' computed. It runs after the credit so that all three results
                                    ' end up zero. The U values, lengths and pump data stored
                                    ' above stay in place.
                                    If Nutzfläche > 500 Then
                                        ' q_TW_d_HE is already 0 in this case, so of the three
                                        ' fields only q_TW_d and q_H_TW_d actually change here.
                                        Ergebnisse.Q_W(Anlagennummer).q_TW_d = 0
                                        Ergebnisse.Q_W(Anlagennummer).q_H_TW_d = 0
                                        Ergebnisse.Q_W(Anlagennummer).q_TW_d_HE = 0
                                    End If
                            End Select


                        ' In the branch-only system the horizontal and riser fields are set to
                        ' zero, so only branch pipes contribute. Pump power and run time are zero
                        ' too, and q_tw_d_Zirkulation is not read.
                        Case 1 '1= Nur Stichleitung

                            '######################################## Standard der Norm festlegen
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV = 0
                            ' The horizontal and riser groups get U 0, temperature 0, loss factor
                            ' 0 and length 0. The losses below are set to 0 directly rather than
                            ' computed from these fields, so these zeros enter no formula.
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS = 0
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL = 0.2

                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LV = 0
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LS = 0

                            ' The branch defaults match the full system: U 0.2, ambient 20, loss
                            ' factor 0.15.
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LSL = 20

                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LV = 0
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LS = 0

                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LSL = 0.15


                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LV = 0


                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LS = 0

                            ' Values 0 to 3 give 1, 3, 4 or 6 m per 80 m² of area. Any other value
                            ' keeps the previous branch length. Example: 150 m² with 1 gives
                            ' 3·150/80 = 5.625 m.
                            Select Case Warmwasser.q_tw_d_system_pro_Strang
                                ' q_tw_d_Installationswand is not read here; the branch length
                                ' depends only on q_tw_d_system_pro_Strang. Example, 150 m²: 0
                                ' gives 1.875 m, 2 gives 7.5 m, 3 gives 11.25 m.
                                Case 0
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL = 1 * (Nutzfläche / 80)
                                Case 1
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL = 3 * (Nutzfläche / 80)
                                Case 2
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL = 4 * (Nutzfläche / 80)
                                Case 3
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL = 6 * (Nutzfläche / 80)
                            End Select


                            ' The pump fields are set to zero so no earlier pump data remain on
                            ' the entry. q_TW_d_HE is set to 0 below regardless of them.
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_P_Pumpe = 0
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_z_Pumpe = 0


                            '########################################Rechnen

                            q_tw_d_L_V = 0
                            q_tw_d_L_S = 0


                            ' Example, 150 m² with q_tw_d_system_pro_Strang 1:
                            ' 0.001·0.2·5.625·12·24 ≈ 0.324 times
                            ' Dauer_Trinkwasserperiode_4701_10. q_TW_d then comes to about 0.00216
                            ' times that constant.
                            q_tw_d_L_SL = 0.001 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL * (32 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LSL) * Konstante.Dauer_Trinkwasserperiode_4701_10 * 24

                            ' The 500 m² cut-off of the standard system is not applied in this
                            ' branch.
                            Ergebnisse.Q_W(Anlagennummer).q_TW_d = (q_tw_d_L_V + q_tw_d_L_S + q_tw_d_L_SL) / Nutzfläche

                            Ergebnisse.Q_W(Anlagennummer).q_TW_d_HE = 0

                            '#########################################Wärmeverlust interne Wärmegutschrift
                            Wärmeverlust_ZLP_monat = 0
                            Wärmeverlust_StLg_Monat = 0

                            ' In the branch-only system the credit is scaled by
                            ' Dauer_Heizperiode_4701_10 / Dauer_Trinkwasserperiode_4701_10 instead
                            ' of / 350. Dauer_Trinkwasserperiode_4701_10 must therefore not be
                            ' zero.
                            Wärmeverlust_StLt_Monat = (Konstante.Dauer_Heizperiode_4701_10 / Konstante.Dauer_Trinkwasserperiode_4701_10) * (1 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LSL) * q_tw_d_L_SL

                            ' q_tw_d_L_SL already carries Dauer_Trinkwasserperiode_4701_10 as a
                            ' factor, so the ratio above cancels it. In the 150 m² example the
                            ' credit is 0.85·0.324 ≈ 0.275 times Dauer_Heizperiode_4701_10,
                            ' divided by 150 ≈ 0.00184.
                            Ergebnisse.Q_W(Anlagennummer).q_H_TW_d = (Wärmeverlust_ZLP_monat + Wärmeverlust_StLg_Monat + Wärmeverlust_StLt_Monat) / Nutzfläche

                    End Select




                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' Detailwerte
                Case 1
                    ' Detail mode starts from the same defaults as the standard method above. Each
                    ' checked detail value then replaces its default.
                    Select Case Warmwasser.q_tw_d_system      '0=Standard

                        ' Detail mode repeats the standard defaults field by field instead of
                        ' sharing them. A changed default therefore has to be made in each
                        ' method's copy for the methods to stay alike.
                        Case 0  '0= Standard

                            '######################################## Standard der Norm festlegen
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV = 0.2
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS = 0.2
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL = 0.2


                            Select Case Warmwasser.q_tw_d_thermischer_huelle
                                Case 0
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LV = 13

                                Case 1
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LV = 20
                                Case Else
                            End Select
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LS = 20
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LSL = 20

                            Select Case Warmwasser.q_tw_d_thermischer_huelle
                                Case 0
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LV = 1
                                Case 1
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LV = 0.15
                                Case Else
                            End Select
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LS = 0.15
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LSL = 0.15

                            ' Length and pump formulas match the standard method. The detail block
                            ' after them can replace any of the stored results.
                            Select Case Warmwasser.q_tw_d_Zirkulation
                                Case 0
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LV = 26 + 0.02 * Nutzfläche
                                Case 1
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LV = 13 + 0.01 * Nutzfläche
                                Case Else
                                    'nicht möglich
                            End Select


                            ' Lengths are stored before the detail checks. An unchecked length
                            ' keeps its area formula, while a checked one replaces it.
                            Select Case Warmwasser.q_tw_d_Zirkulation
                                Case 0
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LS = 0.075 * Nutzfläche
                                Case 1
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LS = 0.038 * Nutzfläche
                            End Select


                            Select Case Warmwasser.q_tw_d_Installationswand
                                Case False
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL = 6 * (Nutzfläche / 80)
                                Case True
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL = 4 * (Nutzfläche / 80)
                            End Select

                            ' Computed pump values are stored first so the detail checks below can
                            ' overwrite them one at a time. A checked power with an unchecked run
                            ' time keeps the area-based run time.
                            Select Case Warmwasser.q_tw_d_Zirkulation
                                Case 0
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_P_Pumpe = 27 + 0.008 * Nutzfläche
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_z_Pumpe = 10 + 1 / (0.07 + 50 / Nutzfläche)
                                Case 1
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_P_Pumpe = 0
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_z_Pumpe = 0
                            End Select
                            '######################################################Detailfunktion

                            If Warmwasser.q_tw_d_Detailwert_Check_Leistungsaufnahme Then Ergebnisse.Q_W(Anlagennummer).q_tw_d_P_Pumpe = Warmwasser.q_tw_d_Detailwert_Leistungsaufnahme
                            ' A detail run time replaces z in both loss terms and in the pump
                            ' energy. Values above 24 make the 24 − z part of the loss negative.
                            ' It only has an effect when q_tw_d_Zirkulation is 0, since the
                            ' non-circulating formulas use a fixed 24 hours and set q_TW_d_HE to
                            ' 0.
                            If Warmwasser.q_tw_d_Detailwert_Check_Laufzeit Then Ergebnisse.Q_W(Anlagennummer).q_tw_d_z_Pumpe = Warmwasser.q_tw_d_Detailwert_Laufzeit

                            ' The horizontal detail values replace the defaults before the Rechnen
                            ' block reads the entry. If these lines ran after the loss formulas,
                            ' the losses would use the defaults while the stored fields showed the
                            ' detail values. Example: a detail U of 0.4 instead of 0.2 doubles the
                            ' horizontal loss.
                            If Warmwasser.q_tw_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient Then Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV = Warmwasser.q_tw_d_Detailwert_Horizontal_Waermedurchgangskoeffizient
                            ' A detail ambient temperature enters both 50 − T and 32 − T. At T =
                            ' 32 the off-pump part of the circulating horizontal loss becomes
                            ' zero, and above 32 it turns negative.
                            If Warmwasser.q_tw_d_Detailwert_Check_Horizontal_Umgebungstemperatur Then Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LV = Warmwasser.q_tw_d_Detailwert_Horizontal_Umgebungstemperatur
                            ' The loss factor enters only the credit, as 1 − factor. A factor of 0
                            ' counts the whole horizontal loss as credit, 1 counts none of it, and
                            ' a value above 1 makes that share negative.
                            If Warmwasser.q_tw_d_Detailwert_Check_Horizontal_Waermeverlustfaktor Then Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LV = Warmwasser.q_tw_d_Detailwert_Horizontal_Waermeverlustfaktor
                            ' A detail length is taken as an absolute value and no longer scales
                            ' with Nutzfläche, while q_TW_d is still divided by the area.
                            If Warmwasser.q_tw_d_Detailwert_Check_Horizontal_Laenge Then Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LV = Warmwasser.q_tw_d_Detailwert_Horizontal_Laenge

                            ' Riser overrides work like the horizontal ones, each flag replacing
                            ' only its own field and leaving the others on their defaults.
                            If Warmwasser.q_tw_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient Then Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS = Warmwasser.q_tw_d_Detailwert_Strangleitung_Waermedurchgangskoeffizient
                            If Warmwasser.q_tw_d_Detailwert_Check_Strangleitung_Umgebungstemperatur Then Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LS = Warmwasser.q_tw_d_Detailwert_Strangleitung_Umgebungstemperatur
                            If Warmwasser.q_tw_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor Then Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LS = Warmwasser.q_tw_d_Detailwert_Strangleitung_Waermeverlustfaktor
                            If Warmwasser.q_tw_d_Detailwert_Check_Strangleitung_Laenge Then Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LS = Warmwasser.q_tw_d_Detailwert_Strangleitung_Laenge

                            ' Branch overrides. Even with circulation, the branch loss uses 32 − T
                            ' over 24 hours with whatever values end up here.
                            If Warmwasser.q_tw_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient Then Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL = Warmwasser.q_tw_d_Detailwert_Stichleitung_Waermedurchgangskoeffizient
                            If Warmwasser.q_tw_d_Detailwert_Check_Stichleitung_Umgebungstemperatur Then Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LSL = Warmwasser.q_tw_d_Detailwert_Stichleitung_Umgebungstemperatur
                            If Warmwasser.q_tw_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor Then Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LSL = Warmwasser.q_tw_d_Detailwert_Stichleitung_Waermeverlustfaktor
                            If Warmwasser.q_tw_d_Detailwert_Check_Stichleitung_Laenge Then Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL = Warmwasser.q_tw_d_Detailwert_Stichleitung_Laenge

                            '########################################Rechnen

                            Select Case Warmwasser.q_tw_d_Zirkulation
                                ' Same loss formulas as the standard method, now reading the
                                ' fields as the detail block left them.
                                Case 0
                                    q_tw_d_L_V = 0.001 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LV * (50 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LV) * Konstante.Dauer_Trinkwasserperiode_4701_10 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_z_Pumpe + 0.0005 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LV * (32 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LV) * Konstante.Dauer_Trinkwasserperiode_4701_10 * (24 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_z_Pumpe)
                                    q_tw_d_L_S = 0.001 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LS * (50 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LS) * Konstante.Dauer_Trinkwasserperiode_4701_10 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_z_Pumpe + 0.0005 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LS * (32 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LS) * Konstante.Dauer_Trinkwasserperiode_4701_10 * (24 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_z_Pumpe) 'PHPP
                                    q_tw_d_L_SL = 0.001 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL * (32 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LSL) * Konstante.Dauer_Trinkwasserperiode_4701_10 * 24

                                    Ergebnisse.Q_W(Anlagennummer).q_TW_d = (q_tw_d_L_V + q_tw_d_L_S + q_tw_d_L_SL) / Nutzfläche

                                    ' With a detail power of 0 the pump energy is 0 even though
                                    ' the run time stays positive.
                                    Ergebnisse.Q_W(Anlagennummer).q_TW_d_HE = Ergebnisse.Q_W(Anlagennummer).q_tw_d_P_Pumpe * Konstante.Dauer_Trinkwasserperiode_4701_10 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_z_Pumpe / (1000 * Nutzfläche)

                                Case 1
                                    q_tw_d_L_V = 0.001 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LV * (32 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LV) * Konstante.Dauer_Trinkwasserperiode_4701_10 * 24
                                    q_tw_d_L_S = 0.001 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LS * (32 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LS) * Konstante.Dauer_Trinkwasserperiode_4701_10 * 24
                                    q_tw_d_L_SL = 0.001 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL * (32 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LSL) * Konstante.Dauer_Trinkwasserperiode_4701_10 * 24

                                    Ergebnisse.Q_W(Anlagennummer).q_TW_d = (q_tw_d_L_V + q_tw_d_L_S + q_tw_d_L_SL) / Nutzfläche
                                    Ergebnisse.Q_W(Anlagennummer).q_TW_d_HE = 0
                            End Select

                            '#########################################Wärmeverlust interne Wärmegutschrift
                            Wärmeverlust_ZLP_monat = (Konstante.Dauer_Heizperiode_4701_10 / 350) * (1 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LV) * q_tw_d_L_V
                            Wärmeverlust_StLg_Monat = (Konstante.Dauer_Heizperiode_4701_10 / 350) * (1 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LS) * q_tw_d_L_S
                            ' Detail mode scales the credit by the same Dauer_Heizperiode_4701_10
                            ' / 350 as the standard method. Detail loss factors take effect only
                            ' here.
                            Wärmeverlust_StLt_Monat = (Konstante.Dauer_Heizperiode_4701_10 / 350) * (1 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LSL) * q_tw_d_L_SL

                            Ergebnisse.Q_W(Anlagennummer).q_H_TW_d = (Wärmeverlust_ZLP_monat + Wärmeverlust_StLg_Monat + Wärmeverlust_StLt_Monat) / Nutzfläche

                            '################################################### Systeme die laut Norm nicht möglich sind

                            Select Case Warmwasser.q_tw_d_Zirkulation
                                ' The cut-off runs after the detail values are applied, so a
                                ' network without circulation above 500 m² ends with zero results
                                ' whatever detail values were entered.
                                Case 1 '1= Ohne Zirkulation
                                    If Nutzfläche > 500 Then
                                        Ergebnisse.Q_W(Anlagennummer).q_TW_d = 0
                                        Ergebnisse.Q_W(Anlagennummer).q_H_TW_d = 0
                                        Ergebnisse.Q_W(Anlagennummer).q_TW_d_HE = 0
                                    End If
                            End Select


                        ' Only the branch-pipe detail values are read here. The horizontal, riser
                        ' and pump detail flags have no effect in this system.
                        Case 1 '1= Nur Stichleitung

                            '######################################## Standard der Norm festlegen
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV = 0
                            ' The branch-only detail case starts from the same defaults as the
                            ' standard branch-only system.
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS = 0
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL = 0.2

                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LV = 0
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LS = 0

                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LSL = 20

                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LV = 0
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LS = 0

                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LSL = 0.15


                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LV = 0


                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LS = 0

                            Select Case Warmwasser.q_tw_d_system_pro_Strang
                                Case 0
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL = 1 * (Nutzfläche / 80)
                                Case 1
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL = 3 * (Nutzfläche / 80)
                                Case 2
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL = 4 * (Nutzfläche / 80)
                                Case 3
                                    Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL = 6 * (Nutzfläche / 80)
                            End Select


                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_P_Pumpe = 0
                            Ergebnisse.Q_W(Anlagennummer).q_tw_d_z_Pumpe = 0

                            '######################################################Detailfunktion

                            If Warmwasser.q_tw_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient Then Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL = Warmwasser.q_tw_d_Detailwert_Stichleitung_Waermedurchgangskoeffizient
                            If Warmwasser.q_tw_d_Detailwert_Check_Stichleitung_Umgebungstemperatur Then Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LSL = Warmwasser.q_tw_d_Detailwert_Stichleitung_Umgebungstemperatur
                            ' With a detail loss factor the branch credit below becomes 1 − factor
                            ' of the loss, still scaled by Dauer_Heizperiode_4701_10 /
                            ' Dauer_Trinkwasserperiode_4701_10.
                            If Warmwasser.q_tw_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor Then Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LSL = Warmwasser.q_tw_d_Detailwert_Stichleitung_Waermeverlustfaktor
                            If Warmwasser.q_tw_d_Detailwert_Check_Stichleitung_Laenge Then Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL = Warmwasser.q_tw_d_Detailwert_Stichleitung_Laenge


                            '########################################Rechnen

                            q_tw_d_L_V = 0
                            q_tw_d_L_S = 0

                            ' Same branch formula as the standard branch-only system, with U,
                            ' length and ambient as the detail block left them.
                            q_tw_d_L_SL = 0.001 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL * (32 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LSL) * Konstante.Dauer_Trinkwasserperiode_4701_10 * 24

                            Ergebnisse.Q_W(Anlagennummer).q_TW_d = (q_tw_d_L_V + q_tw_d_L_S + q_tw_d_L_SL) / Nutzfläche

                            Ergebnisse.Q_W(Anlagennummer).q_TW_d_HE = 0

                            '#########################################Wärmeverlust interne Wärmegutschrift
                            Wärmeverlust_ZLP_monat = 0
                            Wärmeverlust_StLg_Monat = 0

                            Wärmeverlust_StLt_Monat = (Konstante.Dauer_Heizperiode_4701_10 / Konstante.Dauer_Trinkwasserperiode_4701_10) * (1 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LSL) * q_tw_d_L_SL

                            ' The credit here is the branch share alone divided by the area,
                            ' because the other two shares were set to zero just above.
                            Ergebnisse.Q_W(Anlagennummer).q_H_TW_d = (Wärmeverlust_ZLP_monat + Wärmeverlust_StLg_Monat + Wärmeverlust_StLt_Monat) / Nutzfläche

                    End Select

                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' Bestand
                Case 2
                        ' Existing buildings take their U values per pipe group from the table
                        ' below. Temperatures, loss factors and lengths match the standard method,
                        ' while the pump formulas and the credit scaling differ.
                        Select Case Warmwasser.q_tw_d_system      '0=Standard

                            ' Each pipe group reads its own index (…_V, …_S, …_SL), so the groups
                            ' can differ. For example, index 0 on the horizontal group and 11 on
                            ' the riser give U 0.6 and 0.15 in the same run.
                            Case 0  '0= Standard

                                '######################################## Standard der Norm festlegen


                                Select Case Warmwasser.q_tw_d_Bestand_Verteilsysteme_V
                                    ' Indexes 0 to 12 each map to one U value, and the same table
                                    ' serves the V, S and SL pipe groups. An index outside 0 to 12
                                    ' keeps the previous U value. Losses scale linearly with U, so
                                    ' for example 3 instead of 0.2 gives fifteen times the loss.
                                    Case 0
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV = 0.6
                                    Case 1
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV = 1
                                    Case 2
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV = 2
                                    Case 3
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV = 3
                                    Case 4
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV = 1.4
                                    Case 5
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV = 1
                                    Case 6
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV = 0.4
                                    Case 7
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV = 0.8
                                    Case 8
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV = 1
                                    Case 9
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV = 0.3
                                    Case 10
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV = 0.2
                                    Case 11
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV = 0.15
                                    Case 12
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV = 0.2
                                End Select

                                ' Example: index 6 gives a riser U of 0.4, so the riser loss is
                                ' twice the standard-method value for the same length and
                                ' temperatures.
                                Select Case Warmwasser.q_tw_d_Bestand_Verteilsysteme_S
                                    Case 0
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS = 0.6
                                    Case 1
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS = 1
                                    Case 2
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS = 2
                                    Case 3
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS = 3
                                    Case 4
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS = 1.4
                                    Case 5
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS = 1
                                    Case 6
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS = 0.4
                                    Case 7
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS = 0.8
                                    Case 8
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS = 1
                                    Case 9
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS = 0.3
                                    Case 10
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS = 0.2
                                    Case 11
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS = 0.15
                                    Case 12
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS = 0.2
                                End Select

                                ' Example: index 9 gives a branch U of 0.3, 1.5 times the standard
                                ' 0.2. The branch loss and its credit share grow by that same
                                ' factor.
                                Select Case Warmwasser.q_tw_d_Bestand_Verteilsysteme_SL
                                    Case 0
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL = 0.6
                                    Case 1
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL = 1
                                    Case 2
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL = 2
                                    Case 3
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL = 3
                                    Case 4
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL = 1.4
                                    Case 5
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL = 1
                                    Case 6
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL = 0.4
                                    Case 7
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL = 0.8
                                    Case 8
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL = 1
                                    Case 9
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL = 0.3
                                    Case 10
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL = 0.2
                                    Case 11
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL = 0.15
                                    Case 12
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL = 0.2
                                End Select


                                ' From here up to the pump data, temperatures, loss factors and
                                ' lengths are set exactly as in the standard method.
                                Select Case Warmwasser.q_tw_d_thermischer_huelle
                                    Case 0
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LV = 13

                                    Case 1
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LV = 20
                                    Case Else
                                End Select
                                Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LS = 20
                                Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LSL = 20

                                Select Case Warmwasser.q_tw_d_thermischer_huelle
                                    Case 0
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LV = 1
                                    Case 1
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LV = 0.15
                                    Case Else
                                End Select
                                Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LS = 0.15
                                Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LSL = 0.15

                                Select Case Warmwasser.q_tw_d_Zirkulation
                                    Case 0
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LV = 26 + 0.02 * Nutzfläche
                                    Case 1
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LV = 13 + 0.01 * Nutzfläche
                                    Case Else
                                        'nicht möglich
                                End Select


                                Select Case Warmwasser.q_tw_d_Zirkulation
                                    Case 0
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LS = 0.075 * Nutzfläche
                                    Case 1
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LS = 0.038 * Nutzfläche
                                End Select


                                Select Case Warmwasser.q_tw_d_Installationswand
                                    Case False
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL = 6 * (Nutzfläche / 80)
                                    Case True
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL = 4 * (Nutzfläche / 80)
                                End Select

                                Select Case Warmwasser.q_tw_d_Zirkulation
                                    Case 0
                                        ' Existing-building pump data follow their own formulas.
                                        ' Example, 150 m²: power 27 + 9.3 = 36.3 and run time 7.5
                                        ' + 1/(0.06 + 0.0467) ≈ 16.88 h. The run time tends
                                        ' towards about 24.2 h and passes 24 only above roughly 11
                                        ' 550 m².
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_P_Pumpe = 27 + 0.062 * Nutzfläche
                                        ' A zero area gives 7/0 = Infinity and so z = 7.5, against
                                        ' 10 in the standard formula.
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_z_Pumpe = 7.5 + 1 / (0.06 + 7 / Nutzfläche)
                                    Case 1
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_P_Pumpe = 0
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_z_Pumpe = 0
                                End Select

                                '########################################Rechnen

                                Select Case Warmwasser.q_tw_d_Zirkulation
                                    ' The loss formulas match the standard method, so Bestand
                                    ' results differ only through the table U values and the pump
                                    ' data. Example, 150 m², horizontal index 0,
                                    ' q_tw_d_thermischer_huelle 0: 0.001·0.6·29·37·16.875 ≈ 10.86
                                    ' plus 0.0005·0.6·29·19·7.125 ≈ 1.18. That makes about 12.04
                                    ' times Dauer_Trinkwasserperiode_4701_10.
                                    Case 0
                                        q_tw_d_L_V = 0.001 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LV * (50 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LV) * Konstante.Dauer_Trinkwasserperiode_4701_10 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_z_Pumpe + 0.0005 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LV * (32 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LV) * Konstante.Dauer_Trinkwasserperiode_4701_10 * (24 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_z_Pumpe)
                                        q_tw_d_L_S = 0.001 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LS * (50 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LS) * Konstante.Dauer_Trinkwasserperiode_4701_10 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_z_Pumpe + 0.0005 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LS * (32 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LS) * Konstante.Dauer_Trinkwasserperiode_4701_10 * (24 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_z_Pumpe) 'PHPP
                                        q_tw_d_L_SL = 0.001 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL * (32 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LSL) * Konstante.Dauer_Trinkwasserperiode_4701_10 * 24

                                        Ergebnisse.Q_W(Anlagennummer).q_TW_d = (q_tw_d_L_V + q_tw_d_L_S + q_tw_d_L_SL) / Nutzfläche

                                        ' Example, 150 m²: 36.3·16.875/1000 ≈ 0.613 times
                                        ' Dauer_Trinkwasserperiode_4701_10, then /150 ≈ 0.00408.
                                        ' That is about 1.7 times the standard-method value at the
                                        ' same area.
                                        Ergebnisse.Q_W(Anlagennummer).q_TW_d_HE = Ergebnisse.Q_W(Anlagennummer).q_tw_d_P_Pumpe * Konstante.Dauer_Trinkwasserperiode_4701_10 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_z_Pumpe / (1000 * Nutzfläche)

                                    Case 1
                                        q_tw_d_L_V = 0.001 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LV * (32 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LV) * Konstante.Dauer_Trinkwasserperiode_4701_10 * 24
                                        q_tw_d_L_S = 0.001 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LS * (32 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LS) * Konstante.Dauer_Trinkwasserperiode_4701_10 * 24
                                        q_tw_d_L_SL = 0.001 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL * (32 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LSL) * Konstante.Dauer_Trinkwasserperiode_4701_10 * 24

                                        Ergebnisse.Q_W(Anlagennummer).q_TW_d = (q_tw_d_L_V + q_tw_d_L_S + q_tw_d_L_SL) / Nutzfläche
                                        Ergebnisse.Q_W(Anlagennummer).q_TW_d_HE = 0
                                End Select

                                '#########################################Wärmeverlust interne Wärmegutschrift
                                Wärmeverlust_ZLP_monat = (Konstante.Dauer_Heizperiode_4701_12 / Konstante.Dauer_Trinkwasserperiode_4701_10) * (1 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LV) * q_tw_d_L_V
                                ' The Bestand credit uses Dauer_Heizperiode_4701_12 /
                                ' Dauer_Trinkwasserperiode_4701_10 for all three groups instead of
                                ' Dauer_Heizperiode_4701_10 / 350. Each loss already carries
                                ' Dauer_Trinkwasserperiode_4701_10 as a factor, so that factor
                                ' cancels, leaving Dauer_Heizperiode_4701_12 times the rest of the
                                ' loss times 1 − loss factor.
                                Wärmeverlust_StLg_Monat = (Konstante.Dauer_Heizperiode_4701_12 / Konstante.Dauer_Trinkwasserperiode_4701_10) * (1 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LS) * q_tw_d_L_S
                                Wärmeverlust_StLt_Monat = (Konstante.Dauer_Heizperiode_4701_12 / Konstante.Dauer_Trinkwasserperiode_4701_10) * (1 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LSL) * q_tw_d_L_SL

                                Ergebnisse.Q_W(Anlagennummer).q_H_TW_d = (Wärmeverlust_ZLP_monat + Wärmeverlust_StLg_Monat + Wärmeverlust_StLt_Monat) / Nutzfläche

                                '################################################### Systeme die laut Norm nicht möglich sind

                                Select Case Warmwasser.q_tw_d_Zirkulation
                                    ' The 500 m² cut-off applies here too, after the credit, and
                                    ' zeroes the same three fields.
                                    Case 1 '1= Ohne Zirkulation
                                        If Nutzfläche > 500 Then
                                            Ergebnisse.Q_W(Anlagennummer).q_TW_d = 0
                                            Ergebnisse.Q_W(Anlagennummer).q_H_TW_d = 0
                                            Ergebnisse.Q_W(Anlagennummer).q_TW_d_HE = 0
                                        End If
                                End Select


                            ' In the existing-building branch-only system the branch U value stays
                            ' at the default 0.2; the pipe tables are not read here.
                            Case 1 '1= Nur Stichleitung

                                '######################################## Standard der Norm festlegen
                                Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LV = 0
                                ' The Bestand branch-only case matches the standard branch-only
                                ' system field for field; only the period constant in the credit
                                ' below differs.
                                Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LS = 0
                                Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL = 0.2

                                Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LV = 0
                                Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LS = 0

                                Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LSL = 20

                                Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LV = 0
                                Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LS = 0

                                Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LSL = 0.15


                                Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LV = 0


                                Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LS = 0

                                Select Case Warmwasser.q_tw_d_system_pro_Strang
                                    Case 0
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL = 1 * (Nutzfläche / 80)
                                    Case 1
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL = 3 * (Nutzfläche / 80)
                                    Case 2
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL = 4 * (Nutzfläche / 80)
                                    Case 3
                                        Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL = 6 * (Nutzfläche / 80)
                                End Select


                                Ergebnisse.Q_W(Anlagennummer).q_tw_d_P_Pumpe = 0
                                Ergebnisse.Q_W(Anlagennummer).q_tw_d_z_Pumpe = 0


                                '########################################Rechnen

                                q_tw_d_L_V = 0
                                q_tw_d_L_S = 0


                                q_tw_d_L_SL = 0.001 * Ergebnisse.Q_W(Anlagennummer).q_tw_d_U_Wert_LSL * Ergebnisse.Q_W(Anlagennummer).q_tw_d_Laenge_Wert_LSL * (32 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Temp_Wert_LSL) * Konstante.Dauer_Trinkwasserperiode_4701_10 * 24

                                Ergebnisse.Q_W(Anlagennummer).q_TW_d = (q_tw_d_L_V + q_tw_d_L_S + q_tw_d_L_SL) / Nutzfläche

                                Ergebnisse.Q_W(Anlagennummer).q_TW_d_HE = 0

                                '#########################################Wärmeverlust interne Wärmegutschrift
                                Wärmeverlust_ZLP_monat = 0
                                Wärmeverlust_StLg_Monat = 0

                                ' Because Dauer_Trinkwasserperiode_4701_10 cancels again, in the
                                ' 150 m² example with q_tw_d_system_pro_Strang 1 this share is
                                ' 0.85·0.324 ≈ 0.275 times Dauer_Heizperiode_4701_12, before
                                ' division by the area.
                                Wärmeverlust_StLt_Monat = (Konstante.Dauer_Heizperiode_4701_12 / Konstante.Dauer_Trinkwasserperiode_4701_10) * (1 - Ergebnisse.Q_W(Anlagennummer).q_tw_d_Verlust_Wert_LSL) * q_tw_d_L_SL

                                Ergebnisse.Q_W(Anlagennummer).q_H_TW_d = (Wärmeverlust_ZLP_monat + Wärmeverlust_StLg_Monat + Wärmeverlust_StLt_Monat) / Nutzfläche

                        End Select


                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' Herstellerangaben
                Case 3

                    ' Manufacturer figures are stored as given, without division by Nutzfläche.
                    ' They must therefore already be per-area values in the same unit the computed
                    ' branches produce. No U, temperature, loss, length or pump field is written
                    ' here, so those keep whatever the entry held before.
                    Ergebnisse.Q_W(Anlagennummer).q_TW_d = Warmwasser.q_tw_d_Hersteller_Verlust
                    ' The auxiliary energy goes straight into q_TW_d_HE, so it depends on no pump
                    ' field and not on q_tw_d_Zirkulation.
                    Ergebnisse.Q_W(Anlagennummer).q_TW_d_HE = Warmwasser.q_tw_d_Hersteller_Hilfsenergie
                    ' The heat credit is also taken as entered. Neither the 500 m² cut-off nor the
                    ' loss-factor arithmetic applies in this method.
                    Ergebnisse.Q_W(Anlagennummer).q_H_TW_d = Warmwasser.q_tw_d_Hersteller_Gutschrift

            End Select

            ' If anything inside the Try throws, the Catch shows a message and returns the
            ' results as updated so far.
            Return Ergebnisse


        Catch ex As Exception
            ' Shows the exception text and stack trace and waits for the user. After that the
            ' function returns the results as updated so far.
            MsgBox(ex.Message & "/" & ex.StackTrace)
            Return Ergebnisse
        End Try

    End Function

End Class
