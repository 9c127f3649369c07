Imports System.Math
Imports DLL_Structure
Partial Public Class Class_18599_8_2014
    ''' <summary>
    ''' Computes the monthly generator losses Q_w_g and Q_w_g_l and the auxiliary energy Q_w_g_aux
    ''' of one hot-water generator for one operation mode. Nutz writes only the _Normal fields and
    ''' WE writes only the _WE fields. Any other Nutzung value matches none of the Select blocks, so
    ''' nothing is written.
    ''' </summary>
    Public Sub Berechnung_Warmwasser_Brennstoffgespeiste_Systeme(ByVal Nutzung As VarNutzung)

        ' Any exception ends up in a message box and is not rethrown. Results written before the
        ' failing step stay in DLL_Zone_Ergebnisse, and the caller cannot tell that the run
        ' failed.
        Try


            ' All dot members belong to DLL_Zone_Ergebnisse. Q_N, Verteilung_z, Q_w_outg_* and
            ' Q_w_sol_* must already be filled for this mode before the call, because they are
            ' read here and never set.
            With DLL_Zone_Ergebnisse



                Dim A_Zone_WW As Single
                A_Zone_WW = DLL_Zone.Nettoflaeche                       ' ist bei Wohngebäuden = NGF nge
                If DLL_Zone.RichtwerteWW_Bezugsflaeche_Aktiv = True Then
                    A_Zone_WW = DLL_Zone.RichtwerteWW_Bezugsflaeche     'Bezichnung bei Nicht-Wohngebäude anders ist aber eigentlich = NGF nge
                End If


                ' Filled from the active mode's daily usage times through
                ' Berechnung_Nutzungsdauer. It has no monthly index, so one value serves all
                ' twelve months. Further down it is the daily value from which t_w_Pn_day is
                ' subtracted. That makes it set the size of the standby part in
                ' Primaerenergie_W_Mittel and in Q_w_g_l. A Nutzung outside both cases leaves it
                ' at 0.
                Dim Nutzungsfaktor As Single
                ' Monthly record that Gl. 54 subtracts from Verteilung_tWi. It is first taken from
                ' DLL_v_i_Erzeuger_Normal or DLL_v_i_Erzeuger_WE, depending on the mode. The
                ' Erzeuger_Zone check after the Select can then overwrite it. Its values are final
                ' only after that If, so any code placed between the two blocks would still see
                ' the mode record.
                Dim Nutzungsgrad_deklariert As Class_Structure.VarErgebnisse
                Dim Nutzung_Zeitprozent As Single

                ' These monthly records are locals that live for one call only.
                ' Aufwandszahl_Mittel feeds Nutzungszeit_Mittel and Primaerenergie_W_Mittel, and
                ' those two Primaerenergie records feed Q_w_g. None of them is written back to
                ' DLL_Zone_Ergebnisse. After the call only the reduced Q_w_outg, t_w_Pn_day,
                ' Q_w_g, Q_w_g_l and Q_w_g_aux of the mode remain in the results.
                Dim Aufwandszahl_Mittel As Class_Structure.VarErgebnisse
                Dim Nutzungszeit_Mittel As Class_Structure.VarErgebnisse
                Dim Primaerenergie_W_Mittel As Class_Structure.VarErgebnisse
                Dim Primaerenergie_M_Mittel As Class_Structure.VarErgebnisse
                ' Filled from the zone's Betriebstage record for the mode, in the Select just
                ' before Gl. 59. Each monthly value is subtracted from that month's days, and a
                ' difference at or below 0 removes the standby term for the month. Q_w_g and
                ' Q_w_g_l subtract it from the mode days. Q_w_g_aux subtracts it from the whole
                ' month days.
                Dim Betriebstage As Class_Structure.VarErgebnisse
                ' Holds the Faktor_fHS_HI of the generator's energy carrier, not an index. It
                ' multiplies directly into Primaerenergie_W_Mittel. It enters
                ' Primaerenergie_M_Mittel as (factor - norm_eta_BH) / norm_eta_BH, so a factor
                ' equal to norm_eta_BH makes the running part of Q_w_g exactly 0.
                Dim Energietraeger As Single
                Dim Deklarierter_Normnutzungsgrad As Single                             ' Variablem ob Zahlenwerte aus der 18599-5 (Tabelle 1), oder der Warmwasser - Tabelle verendet werden


                ' First of several Select blocks on Nutzung. Each later block repeats the same
                ' Nutz/WE split to pick which result fields it reads and writes. A new mode
                ' therefore needs a Case in every one of them. A mode left out of a later block
                ' silently skips that step and leaves its fields as they were.
                Select Case Nutzung


                    Case VarNutzung.Nutz
                        ' Turns the mode's share of the year into days. For example, a
                        ' Bilanzanteil of 0.7 gives 255.5 days. Every later use divides by 365
                        ' again, so the months get the share back: 0.7 * 31 = 21.7 mode days in
                        ' January. A share of 0 makes every later per-day quotient 0/0.
                        Nutzung_Zeitprozent = 365 * DLL_Zone.Bilanzanteil_Normal
                        ' The normal profile's start and end of daily use go in. The same
                        ' Nutzungsfaktor is used for every month of the Normal run.
                        Nutzungsfaktor = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)
                        ' The mode-specific monthly record used in Gl. 54, unless the
                        ' Erzeuger_Zone check replaces it.
                        Nutzungsgrad_deklariert = DLL_v_i_Erzeuger_Normal
                        Deklarierter_Normnutzungsgrad = DLL_Zone.Bilanzanteil_Normal
                    Case VarNutzung.WE
                        ' Weekend share turned into days. A Bilanzanteil_WE of 0.3 gives 109.5
                        ' days, and 0.3 * 31 = 9.3 mode days in a 31-day month. The Normal and WE
                        ' shares are read separately, and this method does not compare them with
                        ' each other.
                        Nutzung_Zeitprozent = 365 * DLL_Zone.Bilanzanteil_WE
                        ' Same call as in the Normal case, fed with the weekend profile's daily
                        ' times. A WE run can therefore have a different Nutzungsfaktor from the
                        ' Normal run.
                        Nutzungsfaktor = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)
                        Nutzungsgrad_deklariert = DLL_v_i_Erzeuger_WE
                        Deklarierter_Normnutzungsgrad = DLL_Zone.Bilanzanteil_WE
                End Select

                ' An Erzeuger_Zone of exactly 0 replaces the mode-specific monthly values with
                ' those from Tabelle_9_unbeheizt(). These values still reach Q_w_g through
                ' Aufwandszahl_Mittel, even though Q_w_g_l is later set by Nullnummer(0) in this
                ' case.
                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Zone = 0 Then
                    Nutzungsgrad_deklariert = Tabelle_9_unbeheizt()
                End If


                Dim va_ww_genutzt As Single

                va_ww_genutzt = .q_w_b


                ' The solar gain is subtracted in place from the stored Q_w_outg, and the rest of
                ' the method works on the reduced value. Calling the method twice for the same
                ' mode subtracts Q_w_sol twice, so run it once per mode, after Q_w_outg and
                ' Q_w_sol are set.
                Select Case Nutzung
                    ' Only the Normal records change in this branch, and the WE records are left
                    ' as they are. A Normal call and a WE call write disjoint fields and read only
                    ' shared inputs such as Q_N and Verteilung_z. Their relative order does not
                    ' change either result.
                    Case VarNutzung.Nutz
                        ' Each month subtracts only its own month's solar gain. Example: an output
                        ' of 400 with a solar gain of 100 leaves 300 for January. A gain of 450
                        ' would give -50, which the clamp below raises to 0. The month then has
                        ' t_w_Pn_day = 0 and only standby terms.
                        .Q_w_outg_Normal.Januar -= .Q_w_sol_Normal.Januar
                        .Q_w_outg_Normal.Februar -= .Q_w_sol_Normal.Februar
                        .Q_w_outg_Normal.Maerz -= .Q_w_sol_Normal.Maerz
                        .Q_w_outg_Normal.April -= .Q_w_sol_Normal.April
                        .Q_w_outg_Normal.Mai -= .Q_w_sol_Normal.Mai
                        .Q_w_outg_Normal.Juni -= .Q_w_sol_Normal.Juni
                        .Q_w_outg_Normal.Juli -= .Q_w_sol_Normal.Juli
                        .Q_w_outg_Normal.August -= .Q_w_sol_Normal.August
                        .Q_w_outg_Normal.September -= .Q_w_sol_Normal.September
                        .Q_w_outg_Normal.Oktober -= .Q_w_sol_Normal.Oktober
                        .Q_w_outg_Normal.November -= .Q_w_sol_Normal.November
                        .Q_w_outg_Normal.Dezember -= .Q_w_sol_Normal.Dezember

                        ' Solar can exceed the demand in summer months. Clamping at 0 keeps
                        ' t_w_Pn_day and the Primaerenergie_M term from going negative.
                        If .Q_w_outg_Normal.Januar < 0 Then .Q_w_outg_Normal.Januar = 0
                        If .Q_w_outg_Normal.Februar < 0 Then .Q_w_outg_Normal.Februar = 0
                        If .Q_w_outg_Normal.Maerz < 0 Then .Q_w_outg_Normal.Maerz = 0
                        If .Q_w_outg_Normal.April < 0 Then .Q_w_outg_Normal.April = 0
                        If .Q_w_outg_Normal.Mai < 0 Then .Q_w_outg_Normal.Mai = 0
                        If .Q_w_outg_Normal.Juni < 0 Then .Q_w_outg_Normal.Juni = 0
                        If .Q_w_outg_Normal.Juli < 0 Then .Q_w_outg_Normal.Juli = 0
                        If .Q_w_outg_Normal.August < 0 Then .Q_w_outg_Normal.August = 0
                        If .Q_w_outg_Normal.September < 0 Then .Q_w_outg_Normal.September = 0
                        If .Q_w_outg_Normal.Oktober < 0 Then .Q_w_outg_Normal.Oktober = 0
                        If .Q_w_outg_Normal.November < 0 Then .Q_w_outg_Normal.November = 0
                        If .Q_w_outg_Normal.Dezember < 0 Then .Q_w_outg_Normal.Dezember = 0

                    ' Mirrors the Normal subtraction month by month on the weekend records. Only
                    ' Q_w_outg_WE is changed here.
                    Case VarNutzung.WE

                        .Q_w_outg_WE.Januar -= .Q_w_sol_WE.Januar
                        .Q_w_outg_WE.Februar -= .Q_w_sol_WE.Februar
                        .Q_w_outg_WE.Maerz -= .Q_w_sol_WE.Maerz
                        .Q_w_outg_WE.April -= .Q_w_sol_WE.April
                        .Q_w_outg_WE.Mai -= .Q_w_sol_WE.Mai
                        .Q_w_outg_WE.Juni -= .Q_w_sol_WE.Juni
                        .Q_w_outg_WE.Juli -= .Q_w_sol_WE.Juli
                        .Q_w_outg_WE.August -= .Q_w_sol_WE.August
                        .Q_w_outg_WE.September -= .Q_w_sol_WE.September
                        .Q_w_outg_WE.Oktober -= .Q_w_sol_WE.Oktober
                        .Q_w_outg_WE.November -= .Q_w_sol_WE.November
                        .Q_w_outg_WE.Dezember -= .Q_w_sol_WE.Dezember

                        ' The same clamp for weekend operation, for the same reason as the Normal
                        ' branch.
                        If .Q_w_outg_WE.Januar < 0 Then .Q_w_outg_WE.Januar = 0
                        If .Q_w_outg_WE.Februar < 0 Then .Q_w_outg_WE.Februar = 0
                        If .Q_w_outg_WE.Maerz < 0 Then .Q_w_outg_WE.Maerz = 0
                        If .Q_w_outg_WE.April < 0 Then .Q_w_outg_WE.April = 0
                        If .Q_w_outg_WE.Mai < 0 Then .Q_w_outg_WE.Mai = 0
                        If .Q_w_outg_WE.Juni < 0 Then .Q_w_outg_WE.Juni = 0
                        If .Q_w_outg_WE.Juli < 0 Then .Q_w_outg_WE.Juli = 0
                        If .Q_w_outg_WE.August < 0 Then .Q_w_outg_WE.August = 0
                        If .Q_w_outg_WE.September < 0 Then .Q_w_outg_WE.September = 0
                        If .Q_w_outg_WE.Oktober < 0 Then .Q_w_outg_WE.Oktober = 0
                        If .Q_w_outg_WE.November < 0 Then .Q_w_outg_WE.November = 0
                        If .Q_w_outg_WE.Dezember < 0 Then .Q_w_outg_WE.Dezember = 0

                End Select

                '--------------------------------------------------------------------------------
                ' Berechnung der erzeugerbezogenen Nutzwärme inkl. Verteilverluste, Solar 

                Dim logarithmus_b1 As Single        ' Konstanten nach Tabelle 9 DIN TS 18599-8:2007-08 
                ' Slope on Log10(Q_N) in norm_eta_BH, where b1 is the constant part. Both are in
                ' percent and divided by 100. With b2 = 2, each tenfold rise in Q_N adds 2 points.
                ' Type 30 goes from about 0.821 at Q_N = 20 to (79.5 + 2 * 2.301) / 100, about
                ' 0.841, at Q_N = 200.
                Dim logarithmus_b2 As Single

                ' Factor and exponent of the power law A0 * Q_N ^ a0 / 100 that gives
                ' temperaturspreizung_dT. A negative a0 makes dT fall as Q_N grows. Type 4 gives
                ' about 0.0121 at Q_N = 20, and 4 * 200^-0.4 / 100, about 0.0048, at Q_N = 200.
                Dim potenzfunktion_A0 As Single
                Dim potenzfunktion_Exponent_a0 As Single

                ' Constants of P_circ_w = (ma0 + ma1 * Q_N ^ ma2) / 1000. Each listed set is of
                ' one of two kinds. Either ma0 = 0 with ma2 = 0.48, a pure power law in Q_N, or
                ' ma2 = 1, a straight line with an offset of 40 or 60.
                Dim ineares_ma0 As Single
                Dim ineares_ma1 As Single
                Dim ineares_ma2 As Single

                ' Same form as the P_circ_w constants, used for P_saux. Every listed type sets
                ' saux1 = 0. In the formula branches P_saux is therefore just saux0 / 1000, and
                ' saux2 has no effect on the result.
                Dim ineares_saux0 As Single         ' Konstanten für P saux
                Dim ineares_saux1 As Single
                Dim ineares_saux2 As Single

                Dim V_Wi As Boolean                 ' Variable für die Tabelle 9, Zeile 16 -19
                Dim V_Wi_Gross As Boolean
                Dim V_Wi_Klein As Boolean           ' Variable für die Tabelle 9, Zeile 3 -15 , ausser Zeilen 13 -15
                ' Only V_Wi_Klein and V_Wi_Kessel_el_Regler are read below. V_Wi_Klein picks the
                ' factor 0.5 instead of 0.75 for Nutzungszeit_Mittel. V_Wi_Kessel_el_Regler makes
                ' P_saux depend on Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung.
                Dim V_Wi_Kessel_el_Regler As Boolean

                ' Each generator type sets all table constants together, so a new type needs a
                ' full set. A type not listed here leaves every constant at 0 and every flag
                ' False. That gives norm_eta_BH = 0, and the divisions by it below turn into
                ' Infinity or NaN without an exception.
                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ

                    ' Worked example for the common set ma0 = 0, ma1 = 45, ma2 = 0.48 at Q_N = 20:
                    ' 20^0.48 is about 4.21, so P_circ_w = 45 * 4.21 / 1000, about 0.19.
                    Case 1                                                                  ' A-Kessel BJ vor 1994
                        ' Worked values for type 1 at Q_N = 20. norm_eta_BH is (89 + 1.301) / 100,
                        ' about 0.903. temperaturspreizung_dT is 7 * 20^-0.37 / 100, which is 7 *
                        ' 0.330 / 100, about 0.0231.
                        logarithmus_b1 = 89
                        logarithmus_b2 = 1

                        potenzfunktion_A0 = 7
                        potenzfunktion_Exponent_a0 = -0.37

                        ineares_ma0 = 0
                        ineares_ma1 = 45
                        ineares_ma2 = 0.48

                        ineares_saux0 = 15
                        ineares_saux1 = 0
                        ineares_saux2 = 0

                        V_Wi = False
                        V_Wi_Gross = False
                        V_Wi_Klein = False
                        V_Wi_Kessel_el_Regler = True

                    Case 2                                                                  ' B-Kessel NT 70°C BJ1994-2006
                        ' Type 2 differs from type 1 only in b1, 91 instead of 89. That lifts
                        ' norm_eta_BH by 0.02 at every Q_N, for example to about 0.923 at Q_N =
                        ' 20. All other terms stay equal.
                        logarithmus_b1 = 91
                        logarithmus_b2 = 1

                        potenzfunktion_A0 = 7
                        potenzfunktion_Exponent_a0 = -0.37

                        ineares_ma0 = 0
                        ineares_ma1 = 45
                        ineares_ma2 = 0.48

                        ineares_saux0 = 15
                        ineares_saux1 = 0
                        ineares_saux2 = 0

                        V_Wi = False
                        V_Wi_Gross = False
                        V_Wi_Klein = False
                        V_Wi_Kessel_el_Regler = True

                    Case 3                                                                  ' C-Kessel BW 55/45°C BJ1994-2006
                        ' Type 3 differs from type 4 only in b1, 92 instead of 94. At Q_N = 20,
                        ' norm_eta_BH is about 0.933, and dT is 4 * 0.302 / 100, about 0.0121, the
                        ' same as for type 4.
                        logarithmus_b1 = 92
                        logarithmus_b2 = 1

                        potenzfunktion_A0 = 4
                        potenzfunktion_Exponent_a0 = -0.4

                        ineares_ma0 = 0
                        ineares_ma1 = 45
                        ineares_ma2 = 0.48

                        ineares_saux0 = 15
                        ineares_saux1 = 0
                        ineares_saux2 = 0

                        V_Wi = False
                        V_Wi_Gross = False
                        V_Wi_Klein = False
                        V_Wi_Kessel_el_Regler = True

                    Case 4                                                                  ' D-Kessel BJ ab 2007
                        logarithmus_b1 = 94
                        logarithmus_b2 = 1

                        potenzfunktion_A0 = 4
                        potenzfunktion_Exponent_a0 = -0.4

                        ineares_ma0 = 0
                        ineares_ma1 = 45
                        ineares_ma2 = 0.48

                        ineares_saux0 = 15
                        ineares_saux1 = 0
                        ineares_saux2 = 0

                        V_Wi = False
                        V_Wi_Gross = False
                        V_Wi_Klein = False
                        V_Wi_Kessel_el_Regler = True

                    Case 5                                                                  'BW-Kessel neu
                        ' Worked values at Q_N = 20. norm_eta_BH is (88.5 + 1.5 * 1.301) / 100,
                        ' about 0.905. dT is 6 * 20^-0.32 / 100, which is 6 * 0.383 / 100, about
                        ' 0.0230.
                        logarithmus_b1 = 88.5
                        logarithmus_b2 = 1.5

                        potenzfunktion_A0 = 6
                        potenzfunktion_Exponent_a0 = -0.32

                        ' With ma2 = 1, P_circ_w is linear in Q_N: (40 + 0.148 * Q_N) / 1000. For
                        ' example, Q_N = 20 gives about 0.043.
                        ineares_ma0 = 40
                        ineares_ma1 = 0.148
                        ineares_ma2 = 1

                        ineares_saux0 = 15
                        ineares_saux1 = 0
                        ineares_saux2 = 0

                        V_Wi = False
                        V_Wi_Gross = False
                        V_Wi_Klein = True
                        V_Wi_Kessel_el_Regler = True

                    Case 6                                                                  ' BW-Kessel nach Austausch des Kessels

                        ' Type 6 matches type 5 except for the power law. At Q_N = 20, 4.5 *
                        ' 20^-0.4 / 100 gives about 0.0136 instead of 0.0230. Aufwandszahl_Mittel
                        ' scales linearly with dT. Primaerenergie_W_Mittel and all of Q_w_g_l
                        ' therefore drop by about 41 percent against type 5, while the running
                        ' part of Q_w_g stays the same.
                        logarithmus_b1 = 88.5
                        logarithmus_b2 = 1.5

                        potenzfunktion_A0 = 4.5
                        potenzfunktion_Exponent_a0 = -0.4

                        ineares_ma0 = 40
                        ineares_ma1 = 0.148
                        ineares_ma2 = 1

                        ineares_saux0 = 15
                        ineares_saux1 = 0
                        ineares_saux2 = 0

                        V_Wi = False
                        V_Wi_Gross = False
                        V_Wi_Klein = True
                        V_Wi_Kessel_el_Regler = True

                    Case 7                                                                  'EE-Kessel neu
                        ' Type 7 differs from type 8 only in b1, 84 instead of 86. At Q_N = 20
                        ' that gives (84 + 1.952) / 100, about 0.860, against about 0.880 for
                        ' types 8, 10 and 11.
                        logarithmus_b1 = 84
                        logarithmus_b2 = 1.5

                        potenzfunktion_A0 = 7
                        potenzfunktion_Exponent_a0 = -0.37

                        ineares_ma0 = 0
                        ineares_ma1 = 45
                        ineares_ma2 = 0.48

                        ineares_saux0 = 15
                        ineares_saux1 = 0
                        ineares_saux2 = 0

                        V_Wi = False
                        V_Wi_Gross = False
                        V_Wi_Klein = False
                        V_Wi_Kessel_el_Regler = True

                    Case 8                                                                  'EE-Kessel nach Austausch o.Energietraeger
                        ' Types 8, 10 and 11 carry identical constant sets, each written out in
                        ' full rather than joined in one Case as 20, 21, 22 are. Editing only one
                        ' of them makes the three types give different results.
                        logarithmus_b1 = 86
                        logarithmus_b2 = 1.5

                        potenzfunktion_A0 = 7
                        potenzfunktion_Exponent_a0 = -0.37

                        ineares_ma0 = 0
                        ineares_ma1 = 45
                        ineares_ma2 = 0.48

                        ineares_saux0 = 15
                        ineares_saux1 = 0
                        ineares_saux2 = 0

                        V_Wi = False
                        V_Wi_Gross = False
                        V_Wi_Klein = False
                        V_Wi_Kessel_el_Regler = True

                    Case 9                                                                  'BW-Kessel nach Austausch o.Energietraeger
                        ' Types 9 and 12 are identical sets. At Q_N = 20, norm_eta_BH is about
                        ' 0.905, the same as types 5 and 6. dT is 4.25 * 0.302 / 100, about
                        ' 0.0128.
                        logarithmus_b1 = 88.5
                        logarithmus_b2 = 1.5

                        potenzfunktion_A0 = 4.25
                        potenzfunktion_Exponent_a0 = -0.4

                        ineares_ma0 = 0
                        ineares_ma1 = 45
                        ineares_ma2 = 0.48

                        ineares_saux0 = 15
                        ineares_saux1 = 0
                        ineares_saux2 = 0

                        V_Wi = False
                        V_Wi_Gross = False
                        V_Wi_Klein = False
                        V_Wi_Kessel_el_Regler = True

                    Case 10                                                                 'EE-Kessel nach Vorgabe 11.3 c1,c2,c3
                        logarithmus_b1 = 86
                        logarithmus_b2 = 1.5

                        potenzfunktion_A0 = 7
                        potenzfunktion_Exponent_a0 = -0.37

                        ineares_ma0 = 0
                        ineares_ma1 = 45
                        ineares_ma2 = 0.48

                        ineares_saux0 = 15
                        ineares_saux1 = 0
                        ineares_saux2 = 0

                        V_Wi = False
                        V_Wi_Gross = False
                        V_Wi_Klein = False
                        V_Wi_Kessel_el_Regler = True

                    Case 11                                                                 'EE-Kessel nach Vorgabe 11.3 c4
                        logarithmus_b1 = 86
                        logarithmus_b2 = 1.5

                        potenzfunktion_A0 = 7
                        potenzfunktion_Exponent_a0 = -0.37

                        ineares_ma0 = 0
                        ineares_ma1 = 45
                        ineares_ma2 = 0.48

                        ineares_saux0 = 15
                        ineares_saux1 = 0
                        ineares_saux2 = 0

                        V_Wi = False
                        V_Wi_Gross = False
                        V_Wi_Klein = False
                        V_Wi_Kessel_el_Regler = True

                    Case 12                                                                 'BW-Kessel nach Vorgabe 11.3 B4
                        logarithmus_b1 = 88.5
                        logarithmus_b2 = 1.5

                        potenzfunktion_A0 = 4.25
                        potenzfunktion_Exponent_a0 = -0.4

                        ineares_ma0 = 0
                        ineares_ma1 = 45
                        ineares_ma2 = 0.48

                        ineares_saux0 = 15
                        ineares_saux1 = 0
                        ineares_saux2 = 0

                        V_Wi = False
                        V_Wi_Gross = False
                        V_Wi_Klein = False
                        V_Wi_Kessel_el_Regler = True

                    Case 13                                                                 'Konstanter Nutzungsgrad (teilw. mod.Gasgeräte)

                        ' At Q_N = 20, norm_eta_BH is (86 + 1.952) / 100, about 0.880. It still
                        ' rises with Q_N through b2, even though dT does not.
                        logarithmus_b1 = 86
                        logarithmus_b2 = 1.5

                        potenzfunktion_A0 = 2.2
                        ' An exponent of 0 makes Q_N ^ 0 equal 1, so temperaturspreizung_dT is the
                        ' fixed A0 / 100. Here that is 0.022, whatever the rated power.
                        potenzfunktion_Exponent_a0 = 0

                        ineares_ma0 = 0
                        ineares_ma1 = 45
                        ineares_ma2 = 0.48

                        ineares_saux0 = 15
                        ineares_saux1 = 0
                        ineares_saux2 = 0

                        V_Wi = True
                        V_Wi_Gross = False
                        V_Wi_Klein = False
                        V_Wi_Kessel_el_Regler = True

                    Case 14                                                                 'Konstanter Nutzungsgrad BHKW

                        ' Types 13 and 14 share b1, b2, the P_circ_w set, the saux set and all
                        ' four flags. They differ only in A0, 2.2 against 1.2. Type 14 thus has
                        ' about 55 percent of type 13's Aufwandszahl_Mittel and standby terms,
                        ' with the same efficiency.
                        logarithmus_b1 = 86
                        logarithmus_b2 = 1.5

                        potenzfunktion_A0 = 1.2
                        ' With an exponent of 0, temperaturspreizung_dT is fixed at 1.2 / 100 =
                        ' 0.012.
                        potenzfunktion_Exponent_a0 = 0

                        ineares_ma0 = 0
                        ineares_ma1 = 45
                        ineares_ma2 = 0.48

                        ineares_saux0 = 15
                        ineares_saux1 = 0
                        ineares_saux2 = 0

                        V_Wi = True
                        V_Wi_Gross = False
                        V_Wi_Klein = False
                        V_Wi_Kessel_el_Regler = True

                    ' The three type numbers in this Case share one constant set. Changing a value
                    ' here changes all three.
                    Case 20, 21, 22                                                         'kleine Kessel, bis 12kW, alle Standart und Brennwert

                        ' Worked values at Q_N = 10. norm_eta_BH is (91.5 + 0.5 * 1) / 100 = 0.92.
                        ' dT is 14 * 10^-0.28 / 100, about 0.0735. The b2 of 0.5 makes the
                        ' efficiency nearly flat: Q_N = 20 only moves it to about 0.922.
                        logarithmus_b1 = 91.5
                        logarithmus_b2 = 0.5

                        potenzfunktion_A0 = 14
                        potenzfunktion_Exponent_a0 = -0.28

                        ' For example, Q_N = 10 gives P_circ_w = (40 + 2 * 10) / 1000 = 0.06.
                        ineares_ma0 = 40
                        ineares_ma1 = 2
                        ineares_ma2 = 1

                        ineares_saux0 = 15
                        ineares_saux1 = 0
                        ineares_saux2 = 0

                        V_Wi = False
                        V_Wi_Gross = False
                        V_Wi_Klein = False
                        V_Wi_Kessel_el_Regler = False

                    Case 23, 24, 25                                                         'kleine Kessel, bis 20kW, alle Standart und Brennwert
                        ' Same b2 and power law as types 20 to 22, but b1 = 90.3, which lowers
                        ' norm_eta_BH by 1.2 points. P_circ_w is (60 + 2.6 * Q_N) / 1000. At Q_N =
                        ' 20 that is 0.112, against (40 + 2 * 20) / 1000 = 0.08 for types 20 to
                        ' 22.
                        logarithmus_b1 = 90.3
                        logarithmus_b2 = 0.5

                        potenzfunktion_A0 = 14
                        potenzfunktion_Exponent_a0 = -0.28

                        ineares_ma0 = 60
                        ineares_ma1 = 2.6
                        ineares_ma2 = 1

                        ineares_saux0 = 15
                        ineares_saux1 = 0
                        ineares_saux2 = 0

                        V_Wi = False
                        V_Wi_Gross = False
                        V_Wi_Klein = False
                        V_Wi_Kessel_el_Regler = False

                    Case 30                                                                 ' Elektrodirekt
                        ' Worked values at Q_N = 20. norm_eta_BH is (79.5 + 2 * 1.301) / 100,
                        ' about 0.821, and 79.5 is the lowest b1 of all listed types. dT is 8 *
                        ' 20^-0.27 / 100, about 0.0356. P_circ_w is (40 + 0.35 * 20) / 1000 =
                        ' 0.047.
                        logarithmus_b1 = 79.5
                        logarithmus_b2 = 2

                        potenzfunktion_A0 = 8
                        potenzfunktion_Exponent_a0 = -0.27

                        ineares_ma0 = 40
                        ineares_ma1 = 0.35
                        ineares_ma2 = 1

                        ineares_saux0 = 15
                        ineares_saux1 = 0
                        ineares_saux2 = 0

                        V_Wi = False
                        V_Wi_Gross = False
                        V_Wi_Klein = True
                        V_Wi_Kessel_el_Regler = False

                    Case 31                                                                 'Elekrodirekt oder HW-Baukasten
                        ' Shares b2, the P_circ_w set and all flags with type 30. At Q_N = 20,
                        ' norm_eta_BH is about 0.851 and dT is 7 * 20^-0.3 / 100, about 0.0285.
                        logarithmus_b1 = 82.5
                        logarithmus_b2 = 2

                        potenzfunktion_A0 = 7
                        potenzfunktion_Exponent_a0 = -0.3

                        ineares_ma0 = 40
                        ineares_ma1 = 0.35
                        ineares_ma2 = 1

                        ineares_saux0 = 15
                        ineares_saux1 = 0
                        ineares_saux2 = 0

                        V_Wi = False
                        V_Wi_Gross = False
                        V_Wi_Klein = True
                        V_Wi_Kessel_el_Regler = False

                    Case 32                                                                 'Durchlauferhitzer

                        ' Same b1, b2, A0 and exponent as types 36 and 39, so the efficiency and
                        ' dT are identical: about 0.876 and 0.0256 at Q_N = 20. Type 32 differs in
                        ' its linear P_circ_w set (40, 0.35, 1) and in V_Wi_Klein being True,
                        ' which halves Nutzungszeit_Mittel.
                        logarithmus_b1 = 85
                        logarithmus_b2 = 2

                        potenzfunktion_A0 = 8.5
                        potenzfunktion_Exponent_a0 = -0.4

                        ineares_ma0 = 40
                        ineares_ma1 = 0.35
                        ineares_ma2 = 1

                        ineares_saux0 = 15
                        ineares_saux1 = 0
                        ineares_saux2 = 0

                        V_Wi = False
                        V_Wi_Gross = False
                        V_Wi_Klein = True
                        V_Wi_Kessel_el_Regler = False

                    Case 33                                                                 'Therme A+B Kessel BJ<1989

                        ' Worked values at Q_N = 20. norm_eta_BH is (80 + 2.602) / 100, about
                        ' 0.826. dT is 9 * 20^-0.28 / 100, about 0.0389, the same power law that
                        ' type 37 uses.
                        logarithmus_b1 = 80
                        logarithmus_b2 = 2

                        potenzfunktion_A0 = 9
                        potenzfunktion_Exponent_a0 = -0.28

                        ineares_ma0 = 0
                        ineares_ma1 = 45
                        ineares_ma2 = 0.48

                        ineares_saux0 = 15
                        ineares_saux1 = 0
                        ineares_saux2 = 0

                        V_Wi = False
                        V_Wi_Gross = False
                        V_Wi_Klein = False
                        V_Wi_Kessel_el_Regler = False

                    Case 34                                                                 'Therme B Kessel, NT-Kessel 70/55°C BJ90-94

                        ' Shares A0 = 7.5 and the exponent -0.31 with types 35 and 38, which gives
                        ' dT of about 0.0296 at Q_N = 20. Its b1 of 82 gives norm_eta_BH of about
                        ' 0.846 there.
                        logarithmus_b1 = 82
                        logarithmus_b2 = 2

                        potenzfunktion_A0 = 7.5
                        potenzfunktion_Exponent_a0 = -0.31

                        ineares_ma0 = 0
                        ineares_ma1 = 45
                        ineares_ma2 = 0.48

                        ineares_saux0 = 15
                        ineares_saux1 = 0
                        ineares_saux2 = 0

                        V_Wi = False
                        V_Wi_Gross = False
                        V_Wi_Klein = False
                        V_Wi_Kessel_el_Regler = False

                    Case 35                                                                 'Therme C Kessel BW-Kessel 55/45°C BJ90-94

                        ' Every constant and flag of type 35 equals those of type 38. The two
                        ' types give the same results for the same inputs: at Q_N = 20,
                        ' norm_eta_BH is about 0.866 and dT about 0.0296.
                        logarithmus_b1 = 84
                        logarithmus_b2 = 2

                        potenzfunktion_A0 = 7.5
                        potenzfunktion_Exponent_a0 = -0.31

                        ineares_ma0 = 0
                        ineares_ma1 = 45
                        ineares_ma2 = 0.48

                        ineares_saux0 = 15
                        ineares_saux1 = 0
                        ineares_saux2 = 0

                        V_Wi = False
                        V_Wi_Gross = False
                        V_Wi_Klein = False
                        V_Wi_Kessel_el_Regler = False

                    Case 36                                                                 'Heizkessel Stand-/Niedertemperatur vor 1989

                        ' Matches type 39 in every constant and flag except saux0, 15 here against
                        ' 20 there. Only Q_w_g_aux differs between the two types.
                        logarithmus_b1 = 85
                        logarithmus_b2 = 2

                        potenzfunktion_A0 = 8.5
                        potenzfunktion_Exponent_a0 = -0.4

                        ineares_ma0 = 0
                        ineares_ma1 = 45
                        ineares_ma2 = 0.48

                        ineares_saux0 = 15
                        ineares_saux1 = 0
                        ineares_saux2 = 0

                        V_Wi = False
                        V_Wi_Gross = False
                        V_Wi_Klein = False
                        V_Wi_Kessel_el_Regler = False

                    Case 37                                                                 'Heizkessel Stand-/Niedertemperatur vor 1989

                        ' b1 = 82.5 and b2 = 2 match type 31, giving norm_eta_BH of about 0.851 at
                        ' Q_N = 20. The power law 9 * Q_N ^ -0.28 matches type 33, giving dT of
                        ' about 0.0389.
                        logarithmus_b1 = 82.5
                        logarithmus_b2 = 2

                        potenzfunktion_A0 = 9
                        potenzfunktion_Exponent_a0 = -0.28

                        ineares_ma0 = 0
                        ineares_ma1 = 45
                        ineares_ma2 = 0.48

                        ineares_saux0 = 15
                        ineares_saux1 = 0
                        ineares_saux2 = 0

                        V_Wi = False
                        V_Wi_Gross = False
                        V_Wi_Klein = False
                        V_Wi_Kessel_el_Regler = False

                    Case 38
                        logarithmus_b1 = 84                                                 'Heizkessel Standkessel m. Regelung,90-94

                        logarithmus_b2 = 2

                        potenzfunktion_A0 = 7.5
                        potenzfunktion_Exponent_a0 = -0.31

                        ineares_ma0 = 0
                        ineares_ma1 = 45
                        ineares_ma2 = 0.48

                        ineares_saux0 = 15
                        ineares_saux1 = 0
                        ineares_saux2 = 0

                        V_Wi = False
                        V_Wi_Gross = False
                        V_Wi_Klein = False
                        V_Wi_Kessel_el_Regler = False

                    Case 39
                        logarithmus_b1 = 85                                                 'Heizkessel Wandkessel m. Regelung,90-94

                        logarithmus_b2 = 2

                        potenzfunktion_A0 = 8.5
                        potenzfunktion_Exponent_a0 = -0.4

                        ineares_ma0 = 0
                        ineares_ma1 = 45
                        ineares_ma2 = 0.48

                        ' Because saux1 is 0, P_saux reduces to saux0 / 1000. That is 0.02 here,
                        ' against 0.015 for every other listed type.
                        ineares_saux0 = 20
                        ineares_saux1 = 0
                        ineares_saux2 = 0

                        V_Wi = False
                        V_Wi_Gross = False
                        V_Wi_Klein = False
                        V_Wi_Kessel_el_Regler = False

                End Select


                ' Local copy of the result field .Verteilung_z, and the mean temperature below
                ' reads only this copy. It has no monthly or mode index, so the same hours shape
                ' Verteilung_tWi for every month and for both modes.
                Dim Verteilung_z As Single                              ' Verteilstunden pro Tag
                Dim Verteilung_z_tag As Single

                Verteilung_z = .Verteilung_z

                ' The remaining hours of the day, used at the lower temperature. A Verteilung_z
                ' above 24 makes this negative, and the mean below then rises past 50.
                Verteilung_z_tag = 24 - Verteilung_z

                Dim Verteilung_tWi_Ein As Single
                Dim Verteilung_tWi_Aus As Single
                Dim Verteilung_tWi As Single

                ' Fixed values, the same for every generator type and mode. Only Verteilung_z
                ' moves the mean between them, so Verteilung_tWi always lies in 40 to 50 for z
                ' between 0 and 24.
                Verteilung_tWi_Ein = 50
                Verteilung_tWi_Aus = 40

                ' Time-weighted mean of 50 over z hours and 40 over the remaining hours. For
                ' example, z = 16 gives 50 * 16 / 24 + 40 * 8 / 24, about 46.67. z = 24 gives 50
                ' and z = 0 gives 40.
                Verteilung_tWi = ((Verteilung_tWi_Ein * Verteilung_z) / 24) + ((Verteilung_tWi_Aus * Verteilung_z_tag) / 24)

                ' Both powers are computed once per call and have no monthly index. In Q_w_g_aux
                ' only t_w_Pn_day and the day counts change from month to month.
                Dim P_circ_w As Single
                Dim P_saux As Single

                ' Q_N must be positive: a negative base with the fractional exponent 0.48 gives
                ' NaN.
                P_circ_w = ((ineares_ma0 + ineares_ma1 * (.Q_N ^ ineares_ma2)) / 1000)    'Berechnung P circ w mit Tabelle 

                ' For types 1 to 14 the table value applies only if the generator has an electric
                ' boiler controller; otherwise a fixed 0.02 is used. Types 20 and up always use
                ' the table formula.
                If V_Wi_Kessel_el_Regler = True Then                                 ' Kontrolle ob Kessel mit el. Regler
                    If DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung = True Then
                        ' With saux0 = 15 and saux1 = 0 this gives 0.015 for types 1 to 14 that
                        ' have an electric boiler controller.
                        P_saux = ((ineares_saux0 + ineares_saux1 * (.Q_N ^ ineares_saux2)) / 1000)
                    Else
                        ' Already on the /1000 scale of the formula branches, so it equals a saux0
                        ' of 20.
                        P_saux = 0.02
                    End If
                Else
                    ' Types 20 and up take this branch. It gives 0.015 for each of them except
                    ' type 39, whose saux0 of 20 gives 0.02. A type missing from the Select also
                    ' lands here, with all constants at 0, and gets P_saux = 0.
                    P_saux = ((ineares_saux0 + ineares_saux1 * (.Q_N ^ ineares_saux2)) / 1000)
                End If


                ' Both are computed once per call. norm_eta_BH is a divisor in
                ' Primaerenergie_M_Mittel, Primaerenergie_W_Mittel and Q_w_g_l, so a value near 0
                ' makes all three grow without bound. dT scales Aufwandszahl_Mittel linearly and,
                ' through it, every standby term.
                Dim temperaturspreizung_dT As Single
                Dim norm_eta_BH As Single


                ' Example for type 4 at Q_N = 20: 20^-0.4 is about 0.302, so dT = 4 * 0.302 / 100,
                ' about 0.0121. With a negative exponent, Q_N = 0 gives Infinity.
                temperaturspreizung_dT = potenzfunktion_A0 * (.Q_N ^ potenzfunktion_Exponent_a0) / 100
                ' Example for type 4 at Q_N = 20: Log10(20) is about 1.301, giving (94 + 1.301) /
                ' 100, about 0.953. A Q_N below 1 makes the log term negative and lowers the value
                ' under b1 / 100.
                norm_eta_BH = ((logarithmus_b1 + logarithmus_b2 * Log10(.Q_N)) / 100)       'Berechnung von norm_eta BH-Heizkessel Gl. 3 

                ' Daily time at nominal power: monthly output divided by Q_N times the days that
                ' belong to this mode. For example, 300 / (20 * 31 * 0.7) = 300 / 434, about 0.69.
                ' All later equations read this value, so it must be computed after the solar
                ' subtraction and before them.
                Select Case Nutzung


                    ' Stores t_w_Pn_day_Normal in the results. Q_w_g, Q_w_g_l and Q_w_g_aux of
                    ' this same call read these stored values back. A month whose Q_w_outg was
                    ' clamped to 0 gets t = 0, so only standby terms remain for it.
                    Case VarNutzung.Nutz
                        ' Taktverhältins Gl. 13 
                        .t_w_Pn_day_Normal.Januar = (.Q_w_outg_Normal.Januar / (.Q_N * Konstante.Anzahl_Tage.Januar * (Nutzung_Zeitprozent / 365)))
                        ' If Anzahl_Tage.Februar holds 28, a share of 0.7 gives 19.6 mode days.
                        ' The same output of 300 then gives 300 / (20 * 19.6), about 0.77, higher
                        ' than January's 0.69 because it is spread over fewer days.
                        .t_w_Pn_day_Normal.Februar = (.Q_w_outg_Normal.Februar / (.Q_N * Konstante.Anzahl_Tage.Februar * (Nutzung_Zeitprozent / 365)))
                        .t_w_Pn_day_Normal.Maerz = (.Q_w_outg_Normal.Maerz / (.Q_N * Konstante.Anzahl_Tage.Maerz * (Nutzung_Zeitprozent / 365)))
                        .t_w_Pn_day_Normal.April = (.Q_w_outg_Normal.April / (.Q_N * Konstante.Anzahl_Tage.April * (Nutzung_Zeitprozent / 365)))
                        .t_w_Pn_day_Normal.Mai = (.Q_w_outg_Normal.Mai / (.Q_N * Konstante.Anzahl_Tage.Mai * (Nutzung_Zeitprozent / 365)))
                        .t_w_Pn_day_Normal.Juni = (.Q_w_outg_Normal.Juni / (.Q_N * Konstante.Anzahl_Tage.Juni * (Nutzung_Zeitprozent / 365)))
                        .t_w_Pn_day_Normal.Juli = (.Q_w_outg_Normal.Juli / (.Q_N * Konstante.Anzahl_Tage.Juli * (Nutzung_Zeitprozent / 365)))
                        .t_w_Pn_day_Normal.August = (.Q_w_outg_Normal.August / (.Q_N * Konstante.Anzahl_Tage.August * (Nutzung_Zeitprozent / 365)))
                        .t_w_Pn_day_Normal.September = (.Q_w_outg_Normal.September / (.Q_N * Konstante.Anzahl_Tage.September * (Nutzung_Zeitprozent / 365)))
                        .t_w_Pn_day_Normal.Oktober = (.Q_w_outg_Normal.Oktober / (.Q_N * Konstante.Anzahl_Tage.Oktober * (Nutzung_Zeitprozent / 365)))
                        .t_w_Pn_day_Normal.November = (.Q_w_outg_Normal.November / (.Q_N * Konstante.Anzahl_Tage.November * (Nutzung_Zeitprozent / 365)))
                        .t_w_Pn_day_Normal.Dezember = (.Q_w_outg_Normal.Dezember / (.Q_N * Konstante.Anzahl_Tage.Dezember * (Nutzung_Zeitprozent / 365)))
                    ' Same quotient with the weekend output and the weekend share. Example: 120 /
                    ' (20 * 31 * 0.3) = 120 / 186, about 0.65.
                    Case VarNutzung.WE
                        .t_w_Pn_day_WE.Januar = (.Q_w_outg_WE.Januar / (.Q_N * Konstante.Anzahl_Tage.Januar * (Nutzung_Zeitprozent / 365)))
                        .t_w_Pn_day_WE.Februar = (.Q_w_outg_WE.Februar / (.Q_N * Konstante.Anzahl_Tage.Februar * (Nutzung_Zeitprozent / 365)))
                        .t_w_Pn_day_WE.Maerz = (.Q_w_outg_WE.Maerz / (.Q_N * Konstante.Anzahl_Tage.Maerz * (Nutzung_Zeitprozent / 365)))
                        .t_w_Pn_day_WE.April = (.Q_w_outg_WE.April / (.Q_N * Konstante.Anzahl_Tage.April * (Nutzung_Zeitprozent / 365)))
                        .t_w_Pn_day_WE.Mai = (.Q_w_outg_WE.Mai / (.Q_N * Konstante.Anzahl_Tage.Mai * (Nutzung_Zeitprozent / 365)))
                        .t_w_Pn_day_WE.Juni = (.Q_w_outg_WE.Juni / (.Q_N * Konstante.Anzahl_Tage.Juni * (Nutzung_Zeitprozent / 365)))
                        .t_w_Pn_day_WE.Juli = (.Q_w_outg_WE.Juli / (.Q_N * Konstante.Anzahl_Tage.Juli * (Nutzung_Zeitprozent / 365)))
                        .t_w_Pn_day_WE.August = (.Q_w_outg_WE.August / (.Q_N * Konstante.Anzahl_Tage.August * (Nutzung_Zeitprozent / 365)))
                        .t_w_Pn_day_WE.September = (.Q_w_outg_WE.September / (.Q_N * Konstante.Anzahl_Tage.September * (Nutzung_Zeitprozent / 365)))
                        .t_w_Pn_day_WE.Oktober = (.Q_w_outg_WE.Oktober / (.Q_N * Konstante.Anzahl_Tage.Oktober * (Nutzung_Zeitprozent / 365)))
                        .t_w_Pn_day_WE.November = (.Q_w_outg_WE.November / (.Q_N * Konstante.Anzahl_Tage.November * (Nutzung_Zeitprozent / 365)))
                        .t_w_Pn_day_WE.Dezember = (.Q_w_outg_WE.Dezember / (.Q_N * Konstante.Anzahl_Tage.Dezember * (Nutzung_Zeitprozent / 365)))

                End Select

                '----------------------------------------------------------------------------------
                Dim Mittelfaktor_Nh As Single

                ' Gl.54
                Aufwandszahl_Mittel.Januar = temperaturspreizung_dT * ((Verteilung_tWi - Nutzungsgrad_deklariert.Januar) / 50)
                ' Gl. 54 is applied the same way to every month. The monthly value of
                ' Nutzungsgrad_deklariert is subtracted from the mean water temperature, so it
                ' must be in the same temperature unit. A difference of exactly 50 makes the
                ' factor equal temperaturspreizung_dT. Example: 0.0121 * (46.67 - 20) / 50 gives
                ' about 0.0064.
                Aufwandszahl_Mittel.Februar = temperaturspreizung_dT * ((Verteilung_tWi - Nutzungsgrad_deklariert.Februar) / 50)
                ' A monthly Nutzungsgrad_deklariert above Verteilung_tWi makes this month's factor
                ' negative. The sign carries on into Nutzungszeit_Mittel, Primaerenergie_W_Mittel
                ' and Q_w_g_l for that month.
                Aufwandszahl_Mittel.Maerz = temperaturspreizung_dT * ((Verteilung_tWi - Nutzungsgrad_deklariert.Maerz) / 50)
                Aufwandszahl_Mittel.April = temperaturspreizung_dT * ((Verteilung_tWi - Nutzungsgrad_deklariert.April) / 50)
                ' Verteilung_tWi and dT are the same for all twelve months. Months differ here
                ' only through Nutzungsgrad_deklariert, so equal monthly values give equal
                ' factors.
                Aufwandszahl_Mittel.Mai = temperaturspreizung_dT * ((Verteilung_tWi - Nutzungsgrad_deklariert.Mai) / 50)
                Aufwandszahl_Mittel.Juni = temperaturspreizung_dT * ((Verteilung_tWi - Nutzungsgrad_deklariert.Juni) / 50)
                Aufwandszahl_Mittel.Juli = temperaturspreizung_dT * ((Verteilung_tWi - Nutzungsgrad_deklariert.Juli) / 50)
                Aufwandszahl_Mittel.August = temperaturspreizung_dT * ((Verteilung_tWi - Nutzungsgrad_deklariert.August) / 50)
                Aufwandszahl_Mittel.September = temperaturspreizung_dT * ((Verteilung_tWi - Nutzungsgrad_deklariert.September) / 50)
                Aufwandszahl_Mittel.Oktober = temperaturspreizung_dT * ((Verteilung_tWi - Nutzungsgrad_deklariert.Oktober) / 50)
                Aufwandszahl_Mittel.November = temperaturspreizung_dT * ((Verteilung_tWi - Nutzungsgrad_deklariert.November) / 50)
                Aufwandszahl_Mittel.Dezember = temperaturspreizung_dT * ((Verteilung_tWi - Nutzungsgrad_deklariert.Dezember) / 50)


                ' Small devices (types 5, 6, 30, 31 and 32) use 0.5; all other listed types use
                ' 0.75.
                If V_Wi_Klein = False Then
                    ' With the example Aufwandszahl of 0.0064, this gives a Nutzungszeit_Mittel of
                    ' 0.0048.
                    Mittelfaktor_Nh = 0.75
                Else
                    ' Halves Aufwandszahl_Mittel. An Aufwandszahl of 0.0064 gives 0.0032 here,
                    ' instead of the 0.0048 of the 0.75 case, and all of Q_w_g_l shrinks by a
                    ' third against that case.
                    Mittelfaktor_Nh = 0.5
                End If

                ' Nutzungszeit_Mittel is read only in the Q_w_g_l equations. Aufwandszahl_Mittel
                ' goes into Primaerenergie_W_Mittel and from there into Q_w_g.
                Nutzungszeit_Mittel.Januar = Mittelfaktor_Nh * Aufwandszahl_Mittel.Januar
                ' The standby part of Q_w_g_l equals Mittelfaktor_Nh / Energietraeger times the
                ' standby part of Q_w_g. Both use Aufwandszahl_Mittel * Q_N / norm_eta_BH *
                ' (Nutzungsfaktor - t) over the same days. With 0.75 and a factor of 1.0,
                ' Q_w_g_l's standby part is three quarters of Q_w_g's.
                Nutzungszeit_Mittel.Februar = Mittelfaktor_Nh * Aufwandszahl_Mittel.Februar
                Nutzungszeit_Mittel.Maerz = Mittelfaktor_Nh * Aufwandszahl_Mittel.Maerz
                Nutzungszeit_Mittel.April = Mittelfaktor_Nh * Aufwandszahl_Mittel.April
                Nutzungszeit_Mittel.Mai = Mittelfaktor_Nh * Aufwandszahl_Mittel.Mai
                Nutzungszeit_Mittel.Juni = Mittelfaktor_Nh * Aufwandszahl_Mittel.Juni
                Nutzungszeit_Mittel.Juli = Mittelfaktor_Nh * Aufwandszahl_Mittel.Juli
                Nutzungszeit_Mittel.August = Mittelfaktor_Nh * Aufwandszahl_Mittel.August
                Nutzungszeit_Mittel.September = Mittelfaktor_Nh * Aufwandszahl_Mittel.September
                Nutzungszeit_Mittel.Oktober = Mittelfaktor_Nh * Aufwandszahl_Mittel.Oktober
                Nutzungszeit_Mittel.November = Mittelfaktor_Nh * Aufwandszahl_Mittel.November
                Nutzungszeit_Mittel.Dezember = Mittelfaktor_Nh * Aufwandszahl_Mittel.Dezember


                ' The energy carrier index must exist in Konstante.Primaerenergiefaktor; an index
                ' outside it throws and ends in the message box. This factor enters
                ' Primaerenergie_M_Mittel and Primaerenergie_W_Mittel, and therefore Q_w_g, but
                ' not Q_w_g_l.
                Energietraeger = Konstante.Primaerenergiefaktor(DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Energietraeger).Faktor_fHS_HI

                '---------------------------------------------------------------------------------------------------

                Select Case Nutzung
                    ' Both monthly intermediates are locals computed here per mode and read only
                    ' by the Gl. 59 block. That block must stay after this one within the same
                    ' call.
                    Case VarNutzung.Nutz

                        ' Relative loss (factor - eta) / eta times the mean load over all hours of
                        ' the mode days. For example, a factor of 1.0 and eta of 0.953 give
                        ' 0.0493. A load of 300 / (24 * 21.7), about 0.576, then gives about
                        ' 0.0284. Operator order reads as (Nutzung_Zeitprozent / 365) * days.
                        Primaerenergie_M_Mittel.Januar = (Energietraeger - norm_eta_BH) / norm_eta_BH * (.Q_w_outg_Normal.Januar / (24 * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Januar)))
                        ' t_w_Pn_day is Q_w_outg / (Q_N * d) for d mode days. The running part of
                        ' Q_w_g, this value times t * d, therefore works out to (factor - eta) /
                        ' eta * Q_w_outg^2 / (24 * Q_N * d). Example: 0.0493 * 300^2 / (24 * 20 *
                        ' 21.7), about 0.43. It grows with the square of the monthly output.
                        Primaerenergie_M_Mittel.Februar = (Energietraeger - norm_eta_BH) / norm_eta_BH * (.Q_w_outg_Normal.Februar / (24 * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Februar)))
                        Primaerenergie_M_Mittel.Maerz = (Energietraeger - norm_eta_BH) / norm_eta_BH * (.Q_w_outg_Normal.Maerz / (24 * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Maerz)))
                        ' A factor below norm_eta_BH makes the relative loss negative. A factor of
                        ' 0.9 with eta 0.953 gives (0.9 - 0.953) / 0.953, about -0.056, and the
                        ' running part of Q_w_g then becomes negative for this month.
                        Primaerenergie_M_Mittel.April = (Energietraeger - norm_eta_BH) / norm_eta_BH * (.Q_w_outg_Normal.April / (24 * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.April)))
                        Primaerenergie_M_Mittel.Mai = (Energietraeger - norm_eta_BH) / norm_eta_BH * (.Q_w_outg_Normal.Mai / (24 * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Mai)))
                        Primaerenergie_M_Mittel.Juni = (Energietraeger - norm_eta_BH) / norm_eta_BH * (.Q_w_outg_Normal.Juni / (24 * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Juni)))
                        Primaerenergie_M_Mittel.Juli = (Energietraeger - norm_eta_BH) / norm_eta_BH * (.Q_w_outg_Normal.Juli / (24 * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Juli)))
                        Primaerenergie_M_Mittel.August = (Energietraeger - norm_eta_BH) / norm_eta_BH * (.Q_w_outg_Normal.August / (24 * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.August)))
                        Primaerenergie_M_Mittel.September = (Energietraeger - norm_eta_BH) / norm_eta_BH * (.Q_w_outg_Normal.September / (24 * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.September)))
                        Primaerenergie_M_Mittel.Oktober = (Energietraeger - norm_eta_BH) / norm_eta_BH * (.Q_w_outg_Normal.Oktober / (24 * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Oktober)))
                        Primaerenergie_M_Mittel.November = (Energietraeger - norm_eta_BH) / norm_eta_BH * (.Q_w_outg_Normal.November / (24 * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.November)))
                        Primaerenergie_M_Mittel.Dezember = (Energietraeger - norm_eta_BH) / norm_eta_BH * (.Q_w_outg_Normal.Dezember / (24 * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Dezember)))


                        ' No clamp is applied: if t_w_Pn_day exceeds Nutzungsfaktor, this term and
                        ' the standby parts of Q_w_g and Q_w_g_l become negative. Example with
                        ' Nutzungsfaktor = 14, t = 0.69, Aufwandszahl 0.0064, Q_N = 20, eta 0.953
                        ' and a factor of 1.0: 0.0064 * 20.99 * 13.31, about 1.8.
                        Primaerenergie_W_Mittel.Januar = (Aufwandszahl_Mittel.Januar) * (.Q_N / norm_eta_BH) * (Nutzungsfaktor - (.t_w_Pn_day_Normal.Januar)) * Energietraeger
                        ' This value depends on the month's output only through t_w_Pn_day. With
                        ' the example values, a month fully covered by solar has t = 0 and gives
                        ' 0.0064 * 20.99 * 14, about 1.88 per standby day, against about 1.8 at t
                        ' = 0.69.
                        Primaerenergie_W_Mittel.Februar = (Aufwandszahl_Mittel.Februar) * (.Q_N / norm_eta_BH) * (Nutzungsfaktor - (.t_w_Pn_day_Normal.Februar)) * Energietraeger
                        Primaerenergie_W_Mittel.Maerz = (Aufwandszahl_Mittel.Maerz) * (.Q_N / norm_eta_BH) * (Nutzungsfaktor - (.t_w_Pn_day_Normal.Maerz)) * Energietraeger
                        Primaerenergie_W_Mittel.April = (Aufwandszahl_Mittel.April) * (.Q_N / norm_eta_BH) * (Nutzungsfaktor - (.t_w_Pn_day_Normal.April)) * Energietraeger
                        Primaerenergie_W_Mittel.Mai = (Aufwandszahl_Mittel.Mai) * (.Q_N / norm_eta_BH) * (Nutzungsfaktor - (.t_w_Pn_day_Normal.Mai)) * Energietraeger
                        Primaerenergie_W_Mittel.Juni = (Aufwandszahl_Mittel.Juni) * (.Q_N / norm_eta_BH) * (Nutzungsfaktor - (.t_w_Pn_day_Normal.Juni)) * Energietraeger
                        Primaerenergie_W_Mittel.Juli = (Aufwandszahl_Mittel.Juli) * (.Q_N / norm_eta_BH) * (Nutzungsfaktor - (.t_w_Pn_day_Normal.Juli)) * Energietraeger
                        Primaerenergie_W_Mittel.August = (Aufwandszahl_Mittel.August) * (.Q_N / norm_eta_BH) * (Nutzungsfaktor - (.t_w_Pn_day_Normal.August)) * Energietraeger
                        Primaerenergie_W_Mittel.September = (Aufwandszahl_Mittel.September) * (.Q_N / norm_eta_BH) * (Nutzungsfaktor - (.t_w_Pn_day_Normal.September)) * Energietraeger
                        Primaerenergie_W_Mittel.Oktober = (Aufwandszahl_Mittel.Oktober) * (.Q_N / norm_eta_BH) * (Nutzungsfaktor - (.t_w_Pn_day_Normal.Oktober)) * Energietraeger
                        Primaerenergie_W_Mittel.November = (Aufwandszahl_Mittel.November) * (.Q_N / norm_eta_BH) * (Nutzungsfaktor - (.t_w_Pn_day_Normal.November)) * Energietraeger
                        Primaerenergie_W_Mittel.Dezember = (Aufwandszahl_Mittel.Dezember) * (.Q_N / norm_eta_BH) * (Nutzungsfaktor - (.t_w_Pn_day_Normal.Dezember)) * Energietraeger

                    Case VarNutzung.WE
                        ' The same equations as the Normal branch, fed with the weekend output.
                        Primaerenergie_M_Mittel.Januar = (Energietraeger - norm_eta_BH) / norm_eta_BH * (.Q_w_outg_WE.Januar / (24 * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Januar)))
                        Primaerenergie_M_Mittel.Februar = (Energietraeger - norm_eta_BH) / norm_eta_BH * (.Q_w_outg_WE.Februar / (24 * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Februar)))
                        Primaerenergie_M_Mittel.Maerz = (Energietraeger - norm_eta_BH) / norm_eta_BH * (.Q_w_outg_WE.Maerz / (24 * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Maerz)))
                        Primaerenergie_M_Mittel.April = (Energietraeger - norm_eta_BH) / norm_eta_BH * (.Q_w_outg_WE.April / (24 * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.April)))
                        Primaerenergie_M_Mittel.Mai = (Energietraeger - norm_eta_BH) / norm_eta_BH * (.Q_w_outg_WE.Mai / (24 * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Mai)))
                        Primaerenergie_M_Mittel.Juni = (Energietraeger - norm_eta_BH) / norm_eta_BH * (.Q_w_outg_WE.Juni / (24 * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Juni)))
                        Primaerenergie_M_Mittel.Juli = (Energietraeger - norm_eta_BH) / norm_eta_BH * (.Q_w_outg_WE.Juli / (24 * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Juli)))
                        Primaerenergie_M_Mittel.August = (Energietraeger - norm_eta_BH) / norm_eta_BH * (.Q_w_outg_WE.August / (24 * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.August)))
                        Primaerenergie_M_Mittel.September = (Energietraeger - norm_eta_BH) / norm_eta_BH * (.Q_w_outg_WE.September / (24 * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.September)))
                        Primaerenergie_M_Mittel.Oktober = (Energietraeger - norm_eta_BH) / norm_eta_BH * (.Q_w_outg_WE.Oktober / (24 * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Oktober)))
                        Primaerenergie_M_Mittel.November = (Energietraeger - norm_eta_BH) / norm_eta_BH * (.Q_w_outg_WE.November / (24 * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.November)))
                        Primaerenergie_M_Mittel.Dezember = (Energietraeger - norm_eta_BH) / norm_eta_BH * (.Q_w_outg_WE.Dezember / (24 * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Dezember)))


                        ' Reads t_w_Pn_day_WE. Nutzungsfaktor and Nutzungsgrad_deklariert came
                        ' from the weekend profile and record at the top, so a WE run can differ
                        ' from a Normal run in all three inputs of this product.
                        Primaerenergie_W_Mittel.Januar = (Aufwandszahl_Mittel.Januar) * (.Q_N / norm_eta_BH) * (Nutzungsfaktor - (.t_w_Pn_day_WE.Januar)) * Energietraeger
                        Primaerenergie_W_Mittel.Februar = (Aufwandszahl_Mittel.Februar) * (.Q_N / norm_eta_BH) * (Nutzungsfaktor - (.t_w_Pn_day_WE.Februar)) * Energietraeger
                        Primaerenergie_W_Mittel.Maerz = (Aufwandszahl_Mittel.Maerz) * (.Q_N / norm_eta_BH) * (Nutzungsfaktor - (.t_w_Pn_day_WE.Maerz)) * Energietraeger
                        Primaerenergie_W_Mittel.April = (Aufwandszahl_Mittel.April) * (.Q_N / norm_eta_BH) * (Nutzungsfaktor - (.t_w_Pn_day_WE.April)) * Energietraeger
                        Primaerenergie_W_Mittel.Mai = (Aufwandszahl_Mittel.Mai) * (.Q_N / norm_eta_BH) * (Nutzungsfaktor - (.t_w_Pn_day_WE.Mai)) * Energietraeger
                        Primaerenergie_W_Mittel.Juni = (Aufwandszahl_Mittel.Juni) * (.Q_N / norm_eta_BH) * (Nutzungsfaktor - (.t_w_Pn_day_WE.Juni)) * Energietraeger
                        Primaerenergie_W_Mittel.Juli = (Aufwandszahl_Mittel.Juli) * (.Q_N / norm_eta_BH) * (Nutzungsfaktor - (.t_w_Pn_day_WE.Juli)) * Energietraeger
                        Primaerenergie_W_Mittel.August = (Aufwandszahl_Mittel.August) * (.Q_N / norm_eta_BH) * (Nutzungsfaktor - (.t_w_Pn_day_WE.August)) * Energietraeger
                        Primaerenergie_W_Mittel.September = (Aufwandszahl_Mittel.September) * (.Q_N / norm_eta_BH) * (Nutzungsfaktor - (.t_w_Pn_day_WE.September)) * Energietraeger
                        Primaerenergie_W_Mittel.Oktober = (Aufwandszahl_Mittel.Oktober) * (.Q_N / norm_eta_BH) * (Nutzungsfaktor - (.t_w_Pn_day_WE.Oktober)) * Energietraeger
                        Primaerenergie_W_Mittel.November = (Aufwandszahl_Mittel.November) * (.Q_N / norm_eta_BH) * (Nutzungsfaktor - (.t_w_Pn_day_WE.November)) * Energietraeger
                        Primaerenergie_W_Mittel.Dezember = (Aufwandszahl_Mittel.Dezember) * (.Q_N / norm_eta_BH) * (Nutzungsfaktor - (.t_w_Pn_day_WE.Dezember)) * Energietraeger

                End Select

                Select Case Nutzung

                    Case VarNutzung.Nutz
                        ' The monthly Betriebstage are compared with the mode's days in each month
                        ' below. Any month where they reach or exceed those days gets no standby
                        ' term.
                        Betriebstage = DLL_Zone.Betriebstage_Normal
                    Case VarNutzung.WE
                        ' Weekend runs use their own record. At a share of 0.3 a 31-day month has
                        ' 9.3 mode days, so any Betriebstage_WE value of 10 or more for that month
                        ' leaves no standby term in Q_w_g or Q_w_g_l.
                        Betriebstage = DLL_Zone.Betriebstage_WE

                End Select

                '===================================      Q_w_g_hi_norm  Gl. 59        =========================================================
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Gl. 59: running loss on all mode days plus standby loss only on mode
                        ' days beyond Betriebstage. Max keeps that day count from going negative.
                        ' Example: 0.0284 * 0.69 * 21.7 + 1.8 * Max(21.7 - 15, 0) gives about 0.43
                        ' + 12.1 = 12.5. With Betriebstage = 25 only the 0.43 remains.
                        .Q_w_g_Normal.Januar = Primaerenergie_M_Mittel.Januar * .t_w_Pn_day_Normal.Januar * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Januar) + Primaerenergie_W_Mittel.Januar * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Januar - Betriebstage.Januar, 0)
                        ' If Anzahl_Tage.Februar holds 28, a share of 0.7 gives 19.6 mode days,
                        ' and a Betriebstage.Februar of 15 leaves 4.6 standby days for the
                        ' Primaerenergie_W_Mittel term.
                        .Q_w_g_Normal.Februar = Primaerenergie_M_Mittel.Februar * .t_w_Pn_day_Normal.Februar * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Februar) + Primaerenergie_W_Mittel.Februar * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Februar - Betriebstage.Februar, 0)
                        .Q_w_g_Normal.Maerz = Primaerenergie_M_Mittel.Maerz * .t_w_Pn_day_Normal.Maerz * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Maerz) + Primaerenergie_W_Mittel.Maerz * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Maerz - Betriebstage.Maerz, 0)
                        .Q_w_g_Normal.April = Primaerenergie_M_Mittel.April * .t_w_Pn_day_Normal.April * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.April) + Primaerenergie_W_Mittel.April * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.April - Betriebstage.April, 0)
                        .Q_w_g_Normal.Mai = Primaerenergie_M_Mittel.Mai * .t_w_Pn_day_Normal.Mai * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Mai) + Primaerenergie_W_Mittel.Mai * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Mai - Betriebstage.Mai, 0)
                        ' In a month where solar covers the whole demand, Q_w_outg and t are 0 and
                        ' the first term vanishes. Q_w_g is then pure standby:
                        ' Primaerenergie_W_Mittel times the mode days beyond Betriebstage.
                        .Q_w_g_Normal.Juni = Primaerenergie_M_Mittel.Juni * .t_w_Pn_day_Normal.Juni * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Juni) + Primaerenergie_W_Mittel.Juni * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Juni - Betriebstage.Juni, 0)
                        .Q_w_g_Normal.Juli = Primaerenergie_M_Mittel.Juli * .t_w_Pn_day_Normal.Juli * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Juli) + Primaerenergie_W_Mittel.Juli * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Juli - Betriebstage.Juli, 0)
                        .Q_w_g_Normal.August = Primaerenergie_M_Mittel.August * .t_w_Pn_day_Normal.August * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.August) + Primaerenergie_W_Mittel.August * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.August - Betriebstage.August, 0)
                        .Q_w_g_Normal.September = Primaerenergie_M_Mittel.September * .t_w_Pn_day_Normal.September * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.September) + Primaerenergie_W_Mittel.September * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.September - Betriebstage.September, 0)
                        .Q_w_g_Normal.Oktober = Primaerenergie_M_Mittel.Oktober * .t_w_Pn_day_Normal.Oktober * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Oktober) + Primaerenergie_W_Mittel.Oktober * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Oktober - Betriebstage.Oktober, 0)
                        .Q_w_g_Normal.November = Primaerenergie_M_Mittel.November * .t_w_Pn_day_Normal.November * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.November) + Primaerenergie_W_Mittel.November * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.November - Betriebstage.November, 0)
                        .Q_w_g_Normal.Dezember = Primaerenergie_M_Mittel.Dezember * .t_w_Pn_day_Normal.Dezember * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Dezember) + Primaerenergie_W_Mittel.Dezember * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Dezember - Betriebstage.Dezember, 0)

                    Case VarNutzung.WE
                        ' The same structure as the Normal branch, fed with the weekend values.
                        .Q_w_g_WE.Januar = Primaerenergie_M_Mittel.Januar * .t_w_Pn_day_WE.Januar * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Januar) + Primaerenergie_W_Mittel.Januar * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Januar - Betriebstage.Januar, 0)
                        ' At a 0.3 share and 28 days in Anzahl_Tage.Februar, the weekend mode days
                        ' are 8.4. With Betriebstage.Februar at 0, all 8.4 days carry the standby
                        ' term.
                        .Q_w_g_WE.Februar = Primaerenergie_M_Mittel.Februar * .t_w_Pn_day_WE.Februar * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Februar) + Primaerenergie_W_Mittel.Februar * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Februar - Betriebstage.Februar, 0)
                        .Q_w_g_WE.Maerz = Primaerenergie_M_Mittel.Maerz * .t_w_Pn_day_WE.Maerz * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Maerz) + Primaerenergie_W_Mittel.Maerz * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Maerz - Betriebstage.Maerz, 0)
                        .Q_w_g_WE.April = Primaerenergie_M_Mittel.April * .t_w_Pn_day_WE.April * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.April) + Primaerenergie_W_Mittel.April * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.April - Betriebstage.April, 0)
                        .Q_w_g_WE.Mai = Primaerenergie_M_Mittel.Mai * .t_w_Pn_day_WE.Mai * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Mai) + Primaerenergie_W_Mittel.Mai * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Mai - Betriebstage.Mai, 0)
                        .Q_w_g_WE.Juni = Primaerenergie_M_Mittel.Juni * .t_w_Pn_day_WE.Juni * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Juni) + Primaerenergie_W_Mittel.Juni * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Juni - Betriebstage.Juni, 0)
                        .Q_w_g_WE.Juli = Primaerenergie_M_Mittel.Juli * .t_w_Pn_day_WE.Juli * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Juli) + Primaerenergie_W_Mittel.Juli * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Juli - Betriebstage.Juli, 0)
                        .Q_w_g_WE.August = Primaerenergie_M_Mittel.August * .t_w_Pn_day_WE.August * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.August) + Primaerenergie_W_Mittel.August * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.August - Betriebstage.August, 0)
                        .Q_w_g_WE.September = Primaerenergie_M_Mittel.September * .t_w_Pn_day_WE.September * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.September) + Primaerenergie_W_Mittel.September * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.September - Betriebstage.September, 0)
                        .Q_w_g_WE.Oktober = Primaerenergie_M_Mittel.Oktober * .t_w_Pn_day_WE.Oktober * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Oktober) + Primaerenergie_W_Mittel.Oktober * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Oktober - Betriebstage.Oktober, 0)
                        .Q_w_g_WE.November = Primaerenergie_M_Mittel.November * .t_w_Pn_day_WE.November * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.November) + Primaerenergie_W_Mittel.November * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.November - Betriebstage.November, 0)
                        .Q_w_g_WE.Dezember = Primaerenergie_M_Mittel.Dezember * .t_w_Pn_day_WE.Dezember * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Dezember) + Primaerenergie_W_Mittel.Dezember * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Dezember - Betriebstage.Dezember, 0)

                End Select

                ' Gl. 55 und Bemerkung in Gleichung 60,61

                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Only a positive Erzeuger_Zone gets this loss. Zero or negative values
                        ' get the record returned by Nullnummer(0) for all twelve months.
                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Zone > 0 Then
                            ' The same day split as Gl. 59, but scaled by Nutzungszeit_Mittel and
                            ' without the energy carrier factor. Example: 0.75 * 0.0064 * 20.99 *
                            ' (13.31 * 6.7 + 0.69 * 21.7), about 0.101 * 104.2 = 10.6.
                            .Q_w_g_l_Normal.Januar = Nutzungszeit_Mittel.Januar * .Q_N / norm_eta_BH * ((Nutzungsfaktor - .t_w_Pn_day_Normal.Januar) * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Januar - Betriebstage.Januar, 0) + .t_w_Pn_day_Normal.Januar * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Januar))
                            ' Q_N * t * d equals Q_w_outg, so the running part here reduces to
                            ' Nutzungszeit_Mittel * Q_w_outg / norm_eta_BH. Example: 0.0048 * 300
                            ' / 0.953, about 1.51, which matches the 0.69 * 21.7 share of the
                            ' worked example.
                            .Q_w_g_l_Normal.Februar = Nutzungszeit_Mittel.Februar * .Q_N / norm_eta_BH * ((Nutzungsfaktor - .t_w_Pn_day_Normal.Februar) * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Februar - Betriebstage.Februar, 0) + .t_w_Pn_day_Normal.Februar * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Februar))
                            .Q_w_g_l_Normal.Maerz = Nutzungszeit_Mittel.Maerz * .Q_N / norm_eta_BH * ((Nutzungsfaktor - .t_w_Pn_day_Normal.Maerz) * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Maerz - Betriebstage.Maerz, 0) + .t_w_Pn_day_Normal.Maerz * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Maerz))
                            ' Unlike Q_w_g, this loss has no energy carrier factor and no (factor
                            ' - eta) term. Two generators that differ only in
                            ' Erzeuger_Energietraeger get the same Q_w_g_l.
                            .Q_w_g_l_Normal.April = Nutzungszeit_Mittel.April * .Q_N / norm_eta_BH * ((Nutzungsfaktor - .t_w_Pn_day_Normal.April) * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.April - Betriebstage.April, 0) + .t_w_Pn_day_Normal.April * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.April))
                            .Q_w_g_l_Normal.Mai = Nutzungszeit_Mittel.Mai * .Q_N / norm_eta_BH * ((Nutzungsfaktor - .t_w_Pn_day_Normal.Mai) * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Mai - Betriebstage.Mai, 0) + .t_w_Pn_day_Normal.Mai * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Mai))
                            ' In a month where solar covers the whole demand, t is 0. Only
                            ' Nutzungszeit_Mittel * Q_N / norm_eta_BH * Nutzungsfaktor times the
                            ' days beyond Betriebstage is left.
                            .Q_w_g_l_Normal.Juni = Nutzungszeit_Mittel.Juni * .Q_N / norm_eta_BH * ((Nutzungsfaktor - .t_w_Pn_day_Normal.Juni) * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Juni - Betriebstage.Juni, 0) + .t_w_Pn_day_Normal.Juni * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Juni))
                            .Q_w_g_l_Normal.Juli = Nutzungszeit_Mittel.Juli * .Q_N / norm_eta_BH * ((Nutzungsfaktor - .t_w_Pn_day_Normal.Juli) * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Juli - Betriebstage.Juli, 0) + .t_w_Pn_day_Normal.Juli * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Juli))
                            .Q_w_g_l_Normal.August = Nutzungszeit_Mittel.August * .Q_N / norm_eta_BH * ((Nutzungsfaktor - .t_w_Pn_day_Normal.August) * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.August - Betriebstage.August, 0) + .t_w_Pn_day_Normal.August * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.August))
                            .Q_w_g_l_Normal.September = Nutzungszeit_Mittel.September * .Q_N / norm_eta_BH * ((Nutzungsfaktor - .t_w_Pn_day_Normal.September) * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.September - Betriebstage.September, 0) + .t_w_Pn_day_Normal.September * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.September))
                            .Q_w_g_l_Normal.Oktober = Nutzungszeit_Mittel.Oktober * .Q_N / norm_eta_BH * ((Nutzungsfaktor - .t_w_Pn_day_Normal.Oktober) * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Oktober - Betriebstage.Oktober, 0) + .t_w_Pn_day_Normal.Oktober * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Oktober))
                            .Q_w_g_l_Normal.November = Nutzungszeit_Mittel.November * .Q_N / norm_eta_BH * ((Nutzungsfaktor - .t_w_Pn_day_Normal.November) * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.November - Betriebstage.November, 0) + .t_w_Pn_day_Normal.November * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.November))
                            .Q_w_g_l_Normal.Dezember = Nutzungszeit_Mittel.Dezember * .Q_N / norm_eta_BH * ((Nutzungsfaktor - .t_w_Pn_day_Normal.Dezember) * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Dezember - Betriebstage.Dezember, 0) + .t_w_Pn_day_Normal.Dezember * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Dezember))
                        Else
                            ' Replaces the whole Normal record in one assignment, so all twelve
                            ' months take the values returned by Nullnummer(0).
                            .Q_w_g_l_Normal = Nullnummer(0)
                        End If
                    Case VarNutzung.WE
                        ' The same split and condition as the Normal branch, fed with the weekend
                        ' values.
                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Zone > 0 Then
                            ' Uses t_w_Pn_day_WE and Betriebstage_WE. Nutzungszeit_Mittel was
                            ' built from this call's weekend Nutzungsgrad_deklariert, so every
                            ' input here belongs to the weekend run.
                            .Q_w_g_l_WE.Januar = Nutzungszeit_Mittel.Januar * .Q_N / norm_eta_BH * ((Nutzungsfaktor - .t_w_Pn_day_WE.Januar) * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Januar - Betriebstage.Januar, 0) + .t_w_Pn_day_WE.Januar * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Januar))
                            .Q_w_g_l_WE.Februar = Nutzungszeit_Mittel.Februar * .Q_N / norm_eta_BH * ((Nutzungsfaktor - .t_w_Pn_day_WE.Februar) * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Februar - Betriebstage.Februar, 0) + .t_w_Pn_day_WE.Februar * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Februar))
                            .Q_w_g_l_WE.Maerz = Nutzungszeit_Mittel.Maerz * .Q_N / norm_eta_BH * ((Nutzungsfaktor - .t_w_Pn_day_WE.Maerz) * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Maerz - Betriebstage.Maerz, 0) + .t_w_Pn_day_WE.Maerz * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Maerz))
                            .Q_w_g_l_WE.April = Nutzungszeit_Mittel.April * .Q_N / norm_eta_BH * ((Nutzungsfaktor - .t_w_Pn_day_WE.April) * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.April - Betriebstage.April, 0) + .t_w_Pn_day_WE.April * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.April))
                            .Q_w_g_l_WE.Mai = Nutzungszeit_Mittel.Mai * .Q_N / norm_eta_BH * ((Nutzungsfaktor - .t_w_Pn_day_WE.Mai) * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Mai - Betriebstage.Mai, 0) + .t_w_Pn_day_WE.Mai * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Mai))
                            .Q_w_g_l_WE.Juni = Nutzungszeit_Mittel.Juni * .Q_N / norm_eta_BH * ((Nutzungsfaktor - .t_w_Pn_day_WE.Juni) * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Juni - Betriebstage.Juni, 0) + .t_w_Pn_day_WE.Juni * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Juni))
                            .Q_w_g_l_WE.Juli = Nutzungszeit_Mittel.Juli * .Q_N / norm_eta_BH * ((Nutzungsfaktor - .t_w_Pn_day_WE.Juli) * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Juli - Betriebstage.Juli, 0) + .t_w_Pn_day_WE.Juli * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Juli))
                            .Q_w_g_l_WE.August = Nutzungszeit_Mittel.August * .Q_N / norm_eta_BH * ((Nutzungsfaktor - .t_w_Pn_day_WE.August) * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.August - Betriebstage.August, 0) + .t_w_Pn_day_WE.August * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.August))
                            .Q_w_g_l_WE.September = Nutzungszeit_Mittel.September * .Q_N / norm_eta_BH * ((Nutzungsfaktor - .t_w_Pn_day_WE.September) * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.September - Betriebstage.September, 0) + .t_w_Pn_day_WE.September * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.September))
                            .Q_w_g_l_WE.Oktober = Nutzungszeit_Mittel.Oktober * .Q_N / norm_eta_BH * ((Nutzungsfaktor - .t_w_Pn_day_WE.Oktober) * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Oktober - Betriebstage.Oktober, 0) + .t_w_Pn_day_WE.Oktober * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Oktober))
                            .Q_w_g_l_WE.November = Nutzungszeit_Mittel.November * .Q_N / norm_eta_BH * ((Nutzungsfaktor - .t_w_Pn_day_WE.November) * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.November - Betriebstage.November, 0) + .t_w_Pn_day_WE.November * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.November))
                            .Q_w_g_l_WE.Dezember = Nutzungszeit_Mittel.Dezember * .Q_N / norm_eta_BH * ((Nutzungsfaktor - .t_w_Pn_day_WE.Dezember) * Max(Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Dezember - Betriebstage.Dezember, 0) + .t_w_Pn_day_WE.Dezember * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Dezember))
                        Else
                            ' Replaces the whole weekend record in one assignment, as in the
                            ' Normal branch.
                            .Q_w_g_l_WE = Nullnummer(0)
                        End If
                End Select
                ' Gl  57, 58
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Gl. 57 and 58: P_circ_w during the t_w_Pn_day hours of each day, plus
                        ' P_saux for the remaining 24 - t hours on days beyond Betriebstage.
                        ' Example: 0.19 * 0.69 * 21.7 + 0.015 * 23.31 * Max(31 - 15, 0), about 2.8 +
                        ' 5.6 = 8.4.
                        .Q_w_g_aux_Normal.Januar = P_circ_w * .t_w_Pn_day_Normal.Januar * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Januar) + P_saux * (24 - .t_w_Pn_day_Normal.Januar) * Max(Konstante.Anzahl_Tage.Januar - Betriebstage.Januar, 0)
                        ' t * d equals Q_w_outg / Q_N, so the first term reduces to P_circ_w *
                        ' Q_w_outg / Q_N. Example: 0.19 * 300 / 20, about 2.85. It is 0 in any
                        ' month whose output was clamped to 0.
                        .Q_w_g_aux_Normal.Februar = P_circ_w * .t_w_Pn_day_Normal.Februar * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Februar) + P_saux * (24 - .t_w_Pn_day_Normal.Februar) * Max(Konstante.Anzahl_Tage.Februar - Betriebstage.Februar, 0)
                        .Q_w_g_aux_Normal.Maerz = P_circ_w * .t_w_Pn_day_Normal.Maerz * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Maerz) + P_saux * (24 - .t_w_Pn_day_Normal.Maerz) * Max(Konstante.Anzahl_Tage.Maerz - Betriebstage.Maerz, 0)
                        ' The standby hours 24 - t are counted per day. A t_w_Pn_day above 24,
                        ' which needs Q_w_outg above 24 * Q_N per mode day, would turn the standby
                        ' term negative.
                        .Q_w_g_aux_Normal.April = P_circ_w * .t_w_Pn_day_Normal.April * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.April) + P_saux * (24 - .t_w_Pn_day_Normal.April) * Max(Konstante.Anzahl_Tage.April - Betriebstage.April, 0)
                        .Q_w_g_aux_Normal.Mai = P_circ_w * .t_w_Pn_day_Normal.Mai * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Mai) + P_saux * (24 - .t_w_Pn_day_Normal.Mai) * Max(Konstante.Anzahl_Tage.Mai - Betriebstage.Mai, 0)
                        ' If Anzahl_Tage.Juni holds 30 and Betriebstage.Juni is 30 or more, the
                        ' standby term is 0 and only the circulation term remains.
                        .Q_w_g_aux_Normal.Juni = P_circ_w * .t_w_Pn_day_Normal.Juni * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Juni) + P_saux * (24 - .t_w_Pn_day_Normal.Juni) * Max(Konstante.Anzahl_Tage.Juni - Betriebstage.Juni, 0)
                        .Q_w_g_aux_Normal.Juli = P_circ_w * .t_w_Pn_day_Normal.Juli * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Juli) + P_saux * (24 - .t_w_Pn_day_Normal.Juli) * Max(Konstante.Anzahl_Tage.Juli - Betriebstage.Juli, 0)
                        .Q_w_g_aux_Normal.August = P_circ_w * .t_w_Pn_day_Normal.August * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.August) + P_saux * (24 - .t_w_Pn_day_Normal.August) * Max(Konstante.Anzahl_Tage.August - Betriebstage.August, 0)
                        .Q_w_g_aux_Normal.September = P_circ_w * .t_w_Pn_day_Normal.September * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.September) + P_saux * (24 - .t_w_Pn_day_Normal.September) * Max(Konstante.Anzahl_Tage.September - Betriebstage.September, 0)
                        ' P_saux is 0.015 or 0.02 for every listed type. With t near 0 the standby
                        ' term is therefore about 0.36 or 0.48 per standby day.
                        .Q_w_g_aux_Normal.Oktober = P_circ_w * .t_w_Pn_day_Normal.Oktober * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Oktober) + P_saux * (24 - .t_w_Pn_day_Normal.Oktober) * Max(Konstante.Anzahl_Tage.Oktober - Betriebstage.Oktober, 0)
                        .Q_w_g_aux_Normal.November = P_circ_w * .t_w_Pn_day_Normal.November * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.November) + P_saux * (24 - .t_w_Pn_day_Normal.November) * Max(Konstante.Anzahl_Tage.November - Betriebstage.November, 0)
                        .Q_w_g_aux_Normal.Dezember = P_circ_w * .t_w_Pn_day_Normal.Dezember * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Dezember) + P_saux * (24 - .t_w_Pn_day_Normal.Dezember) * Max(Konstante.Anzahl_Tage.Dezember - Betriebstage.Dezember, 0)

                    Case VarNutzung.WE
                        ' The P_circ_w term counts only the days of this mode. The P_saux term
                        ' uses whole month days minus Betriebstage, clamped at 0.
                        .Q_w_g_aux_WE.Januar = P_circ_w * .t_w_Pn_day_WE.Januar * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Januar) + P_saux * (24 - .t_w_Pn_day_WE.Januar) * Max(Konstante.Anzahl_Tage.Januar - Betriebstage.Januar, 0)
                        ' Example with a 0.3 share, 28 days in Anzahl_Tage.Februar,
                        ' Betriebstage.Februar = 20, t = 0.65, P_circ_w = 0.19 and P_saux = 0.015.
                        ' The result is 0.19 * 0.65 * 8.4 + 0.015 * 23.35 * 8, about 1.04 + 2.80 =
                        ' 3.84.
                        .Q_w_g_aux_WE.Februar = P_circ_w * .t_w_Pn_day_WE.Februar * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Februar) + P_saux * (24 - .t_w_Pn_day_WE.Februar) * Max(Konstante.Anzahl_Tage.Februar - Betriebstage.Februar, 0)
                        .Q_w_g_aux_WE.Maerz = P_circ_w * .t_w_Pn_day_WE.Maerz * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Maerz) + P_saux * (24 - .t_w_Pn_day_WE.Maerz) * Max(Konstante.Anzahl_Tage.Maerz - Betriebstage.Maerz, 0)
                        .Q_w_g_aux_WE.April = P_circ_w * .t_w_Pn_day_WE.April * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.April) + P_saux * (24 - .t_w_Pn_day_WE.April) * Max(Konstante.Anzahl_Tage.April - Betriebstage.April, 0)
                        .Q_w_g_aux_WE.Mai = P_circ_w * .t_w_Pn_day_WE.Mai * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Mai) + P_saux * (24 - .t_w_Pn_day_WE.Mai) * Max(Konstante.Anzahl_Tage.Mai - Betriebstage.Mai, 0)
                        .Q_w_g_aux_WE.Juni = P_circ_w * .t_w_Pn_day_WE.Juni * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Juni) + P_saux * (24 - .t_w_Pn_day_WE.Juni) * Max(Konstante.Anzahl_Tage.Juni - Betriebstage.Juni, 0)
                        .Q_w_g_aux_WE.Juli = P_circ_w * .t_w_Pn_day_WE.Juli * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Juli) + P_saux * (24 - .t_w_Pn_day_WE.Juli) * Max(Konstante.Anzahl_Tage.Juli - Betriebstage.Juli, 0)
                        .Q_w_g_aux_WE.August = P_circ_w * .t_w_Pn_day_WE.August * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.August) + P_saux * (24 - .t_w_Pn_day_WE.August) * Max(Konstante.Anzahl_Tage.August - Betriebstage.August, 0)
                        .Q_w_g_aux_WE.September = P_circ_w * .t_w_Pn_day_WE.September * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.September) + P_saux * (24 - .t_w_Pn_day_WE.September) * Max(Konstante.Anzahl_Tage.September - Betriebstage.September, 0)
                        .Q_w_g_aux_WE.Oktober = P_circ_w * .t_w_Pn_day_WE.Oktober * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Oktober) + P_saux * (24 - .t_w_Pn_day_WE.Oktober) * Max(Konstante.Anzahl_Tage.Oktober - Betriebstage.Oktober, 0)
                        .Q_w_g_aux_WE.November = P_circ_w * .t_w_Pn_day_WE.November * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.November) + P_saux * (24 - .t_w_Pn_day_WE.November) * Max(Konstante.Anzahl_Tage.November - Betriebstage.November, 0)
                        .Q_w_g_aux_WE.Dezember = P_circ_w * .t_w_Pn_day_WE.Dezember * (Nutzung_Zeitprozent / 365 * Konstante.Anzahl_Tage.Dezember) + P_saux * (24 - .t_w_Pn_day_WE.Dezember) * Max(Konstante.Anzahl_Tage.Dezember - Betriebstage.Dezember, 0)

                End Select

            End With

        Catch ex As Exception
            ' Single division by zero gives Infinity or NaN and does not throw. Log10 and ^ on
            ' zero or negative Q_N behave the same way. None of these cases reach this handler;
            ' they go into the results without any message.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub


End Class
