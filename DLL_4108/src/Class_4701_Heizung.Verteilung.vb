Imports DLL_Structure.Class_Structure

Partial Public Class Class_4701_Heizung

    ''' <summary>
    ''' Fills Ergebnisse.Q_H(Anlagennummer) with the distribution loss q_H_d and the pump auxiliary
    ''' energy q_H_d_HE according to q_h_d_verfahren. Code 0 uses table values. Code 1 uses the
    ''' user's entries, falling back to tables value by value. Code 2 uses existing-building tables.
    ''' Code 3 takes the manufacturer figures as entered. No Select Case here has a Case Else, so a
    ''' code outside the listed cases leaves its field holding whatever it held before. AN is a
    ''' Single, so AN = 0 gives Infinity or NaN rather than an exception. After an exception the
    ''' message box appears and the caller receives Ergebnisse as filled up to that point.
    ''' </summary>
    Function Berechnung_q_h_d(ByVal Heizung As Var4701Heizung, Ergebnisse As VarWohnbauErgebnisse, Anlagennummer As Single) As VarWohnbauErgebnisse
        ' This read runs before the Try, so an Anlagennummer that does not index Q_H throws to the
        ' caller instead of reaching the message box. Anlagennummer is a Single used as an index
        ' and is expected to hold a whole number.
        Dim AN As Single = Ergebnisse.Q_H(Anlagennummer).Nutzflaeche

        ' Everything from here on runs inside the Try, including the read of Heizung's selector on
        ' the next line and the Berechnung_q_h_d_ helper calls in method 1. A Nothing Heizung or
        ' an exception thrown by a helper therefore ends in the message box rather than at the
        ' caller.
        Try
            ' Methods 0, 1 and 2 differ in how they fill the U value, length, ambient temperature,
            ' loss factor, pump power and running time for the sections LV, LS and LA. Each then
            ' applies loss and auxiliary-energy formulas of the same shape, with method 2 using a
            ' different heating-period constant. Method 3 skips those fields entirely.
            Select Case Heizung.q_h_d_verfahren
                '[4] Verfahren 1
                Case 0
                    ' Systemtemperatur also selects Temp_Rohr further down (56, 46, 38, 26), so a
                    ' code here and its pipe temperature there belong together.
                    Select Case Heizung.q_h_d_Systemtemperatur
                        ' Pump power grows linearly with AN. For AN = 150, code 0 gives 47.9, code
                        ' 1 gives 52.85, code 2 gives 57.75 and code 3 gives 102.5. At that area
                        ' code 3 roughly doubles the auxiliary energy compared with code 0.
                        Case 0
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_P_Pumpe = 41 + 0.046 * AN
                        Case 1
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_P_Pumpe = 44 + 0.059 * AN
                        Case 2
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_P_Pumpe = 45 + 0.085 * AN
                        Case 3
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_P_Pumpe = 80 + 0.15 * AN
                    End Select

                    ' 24 is the daily running time used in both the loss lines and the auxiliary
                    ' energy, so changing it scales both.
                    Ergebnisse.Q_H(Anlagennummer).q_h_d_z_Pumpe = 24
                    ' Example for AN = 150 with code 0: LV = 28.5 + 7.5 = 36, LS = 11.25, LA =
                    ' 82.5. Code 1 changes only LV.
                    Select Case Heizung.q_h_d_Verteilungsstraenge
                        Case 0
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LV = 28.5 + 0.05 * AN
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LS = 0.075 * AN
                            ' LA is the longest section at 0.55 · AN, against 0.075 · AN for LS.
                            ' In method 0 both sections share U value and ambient, and LA also
                            ' carries the run factor 0.8. The LA loss is therefore 0.55 · 0.1 ·
                            ' 0.8 / (0.075 · 0.15) ≈ 3.9 times the LS loss for any AN.
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LA = 0.55 * AN
                        Case 1
                            ' For any positive AN, code 1 gives the shorter LV, shorter by 1 +
                            ' 0.025 · AN. At AN = 150 it is 31.25 against 36, so the LV loss falls
                            ' in the same ratio, by about 13 percent.
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LV = 27.5 + 0.025 * AN
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LS = 0.075 * AN
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LA = 0.55 * AN
                    End Select


                    ' Verteilung 1 gives LV the same U value, ambient temperature and loss factor
                    ' that LS receives below.
                    Select Case Heizung.q_h_d_Verteilung
                        ' Verteilung 0 pairs the lower U value 0.2 with the lower ambient 13 and
                        ' the full loss factor 1. The LV temperature difference is then Temp_Rohr
                        ' − 13, for example 43 at Systemtemperatur 0 instead of 36.
                        Case 0
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LV = 0.2
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Wert_LV = 13
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LV = 1
                        ' With AN = 150 and Systemtemperatur 0, this case gives an LV base of
                        ' 0.001 · 0.255 · 36 · 36 · 0.15 ≈ 0.0496, against ≈ 0.31 for Verteilung
                        ' 0. The factor 0.15 outweighs the higher U value, and the LV loss drops
                        ' to about one sixth.
                        Case 1
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LV = 0.255
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Wert_LV = 20
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LV = 0.15
                    End Select
                    ' In method 0 the LS and LA values do not depend on Verteilung.
                    Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LS = 0.255
                    Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LA = 0.255
                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Wert_LS = 20
                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Wert_LA = 20
                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LS = 0.15
                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LA = 0.1

                    ' Code 0 makes the factor depend on AN, while code 1 fixes it. The factor
                    ' enters only q_H_d_HE, never the section losses.
                    Select Case Heizung.q_h_d_Pumpenregelung_Art
                        Case 0
                            ' With AN = 150 the factor is 1.4 − 20/150 ≈ 1.267. It falls to zero
                            ' at AN ≈ 14.3 and turns negative below that, and q_H_d_HE divides by
                            ' this factor.
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Korrekturfaktor = 1.4 - 20 / AN
                        ' Code 0's factor exceeds 1 only for AN above 50, so above that area code
                        ' 1 gives the larger q_H_d_HE. At AN = 150 it gives 47.9 · 24 / (1 · 1000
                        ' · 150) ≈ 0.0077 times the period, against ≈ 0.0061 with code 0.
                        Case 1
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Korrekturfaktor = 1
                    End Select

                    ' Against the ambient 20 of LS and LA, codes 1 and 2 leave differences of 26
                    ' and 18. Against the ambient 13 that Verteilung 0 sets for LV, the four codes
                    ' leave 43, 33, 25 and 13. Every section loss scales with its difference.
                    Select Case Heizung.q_h_d_Systemtemperatur
                        Case 0
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Rohr = 56
                        Case 1
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Rohr = 46
                        Case 2
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Rohr = 38
                        Case 3
                            ' Against an ambient of 20, Temp_Rohr 26 leaves a difference of 6,
                            ' compared with 36 for code 0. The LS and LA losses therefore drop to
                            ' one sixth.
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Rohr = 26
                    End Select

                    ' Each section loss is 0.001 · U · length · (Temp_Rohr − ambient) · loss
                    ' factor · run factor · Dauer_Heizperiode_4701_10 · z_Pumpe. The run factor is
                    ' 1 for LV and LS and 0.8 for LA. Example with AN = 150 and
                    ' Verteilungsstraenge, Verteilung and Systemtemperatur all 0: 0.001 · 0.2 · 36
                    ' · (56 − 13) · 1 ≈ 0.31, times the heating period and 24.
                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Wert_LV = 0.001 * Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LV * Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LV * (Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Rohr - Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Wert_LV) * Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LV * 1 * Konstante.Dauer_Heizperiode_4701_10 * Ergebnisse.Q_H(Anlagennummer).q_h_d_z_Pumpe
                    ' With the AN = 150 example values and Systemtemperatur 0, this line gives
                    ' 0.001 · 0.255 · 11.25 · 36 · 0.15 ≈ 0.0155, times the heating period and 24.
                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Wert_LS = 0.001 * Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LS * Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LS * (Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Rohr - Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Wert_LS) * Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LS * 1 * Konstante.Dauer_Heizperiode_4701_10 * Ergebnisse.Q_H(Anlagennummer).q_h_d_z_Pumpe
                    ' In the same example LA gives 0.001 · 0.255 · 82.5 · 36 · 0.1 · 0.8 ≈ 0.0606.
                    ' Together with LV ≈ 0.31 and LS ≈ 0.0155 the sum is ≈ 0.386, so q_H_d comes
                    ' out at ≈ 0.386 · 24 / 150 ≈ 0.062 times the heating period.
                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Wert_LA = 0.001 * Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LA * Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LA * (Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Rohr - Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Wert_LA) * Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LA * 0.8 * Konstante.Dauer_Heizperiode_4701_10 * Ergebnisse.Q_H(Anlagennummer).q_h_d_z_Pumpe
                    ' The three section values are summed before dividing by AN, so q_H_d is per
                    ' unit of floor area while the stored section values are not.
                    Ergebnisse.Q_H(Anlagennummer).q_H_d = (Ergebnisse.Q_H(Anlagennummer).q_h_d_Wert_LV + Ergebnisse.Q_H(Anlagennummer).q_h_d_Wert_LS + Ergebnisse.Q_H(Anlagennummer).q_h_d_Wert_LA) / AN
                    ' Example with AN = 150, Systemtemperatur 0 and Pumpenregelung 0: P_Pumpe = 41
                    ' + 0.046 · 150 = 47.9 and the factor is ≈ 1.267. That gives q_H_d_HE = 47.9 ·
                    ' period · 24 / (1.267 · 1000 · 150) ≈ 0.0061 · period.
                    Ergebnisse.Q_H(Anlagennummer).q_H_d_HE = Ergebnisse.Q_H(Anlagennummer).q_h_d_P_Pumpe * Konstante.Dauer_Heizperiode_4701_10 * Ergebnisse.Q_H(Anlagennummer).q_h_d_z_Pumpe / (Ergebnisse.Q_H(Anlagennummer).q_h_d_Korrekturfaktor * 1000 * AN)
                    ' Versorgung 1 zeroes only the two totals, after the full calculation. The
                    ' section values and pump data written above remain in Q_H.
                    If Heizung.q_h_d_Versorgung = 1 Then
                        Ergebnisse.Q_H(Anlagennummer).q_H_d = 0
                        Ergebnisse.Q_H(Anlagennummer).q_H_d_HE = 0
                    End If
                    '[5] Verfahren 2
                Case 1
                    ' Pumpe
                    If Heizung.q_h_d_Detailwert_Check_Leistungsaufnahme = True Then
                        ' An entered power is used as it stands. Unlike method 0's pump formulas,
                        ' it is not scaled with AN and does not depend on Systemtemperatur, which
                        ' then affects only Temp_Rohr.
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_P_Pumpe = Heizung.q_h_d_Detailwert_Leistungsaufnahme
                    Else
                        ' The helper receives the same Systemtemperatur selector and area that
                        ' method 0 feeds into its pump formulas.
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_P_Pumpe = Berechnung_q_h_d_P_Pumpe(Heizung.q_h_d_Systemtemperatur, AN)
                    End If
                    ' The running time chosen here multiplies all three section losses as well as
                    ' q_H_d_HE. An entered 12 instead of 24 therefore halves both q_H_d and
                    ' q_H_d_HE.
                    If Heizung.q_h_d_Detailwert_Check_Laufzeit = True Then
                        ' An entered running time of 0 makes all section losses and q_H_d_HE zero
                        ' without any division error, since z_Pumpe appears only as a multiplier.
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_z_Pumpe = Heizung.q_h_d_Detailwert_Laufzeit
                    Else
                        ' Berechnung_q_h_d_z_Pumpe takes no arguments, so nothing about this
                        ' installation is passed to it.
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_z_Pumpe = Berechnung_q_h_d_z_Pumpe()
                    End If
                    ' Verteilung
                    If Heizung.q_h_d_Detailwert_Check_Horizontal_Laenge = True Then
                        ' An entered length is an absolute value not tied to AN, yet the sum of
                        ' section losses is still divided by AN. Doubling AN with fixed entered
                        ' lengths therefore halves their share of q_H_d.
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LV = Heizung.q_h_d_Detailwert_Horizontal_Laenge
                    Else
                        ' The three length fallbacks all receive Verteilungsstraenge and AN, the
                        ' same pair that selects the lengths in method 0.
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LV = Berechnung_q_h_d_Laenge_LV(Heizung.q_h_d_Verteilungsstraenge, AN)
                    End If
                    If Heizung.q_h_d_Detailwert_Check_Strangleitung_Laenge = True Then
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LS = Heizung.q_h_d_Detailwert_Strangleitung_Laenge
                    Else
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LS = Berechnung_q_h_d_Laenge_LS(Heizung.q_h_d_Verteilungsstraenge, AN)
                    End If
                    If Heizung.q_h_d_Detailwert_Check_Stichleitung_Laenge = True Then
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LA = Heizung.q_h_d_Detailwert_Stichleitung_Laenge
                    Else
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LA = Berechnung_q_h_d_Laenge_LA(Heizung.q_h_d_Verteilungsstraenge, AN)
                    End If

                    If Heizung.q_h_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient = True Then
                        ' An entered U value of 0 removes that section from the losses entirely,
                        ' since U is a factor in its loss line.
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LV = Heizung.q_h_d_Detailwert_Horizontal_Waermedurchgangskoeffizient
                    Else
                        ' Of the U value fallbacks only the LV one receives Verteilung, and the LS
                        ' and LA helpers take no arguments. This matches method 0, where only the
                        ' LV values depend on Verteilung.
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LV = Berechnung_q_h_d_UWert_LV(Heizung.q_h_d_Verteilung)
                    End If
                    If Heizung.q_h_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient = True Then
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LS = Heizung.q_h_d_Detailwert_Strangleitung_Waermedurchgangskoeffizient
                    Else
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LS = Berechnung_q_h_d_UWert_LS()
                    End If
                    If Heizung.q_h_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient = True Then
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LA = Heizung.q_h_d_Detailwert_Stichleitung_Waermedurchgangskoeffizient
                    Else
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LA = Berechnung_q_h_d_UWert_LA()
                    End If

                    ' An entered ambient temperature above Temp_Rohr makes that section's
                    ' difference (Temp_Rohr − ambient) negative, so its loss is subtracted from
                    ' the sum. With Systemtemperatur 3 this already happens above 26.
                    If Heizung.q_h_d_Detailwert_Check_Horizontal_Umgebungstemperatur = True Then
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Wert_LV = Heizung.q_h_d_Detailwert_Horizontal_Umgebungstemperatur
                    Else
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Wert_LV = Berechnung_q_h_d_Temp_LV(Heizung.q_h_d_Verteilung)
                    End If
                    If Heizung.q_h_d_Detailwert_Check_Strangleitung_Umgebungstemperatur = True Then
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Wert_LS = Heizung.q_h_d_Detailwert_Strangleitung_Umgebungstemperatur
                    Else
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Wert_LS = Berechnung_q_h_d_Temp_LS()
                    End If
                    If Heizung.q_h_d_Detailwert_Check_Stichleitung_Umgebungstemperatur = True Then
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Wert_LA = Heizung.q_h_d_Detailwert_Stichleitung_Umgebungstemperatur
                    Else
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Wert_LA = Berechnung_q_h_d_Temp_LA()
                    End If

                    If Heizung.q_h_d_Detailwert_Check_Horizontal_Waermeverlustfaktor = True Then
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LV = Heizung.q_h_d_Detailwert_Horizontal_Waermeverlustfaktor
                    Else
                        ' The LV loss-factor fallback receives Verteilung, as the LV U value and
                        ' ambient fallbacks do.
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LV = Berechnung_q_h_d_Verlust_LV(Heizung.q_h_d_Verteilung)
                    End If
                    If Heizung.q_h_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor = True Then
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LS = Heizung.q_h_d_Detailwert_Strangleitung_Waermeverlustfaktor
                    Else
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LS = Berechnung_q_h_d_Verlust_LS()
                    End If
                    ' An entered LA factor is still multiplied by the run factor 0.8 in the LA
                    ' loss line. Entering 0.1 therefore reproduces method 0's effective 0.08.
                    If Heizung.q_h_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor = True Then
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LA = Heizung.q_h_d_Detailwert_Stichleitung_Waermeverlustfaktor
                    Else
                        Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LA = Berechnung_q_h_d_Verlust_LA()
                    End If

                    ' The correction factor and pipe temperature are set from the selectors as in
                    ' method 0, whatever Detailwert entries were made.
                    Select Case Heizung.q_h_d_Pumpenregelung_Art
                        Case 0
                            ' With AN = 20 this factor is 1.4 − 1 = 0.4, so q_H_d_HE comes out 2.5
                            ' times what code 1 would give for the same pump power. For AN between
                            ' about 14.3 and 50 the factor lies between 0 and 1 and enlarges the
                            ' result.
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Korrekturfaktor = 1.4 - 20 / AN
                        Case 1
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Korrekturfaktor = 1
                    End Select

                    ' Systemtemperatur reaches this branch twice. It sets Temp_Rohr here, and it
                    ' reaches Berechnung_q_h_d_P_Pumpe only when no pump power was entered.
                    Select Case Heizung.q_h_d_Systemtemperatur
                        Case 0
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Rohr = 56
                        Case 1
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Rohr = 46
                        Case 2
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Rohr = 38
                        Case 3
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Rohr = 26
                    End Select

                    ' These lines read every value written above back from Q_H, so all inputs must
                    ' be set before this point. A field skipped because its selector matched no
                    ' case enters with its previous value.
                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Wert_LV = 0.001 * Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LV * Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LV * (Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Rohr - Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Wert_LV) * Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LV * 1 * Konstante.Dauer_Heizperiode_4701_10 * Ergebnisse.Q_H(Anlagennummer).q_h_d_z_Pumpe
                    ' Every loss line in method 1 reads its inputs from Q_H and not from Heizung,
                    ' so an entered value and a fallback value are treated alike once stored.
                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Wert_LS = 0.001 * Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LS * Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LS * (Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Rohr - Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Wert_LS) * Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LS * 1 * Konstante.Dauer_Heizperiode_4701_10 * Ergebnisse.Q_H(Anlagennummer).q_h_d_z_Pumpe
                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Wert_LA = 0.001 * Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LA * Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LA * (Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Rohr - Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Wert_LA) * Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LA * 0.8 * Konstante.Dauer_Heizperiode_4701_10 * Ergebnisse.Q_H(Anlagennummer).q_h_d_z_Pumpe
                    Ergebnisse.Q_H(Anlagennummer).q_H_d = (Ergebnisse.Q_H(Anlagennummer).q_h_d_Wert_LV + Ergebnisse.Q_H(Anlagennummer).q_h_d_Wert_LS + Ergebnisse.Q_H(Anlagennummer).q_h_d_Wert_LA) / AN
                    ' With an entered pump power P and running time z, q_H_d_HE is P · period · z
                    ' / (factor · 1000 · AN). For example, P = 50, z = 24, factor 1 and AN = 200
                    ' give 50 · 24 / 200000 = 0.006 times the period.
                    Ergebnisse.Q_H(Anlagennummer).q_H_d_HE = Ergebnisse.Q_H(Anlagennummer).q_h_d_P_Pumpe * Konstante.Dauer_Heizperiode_4701_10 * Ergebnisse.Q_H(Anlagennummer).q_h_d_z_Pumpe / (Ergebnisse.Q_H(Anlagennummer).q_h_d_Korrekturfaktor * 1000 * AN)

                    ' Even with every Detailwert entered, Versorgung 1 still zeroes both totals,
                    ' while the stored inputs and section values remain.
                    If Heizung.q_h_d_Versorgung = 1 Then
                        Ergebnisse.Q_H(Anlagennummer).q_H_d = 0
                        Ergebnisse.Q_H(Anlagennummer).q_H_d_HE = 0
                    End If

                ' The existing-building method draws pump power from Bestand_Baujahr_Umwaelzpumpe,
                ' U values from three separate system selectors, and loss factors from Verteilung
                ' together with Bestand_Zustand_Verteilung, instead of the method 0 tables.
                Case 2

                    ' RechnungQGB is 70 · AN / 1000, for example 10.5 for AN = 150. It feeds the
                    ' quadratic pump power: code 0 gives 163 + 3.7 · 10.5 − 0.001 · 10.5² ≈ 201.7,
                    ' and code 1 gives 66 + 1.9 · 10.5 − 0.0003 · 10.5² ≈ 85.9.
                    Ergebnisse.Q_H(Anlagennummer).q_h_d_RechnungQGB = 70 * AN / 1000
                    Select Case Heizung.q_h_d_Bestand_Baujahr_Umwaelzpumpe
                        Case 0
                            ' At AN = 150 code 0 gives about 2.3 times the power of code 1. The
                            ' gap widens with AN, since the linear coefficient 3.7 exceeds 1.9 and
                            ' the squared terms stay small, removing only about 0.11 here.
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_P_Pumpe = 163 + 3.7 * Ergebnisse.Q_H(Anlagennummer).q_h_d_RechnungQGB - 0.001 * Ergebnisse.Q_H(Anlagennummer).q_h_d_RechnungQGB ^ 2
                        Case 1
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_P_Pumpe = 66 + 1.9 * Ergebnisse.Q_H(Anlagennummer).q_h_d_RechnungQGB - 0.0003 * Ergebnisse.Q_H(Anlagennummer).q_h_d_RechnungQGB ^ 2
                    End Select
                    ' The running time is fixed at 24 in this method, and no Detailwert is read.
                    Ergebnisse.Q_H(Anlagennummer).q_h_d_z_Pumpe = 24

                    ' Lengths use the same formulas as method 0 for both codes. Ambients,
                    ' correction factor and Temp_Rohr also match, so an existing-building run
                    ' differs from method 0 only through pump power, U values, loss factors and
                    ' heating period.
                    Select Case Heizung.q_h_d_Verteilungsstraenge
                        Case 0
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LV = 28.5 + 0.05 * AN
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LS = 0.075 * AN
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LA = 0.55 * AN
                        Case 1
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LV = 27.5 + 0.025 * AN
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LS = 0.075 * AN
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LA = 0.55 * AN
                    End Select


                    ' Verteilung sets the three ambient temperatures and, through the nested
                    ' Zustand selector, the three loss factors. A Zustand code outside 0 to 4
                    ' leaves the loss factors unset even though the temperatures were written.
                    Select Case Heizung.q_h_d_Verteilung
                        Case 0
                            ' These ambient temperatures match method 0's for the same Verteilung
                            ' code: 13 for LV under code 0, and 20 elsewhere.
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Wert_LV = 13
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Wert_LS = 20
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Wert_LA = 20
                            ' Zustand codes 0 and 1 give identical factors. In this branch only LS
                            ' changes with the condition.
                            Select Case Heizung.q_h_d_Bestand_Zustand_Verteilung
                                ' With Verteilung 0, Zustand 0 gives an LS factor of 0.48 against
                                ' 0.15 for Zustand 4. The LS loss is therefore 3.2 times higher
                                ' for the same length, U value and temperature.
                                Case 0
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LV = 1
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LS = 0.48
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LA = 0.1
                                Case 1
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LV = 1
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LS = 0.48
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LA = 0.1
                                ' Zustand 2 and 3 lie in between: their factors of 0.21 and 0.35
                                ' are 1.4 and about 2.3 times the Zustand 4 value.
                                Case 2
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LV = 1
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LS = 0.21
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LA = 0.1
                                Case 3
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LV = 1
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LS = 0.35
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LA = 0.1
                                ' These factors equal the ones method 0 uses for Verteilung 0, so
                                ' in this branch Zustand 4 reproduces method 0's loss factors.
                                Case 4
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LV = 1
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LS = 0.15
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LA = 0.1
                            End Select

                        Case 1
                            ' With Verteilung 1 all three ambients are 20, so the LV temperature
                            ' difference shrinks from Temp_Rohr − 13 to Temp_Rohr − 20, for
                            ' example from 43 to 36 at Systemtemperatur 0.
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Wert_LV = 20
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Wert_LS = 20
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Wert_LA = 20
                            ' With Verteilung 1, only Zustand 4 differs from the others, and it
                            ' lowers the LV factor to 0.15.
                            Select Case Heizung.q_h_d_Bestand_Zustand_Verteilung
                                Case 0
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LV = 1
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LS = 0.15
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LA = 0.1
                                Case 1
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LV = 1
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LS = 0.15
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LA = 0.1
                                Case 2
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LV = 1
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LS = 0.15
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LA = 0.1
                                Case 3
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LV = 1
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LS = 0.15
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LA = 0.1
                                ' Zustand 4 here matches method 0's Verteilung 1 factors for all
                                ' three sections.
                                Case 4
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LV = 0.15
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LS = 0.15
                                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LA = 0.1
                            End Select
                    End Select


                    ' The LV U value has its own selector, independent of Verteilung, so in this
                    ' method Verteilung affects only temperatures and loss factors. Code 2 (U = 2)
                    ' at AN = 150, with Verteilung, Zustand and Systemtemperatur 0, gives an LV
                    ' base of 0.001 · 2 · 36 · 43 · 1 ≈ 3.10, ten times the value with U = 0.2.
                    Select Case Heizung.q_h_d_Bestand_Verteilsysteme_V
                        Case 0
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LV = 0.6
                        Case 1
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LV = 1
                        Case 2
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LV = 2
                        Case 3
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LV = 3
                        Case 4
                            ' Codes 1, 5 and 8 all give 1, so those selections cannot be told
                            ' apart from the stored U value.
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LV = 1.4
                        Case 5
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LV = 1
                        Case 6
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LV = 0.4
                        Case 7
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LV = 0.8
                        Case 8
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LV = 1
                        Case 9
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LV = 0.3
                        Case 10
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LV = 0.2
                        Case 11
                            ' Code 11 at 0.15 is the lowest U value in the list and code 3 at 3
                            ' the highest. For the same length and temperatures that is a factor
                            ' of 20 in the section loss.
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LV = 0.15
                        Case 12
                            ' Code 12 gives 0.2 here but 0.255 for LS and LA. Apart from that, the
                            ' three lists match code for code.
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LV = 0.2
                    End Select
                    ' LS and LA each have their own selector, so the three sections can carry
                    ' different codes.
                    Select Case Heizung.q_h_d_Bestand_Verteilsysteme_S
                        Case 0
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LS = 0.6
                        Case 1
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LS = 1
                        Case 2
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LS = 2
                        Case 3
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LS = 3
                        Case 4
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LS = 1.4
                        Case 5
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LS = 1
                        Case 6
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LS = 0.4
                        Case 7
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LS = 0.8
                        Case 8
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LS = 1
                        Case 9
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LS = 0.3
                        Case 10
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LS = 0.2
                        Case 11
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LS = 0.15
                        Case 12
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LS = 0.255
                    End Select
                    Select Case Heizung.q_h_d_Bestand_Verteilsysteme_SL
                        Case 0
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LA = 0.6
                        Case 1
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LA = 1
                        Case 2
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LA = 2
                        Case 3
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LA = 3
                        Case 4
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LA = 1.4
                        Case 5
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LA = 1
                        Case 6
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LA = 0.4
                        Case 7
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LA = 0.8
                        Case 8
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LA = 1
                        Case 9
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LA = 0.3
                        Case 10
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LA = 0.2
                        Case 11
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LA = 0.15
                        Case 12
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LA = 0.255
                    End Select

                    Select Case Heizung.q_h_d_Pumpenregelung_Art
                        Case 0
                            ' This is the same correction rule as in methods 0 and 1, here
                            ' dividing the quadratic pump power. For example, 201.7 for Baujahr
                            ' code 0 at AN = 150 meets a factor of ≈ 1.267.
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Korrekturfaktor = 1.4 - 20 / AN
                        Case 1
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Korrekturfaktor = 1
                    End Select

                    Select Case Heizung.q_h_d_Systemtemperatur
                        Case 0
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Rohr = 56
                        Case 1
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Rohr = 46
                        Case 2
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Rohr = 38
                        Case 3
                            Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Rohr = 26
                    End Select

                    ' Unlike methods 0 and 1, the existing-building method uses
                    ' Dauer_Heizperiode_4701_12 for both the losses and the auxiliary energy.
                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Wert_LV = 0.001 * Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LV * Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LV * (Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Rohr - Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Wert_LV) * Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LV * 1 * Konstante.Dauer_Heizperiode_4701_12 * Ergebnisse.Q_H(Anlagennummer).q_h_d_z_Pumpe
                    ' Example for AN = 150 with Verteilungsstraenge, Verteilung, Zustand, the
                    ' three system codes and Systemtemperatur all 0, so every U value is 0.6. LV ≈
                    ' 0.929 and LS ≈ 0.6 · 11.25 · 36 · 0.48 / 1000 ≈ 0.117, each times
                    ' Dauer_Heizperiode_4701_12 and 24.
                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Wert_LS = 0.001 * Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LS * Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LS * (Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Rohr - Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Wert_LS) * Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LS * 1 * Konstante.Dauer_Heizperiode_4701_12 * Ergebnisse.Q_H(Anlagennummer).q_h_d_z_Pumpe
                    ' In the same example LA gives 0.001 · 0.6 · 82.5 · 36 · 0.1 · 0.8 ≈ 0.143.
                    ' Its longer length outweighs its effective factor of 0.08 against 0.48 for
                    ' LS.
                    Ergebnisse.Q_H(Anlagennummer).q_h_d_Wert_LA = 0.001 * Ergebnisse.Q_H(Anlagennummer).q_h_d_U_Wert_LA * Ergebnisse.Q_H(Anlagennummer).q_h_d_Laenge_Wert_LA * (Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Rohr - Ergebnisse.Q_H(Anlagennummer).q_h_d_Temp_Wert_LA) * Ergebnisse.Q_H(Anlagennummer).q_h_d_Verlust_Wert_LA * 0.8 * Konstante.Dauer_Heizperiode_4701_12 * Ergebnisse.Q_H(Anlagennummer).q_h_d_z_Pumpe
                    ' The example sums to ≈ 1.188, so q_H_d ≈ 1.188 · 24 / 150 ≈ 0.19 times
                    ' Dauer_Heizperiode_4701_12. That is about three times the per-period figure
                    ' of the method 0 example.
                    Ergebnisse.Q_H(Anlagennummer).q_H_d = (Ergebnisse.Q_H(Anlagennummer).q_h_d_Wert_LV + Ergebnisse.Q_H(Anlagennummer).q_h_d_Wert_LS + Ergebnisse.Q_H(Anlagennummer).q_h_d_Wert_LA) / AN
                    ' With pump power ≈ 201.7 and factor ≈ 1.267, q_H_d_HE ≈ 201.7 · 24 / (1.267 ·
                    ' 1000 · 150) ≈ 0.0255 times the heating period.
                    Ergebnisse.Q_H(Anlagennummer).q_H_d_HE = Ergebnisse.Q_H(Anlagennummer).q_h_d_P_Pumpe * Konstante.Dauer_Heizperiode_4701_12 * Ergebnisse.Q_H(Anlagennummer).q_h_d_z_Pumpe / (Ergebnisse.Q_H(Anlagennummer).q_h_d_Korrekturfaktor * 1000 * AN)

                    If Heizung.q_h_d_Versorgung = 1 Then
                        Ergebnisse.Q_H(Anlagennummer).q_H_d = 0
                        Ergebnisse.Q_H(Anlagennummer).q_H_d_HE = 0
                    End If

                ' AN is read before the Try even for this method, so an Anlagennummer that does
                ' not index Q_H still throws to the caller, although the area is never used here.
                Case 3

                    ' Manufacturer figures are stored without division by AN and without the
                    ' Versorgung check. The intermediate q_h_d fields keep whatever earlier runs
                    ' left in them.
                    Ergebnisse.Q_H(Anlagennummer).q_H_d = Heizung.q_h_d_Hersteller_Verlust
                    ' The other methods divide q_H_d by AN and q_H_d_HE by 1000 · AN, whereas
                    ' these two values are copied unchanged.
                    Ergebnisse.Q_H(Anlagennummer).q_H_d_HE = Heizung.q_h_d_Hersteller_Hilfsenergie

            End Select

            ' Returns the Ergebnisse passed in; every write in this function goes to the Q_H entry
            ' at Anlagennummer and to no other entry.
            Return Ergebnisse
        Catch ex As Exception
            ' ex.Message and ex.StackTrace are joined with "/" into one message. Execution then
            ' returns Ergebnisse as filled so far.
            MsgBox(ex.Message + "/" + ex.StackTrace)
            ' This return looks the same as the one on success, so the caller cannot tell from it
            ' that the calculation stopped partway. For example, an exception raised by a method 1
            ' helper leaves the later fields of that entry as they were.
            Return Ergebnisse
        End Try

    End Function

End Class
