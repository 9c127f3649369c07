Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_5_2018

    ''' <summary>
    ''' Computes this month-by-month for one system, DLL_Anlagennummer, and one use, Nutzung.
    ''' Results go to the three loss series of that use: generator loss Q_h_g, the share of it
    ''' released into the zone Q_h_g_l, and auxiliary energy Q_h_g_aux. Only VarNutzung.Nutz and
    ''' VarNutzung.WE are handled. The zone's Erzeuger_Typ must be one of the listed cases. Every
    ''' later formula depends on the parameters chosen there.
    ''' </summary>
    Public Sub Berechnung_Heizung_Brennstoffgespeiste_Systeme(ByVal Nutzung As VarNutzung)
        ' Wraps the whole calculation, and the Catch at the end rethrows, so any failure reaches
        ' the caller. Writes done before a failure stay in place: the solar-reduced output series
        ' of the chosen use and, for types 12, 21, 22, 24, 25 and 39, the rewritten Erzeuger_Typ.
        ' The three result series are assigned only after all twelve months are computed, so they
        ' keep their earlier values when a step throws.
        Try
            ' Dotted names such as .Q_N and .V_HK_m_g_Normal belong to DLL_Zone_Ergebnisse. Q_N is
            ' the nominal output that every size-dependent formula below is built on. It must be
            ' positive: Log10 of 0 is negative infinity and of a negative value NaN, and 0 raised
            ' to a negative b_3 is infinity.
            With DLL_Zone_Ergebnisse
                '-----------------------------------------------------------------------------------------------------------------
                'Bemerkung: 
                'Formelapparat:           keiner aus der DIN V 18599
                'Seite:                   keine Angabe auf der Seite y
                '-----------------------------------------------------------------------------------------------------------------

                'Variablendeklaration
                Dim v_i_Erzeuger_Function As VarErgebnisse                                          'Temperatur des Erzeugers
                Dim V_RL As VarErgebnisse
                Dim t_h_N_Normal As Single
                Dim Tw_Anteil As VarErgebnisse
                ' Every result month is gated on the sign of this series, and its size over days
                ' and net hours sets the load ratio. For any Nutzung other than Nutz or WE it is
                ' never assigned.
                Dim Q_P_h As VarErgebnisse
                Dim a_1 As Single                                                                   'Kenngröße a
                ' b_1 lies between 0.5 and 2 in every case, so nominal-load efficiency rises with
                ' size. Each tenfold step in Q_N adds b_1 percentage points to d_fHS, and a Q_N
                ' below 1 makes the log negative and pulls d_fHS below a_1 percent.
                Dim b_1 As Single                                                                   'Kenngröße b
                Dim a_2 As Single                                                                   'Kenngröße a
                ' b_2 is 0.8, 1, 1.5 or 3. Types 30 to 44 pair b_2 of 3 with b_1 of 2, so for them
                ' fHS gains one point on d_fHS with each tenfold step in Q_N.
                Dim b_2 As Single                                                                   'Kenngröße b
                Dim a_3 As Single                                                                   'Kenngröße a
                ' b_3 is 0 or negative in every case, so f_HS_hil never rises with size. With 0 it
                ' is a flat a_3 percent.
                Dim b_3 As Single                                                                   'Kenngröße b
                ' a_4 is 0, 15 or 40. With 0 the full-load auxiliary power comes only from b_4 ×
                ' Q_N ^ a_NT; otherwise a_4 is a fixed base added before the division by 1000.
                Dim a_4 As Single                                                                   'Kenngröße a
                Dim b_4 As Single                                                                   'Kenngröße b
                ' Exponent on Q_N in f_HS: 0.48, 1 or 0. With 0, Q_N ^ 0 is 1 and f_HS no longer
                ' depends on size, as for types 42 to 44.
                Dim a_NT As Single                                                                  'Kenngröße
                Dim b_5 As Single                                                                   'Kenngröße b
                Dim c_W As Single                                                                   'Kenngröße c
                Dim a_W As Single                                                                   'Kenngröße a
                Dim b_W As Single                                                                   'Kenngröße b
                Dim a_1_RL As Single                                                                'Kenngröße a
                Dim b_1_RL As Single                                                                'Kenngröße b
                ' Holds "BW", "NT", "S" or "FS" after the type select. The exhaust selects compare
                ' it with these literals, so a new type must use one of them to get slopes,
                ' reference temperatures and a standby branch.
                Dim Abgaskaminsystem As String                                                      'Abgassystem des Kessels
                Dim Regulieregung As Boolean                                                        'Kesselregulierung
                ' True when gleicher_Erzeuger_wie_Trinkwarmwasser is above 0. It is read only in
                ' the Wandhung check; the Tw_Anteil step tests the zone field again directly.
                Dim Bereich_5 As Boolean
                Dim Brennstoff As Boolean
                Dim Wandhung As Boolean
                ' Slope of the temperature correction of nominal-load efficiency against v_a_s. It
                ' stays 0 unless an exhaust branch sets it, which includes "BW" with an unlisted
                ' carrier code.
                Dim a_NT_Daten As Single                                                            'Kenngröße a
                ' Slope of the temperature correction of part-load efficiency against v_i_Boiler,
                ' set by the same exhaust branches.
                Dim b_NT_Daten As Single                                                            'Kenngröße b
                Dim v_a_s As Single
                Dim v_i_Boiler As Single
                ' Must stay strictly between 0 and 1: the lower interpolation piece divides by it
                ' and the upper one by 1 − LKg_W. It also scales Q_N in the part-load loss
                ' Q_P_Kg_L.
                Dim LKg_W As Single
                Dim f_HS As Single
                Dim f_HS_L As Single
                Dim f_HS_B As Single
                Dim f_HS_hil As Single
                Dim d_fHS As Single
                Dim fHS As Single
                Dim Norm_Primärenergiefaktor As Single
                Dim V_RL_Normal As VarErgebnisse
                Dim V_h_aRL_T_Normal As VarErgebnisse
                ' Monthly standby loss factor. The exhaust select fills only its twelve months,
                ' and both Q_P_hs and v_i_Erzeuger_FT_Anteil are derived from it.
                Dim v_i_Erzeuger_FT As VarErgebnisse
                Dim v_i_Erzeuger_FT_Anteil As VarErgebnisse
                ' Mean load per operating hour of each month. Dividing it by Q_N gives plf_h_rB.
                Dim d_V_h As VarErgebnisse
                ' Monthly load ratio. After the cap it is at most 1, and only values above 0 lead
                ' to generator loss and running auxiliary power.
                Dim plf_h_rB As VarErgebnisse
                ' Loss rate at zero load, the left end of the lower interpolation piece. Like
                ' Q_P_Kg_L and Q_P_Kg_N, it carries no hours until the interpolation multiplies by
                ' them.
                Dim Q_P_hs As VarErgebnisse
                ' Part-load efficiency per month after the exhaust-specific temperature
                ' correction. It is the denominator of Q_P_Kg_L.
                Dim F_WW_Heizung As VarErgebnisse
                ' Loss rate at the 0.3 point. It is both the right end of the lower piece and the
                ' left end of the upper piece, which is why the two pieces meet.
                Dim Q_P_Kg_L As VarErgebnisse
                ' Nominal-load efficiency per month after the a_NT_Daten correction. It is the
                ' denominator of Q_P_Kg_N.
                Dim F_WW_Heizung_L As VarErgebnisse
                ' Loss rate at full load, the right end of the upper interpolation piece.
                Dim Q_P_Kg_N As VarErgebnisse
                ' Loss per operating day: the interpolated rate times the net daily hours. It is
                ' multiplied by d_h_rB to give the month's generator loss.
                Dim Q_P_Kg As VarErgebnisse
                ' Running auxiliary power per month, interpolated on the same breakpoint as the
                ' loss. Its hours are applied only in the auxiliary-energy step, and months with
                ' no positive load ratio keep 0.
                Dim P_aux_g As VarErgebnisse
                ' The three result series are built here and assigned to the use's fields in one
                ' step at the end. A failure earlier leaves the stored results of both uses as
                ' they were.
                Dim Q_h_g_Ergebnis As VarErgebnisse
                Dim Q_h_g_l_Ergebnis As VarErgebnisse
                Dim Q_h_g_aux_Ergebnis As VarErgebnisse
                Dim f_Aufstellung As Single
                Dim v_i_Erzeuger_FB As Single

                'Eingabe immer in Watt
                t_h_N_Normal = DLL_Zone.Q_h_max.Januar / 1000

                'Auswahlen nummerla

                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Each use reads its own temperature series. Nutz reads the Normal fields
                        ' and WE reads the WE fields, and the two are never mixed within one call.
                        v_i_Erzeuger_Function = DLL_v_i_Erzeuger_Normal
                        V_RL = .V_HK_m_g_Normal
                    ' Any other VarNutzung value matches none of these cases, nor the later
                    ' selects on Nutzung. Q_P_h and the temperature series then stay unassigned,
                    ' and no result series is written at the end.
                    Case VarNutzung.WE
                        v_i_Erzeuger_Function = DLL_v_i_Erzeuger_WE
                        V_RL = .V_HK_m_g_WE
                End Select
                ' A generator outside any zone takes its surrounding temperatures from
                ' Tabelle_20_unbeheizt instead of the use-specific series. Its losses are then not
                ' credited to the zone: Q_h_g_l_Ergebnis is taken from Nullnummer(0) at the end.
                If DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Zone = 0 Then
                    ' This must follow the use select, because it replaces what that select chose.
                    ' Moved above it, the use series would win.
                    v_i_Erzeuger_Function = Tabelle_20_unbeheizt()
                End If

                'Abfragen

                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ

                    ' Each case fills one parameter set. a_1/b_1 feed d_fHS, a_2/b_2 feed fHS and
                    ' a_3/b_3 feed f_HS_hil. a_4/b_4/a_NT feed f_HS, b_5/c_W/a_W feed f_HS_L and
                    ' b_W/a_1_RL/b_1_RL feed f_HS_B. Abgaskaminsystem picks the branch in the
                    ' three exhaust-system selects further down. Brennstoff picks f_Aufstellung,
                    ' and Regulieregung lets f_HS_B be switched off. A type with no case leaves
                    ' every parameter at 0 and Abgaskaminsystem at Nothing. Then d_fHS is 0 and no
                    ' exhaust branch applies.
                    Case 1
                        ' Types 1 to 4 share the "BW" branch and every auxiliary-power parameter.
                        ' They differ only in a_1 and a_2 and, for type 4, in a_3 and b_3.
                        a_1 = 89
                        b_1 = 1
                        a_2 = 95
                        b_2 = 1
                        a_3 = 7
                        b_3 = -0.37
                        a_4 = 0
                        b_4 = 45
                        a_NT = 0.48
                        b_5 = 0
                        c_W = 15
                        a_W = 0.48
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "BW"
                        Brennstoff = False
                        Regulieregung = False
                        Wandhung = False

                    ' At Q_N 20: d_fHS = (91 + 1.301) / 100 ≈ 0.923 and fHS = (97.5 + 1.301) / 100
                    ' ≈ 0.988, 2 and 2.5 points above type 1.
                    Case 2
                        a_1 = 91
                        b_1 = 1
                        a_2 = 97.5
                        b_2 = 1
                        a_3 = 7
                        b_3 = -0.37
                        a_4 = 0
                        b_4 = 45
                        a_NT = 0.48
                        b_5 = 0
                        c_W = 15
                        a_W = 0.48
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "BW"
                        Brennstoff = False
                        Regulieregung = False
                        Wandhung = False

                    ' At Q_N 20: d_fHS ≈ 0.933 and fHS ≈ 0.993. The standby and auxiliary sets
                    ' match types 1 and 2.
                    Case 3
                        a_1 = 92
                        b_1 = 1
                        a_2 = 98
                        b_2 = 1
                        a_3 = 7
                        b_3 = -0.37
                        a_4 = 0
                        b_4 = 45
                        a_NT = 0.48
                        b_5 = 0
                        c_W = 15
                        a_W = 0.48
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "BW"
                        Brennstoff = False
                        Regulieregung = False
                        Wandhung = False

                    ' The standby pair is 4 and −0.4. At Q_N 20, 20 ^ −0.4 ≈ 0.302, so f_HS_hil ≈
                    ' 4 × 0.302 / 100 ≈ 0.0121, about half of type 1. With a_2 of 103, fHS ≈ 1.043
                    ' at Q_N 20.
                    Case 4
                        a_1 = 94
                        b_1 = 1
                        a_2 = 103
                        b_2 = 1
                        a_3 = 4
                        b_3 = -0.4
                        a_4 = 0
                        b_4 = 45
                        a_NT = 0.48
                        b_5 = 0
                        c_W = 15
                        a_W = 0.48
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "BW"
                        Brennstoff = False
                        Regulieregung = False
                        Wandhung = False

                    ' Types 5 and 6 combine the "NT" branch with the auxiliary set also used by
                    ' types 30 to 32. At Q_N 20: f_HS = (40 + 0.35 × 20) / 1000 = 0.047, f_HS_L =
                    ' (20 + 0.1 × 20) / 1000 = 0.022 and f_HS_B = 15 / 1000 = 0.015.
                    Case 5
                        a_1 = 85.5
                        b_1 = 1.5
                        a_2 = 86
                        b_2 = 1.5
                        a_3 = 6
                        b_3 = -0.32
                        a_4 = 40
                        b_4 = 0.35
                        a_NT = 1
                        b_5 = 20
                        c_W = 0.1
                        a_W = 1
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "NT"
                        ' Brennstoff True (types 5, 6 and 30 to 32) lowers f_Aufstellung from 0.75
                        ' to 0.5. Only half of the standby loss then counts as released into the
                        ' zone.
                        Brennstoff = True
                        Regulieregung = False
                        Wandhung = False

                    ' Same auxiliary set as type 5 but higher efficiencies: at Q_N 20, d_fHS =
                    ' (88.5 + 1.5 × 1.301) / 100 ≈ 0.905 and fHS ≈ 0.910. The standby pair 4.5 and
                    ' −0.4 gives f_HS_hil ≈ 0.0136.
                    Case 6
                        a_1 = 88.5
                        b_1 = 1.5
                        a_2 = 89
                        b_2 = 1.5
                        a_3 = 4.5
                        b_3 = -0.4
                        a_4 = 40
                        b_4 = 0.35
                        a_NT = 1
                        b_5 = 20
                        c_W = 0.1
                        a_W = 1
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "NT"
                        Brennstoff = True
                        Regulieregung = False
                        Wandhung = False

                    ' Types 7 to 10 use the "NT" branch with the type 1 auxiliary set. Here a_2 is
                    ' below a_1: at Q_N 20, d_fHS ≈ 0.860 but fHS ≈ 0.840, so the part-load
                    ' efficiency sits under the nominal one.
                    Case 7
                        a_1 = 84
                        b_1 = 1.5
                        a_2 = 82
                        b_2 = 1.5
                        a_3 = 7
                        b_3 = -0.37
                        a_4 = 0
                        b_4 = 45
                        a_NT = 0.48
                        b_5 = 0
                        c_W = 15
                        a_W = 0.48
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "NT"
                        Brennstoff = False
                        Regulieregung = False
                        Wandhung = False

                    ' a_1 and a_2 are equal and have equal slopes, so d_fHS and fHS coincide for
                    ' every Q_N, at about 0.880 for Q_N 20.
                    Case 8
                        a_1 = 86
                        b_1 = 1.5
                        a_2 = 86
                        b_2 = 1.5
                        a_3 = 7
                        b_3 = -0.37
                        a_4 = 0
                        b_4 = 45
                        a_NT = 0.48
                        b_5 = 0
                        c_W = 15
                        a_W = 0.48
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "NT"
                        Brennstoff = False
                        Regulieregung = False
                        Wandhung = False

                    ' The standby pair 4.25 and −0.4 gives f_HS_hil ≈ 4.25 × 0.302 / 100 ≈ 0.0128
                    ' at Q_N 20. The efficiency parameters match type 6.
                    Case 9
                        a_1 = 88.5
                        b_1 = 1.5
                        a_2 = 89
                        b_2 = 1.5
                        a_3 = 4.25
                        b_3 = -0.4
                        a_4 = 0
                        b_4 = 45
                        a_NT = 0.48
                        b_5 = 0
                        c_W = 15
                        a_W = 0.48
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "NT"
                        Brennstoff = False
                        Regulieregung = False
                        Wandhung = False

                    ' At Q_N 20: d_fHS ≈ 0.880 and fHS ≈ 0.870. The standby and auxiliary sets
                    ' match type 7.
                    Case 10
                        a_1 = 86
                        b_1 = 1.5
                        a_2 = 85
                        b_2 = 1.5
                        a_3 = 7
                        b_3 = -0.37
                        a_4 = 0
                        b_4 = 45
                        a_NT = 0.48
                        b_5 = 0
                        c_W = 15
                        a_W = 0.48
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "NT"
                        Brennstoff = False
                        Regulieregung = False
                        Wandhung = False

                    ' Type 12 is rewritten to 11 in the zone's data before the parameters are set.
                    ' The write persists after this call, so any later read of Erzeuger_Typ sees
                    ' 11, and a repeated call lands here again through the 11 label.
                    Case 11, 12
                        'Heiztechnik Gaesamt ist ein Brennwerttherme
                        DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ = 11

                        ' The parameter set equals type 8 in every field, including the "NT"
                        ' branch.
                        a_1 = 86
                        b_1 = 1.5
                        a_2 = 86
                        b_2 = 1.5
                        a_3 = 7
                        b_3 = -0.37
                        a_4 = 0
                        b_4 = 45
                        a_NT = 0.48
                        b_5 = 0
                        c_W = 15
                        a_W = 0.48
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "NT"
                        Brennstoff = False
                        Regulieregung = False
                        Wandhung = False

                    ' Types 13 to 16 set b_3 to 0, so Q_N ^ 0 is 1 and the standby loss is a flat
                    ' a_3 percent: 0.022 here for any size.
                    Case 13
                        a_1 = 86
                        b_1 = 1.5
                        a_2 = 82
                        b_2 = 1.5
                        a_3 = 2.2
                        b_3 = 0
                        a_4 = 0
                        b_4 = 45
                        a_NT = 0.48
                        b_5 = 0
                        c_W = 15
                        a_W = 0.48
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "NT"
                        Brennstoff = False
                        Regulieregung = False
                        Wandhung = False
                    ' Heißwasser
                    Case 14
                        ' Differs from type 13 only in a_3, so f_HS_hil is a flat 0.012.
                        a_1 = 86
                        b_1 = 1.5
                        a_2 = 82
                        b_2 = 1.5
                        a_3 = 1.2
                        b_3 = 0
                        a_4 = 0
                        b_4 = 45
                        a_NT = 0.48
                        b_5 = 0
                        c_W = 15
                        a_W = 0.48
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "NT"
                        Brennstoff = False
                        Regulieregung = False
                        Wandhung = False
                    ' Differs from type 13 only in a_1 of 84: d_fHS ≈ 0.860 at Q_N 20, while fHS
                    ' stays ≈ 0.840.
                    Case 15
                        a_1 = 84
                        b_1 = 1.5
                        a_2 = 82
                        b_2 = 1.5
                        a_3 = 2.2
                        b_3 = 0
                        a_4 = 0
                        b_4 = 45
                        a_NT = 0.48
                        b_5 = 0
                        c_W = 15
                        a_W = 0.48
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "NT"
                        Brennstoff = False
                        Regulieregung = False
                        Wandhung = False

                    ' Heißwasser
                    Case 16
                        ' Every parameter equals type 13.
                        a_1 = 86
                        b_1 = 1.5
                        a_2 = 82
                        b_2 = 1.5
                        a_3 = 2.2
                        b_3 = 0
                        a_4 = 0
                        b_4 = 45
                        a_NT = 0.48
                        b_5 = 0
                        c_W = 15
                        a_W = 0.48
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "NT"
                        Brennstoff = False
                        Regulieregung = False
                        Wandhung = False

                    ' Types 21 and 22 are rewritten to 20 in the zone's data, as type 12 is
                    ' rewritten to 11. At Q_N 20: f_HS = (40 + 2 × 20) / 1000 = 0.080, f_HS_L =
                    ' 1.8 × 20 / 1000 = 0.036 and f_HS_B = (5 + 0.2 × 20) / 1000 = 0.009. With
                    ' Bereich_5 the first two become 0.112 and 0.0504.
                    Case 20, 21, 22
                        'Heiztechnik Gaesamt ist ein Brennwerttherme
                        DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ = 20

                        ' Low log slopes keep the efficiencies nearly flat in size: at Q_N 20,
                        ' d_fHS = (92 + 0.5 × 1.301) / 100 ≈ 0.927 and fHS = (91 + 0.8 × 1.301) /
                        ' 100 ≈ 0.920. f_HS_hil = 3 × 20 ^ −0.2 / 100 ≈ 0.0165.
                        a_1 = 92
                        b_1 = 0.5
                        a_2 = 91
                        b_2 = 0.8
                        a_3 = 3
                        b_3 = -0.2
                        a_4 = 40
                        b_4 = 2
                        a_NT = 1
                        b_5 = 0
                        c_W = 1.8
                        a_W = 1
                        b_W = 5
                        a_1_RL = 0.2
                        b_1_RL = 1
                        Abgaskaminsystem = "FS"
                        Brennstoff = False
                        Regulieregung = False
                        ' Wandhung True is set only for types 20 to 26. It gates the 1.4 scaling
                        ' of f_HS and f_HS_L further down.
                        Wandhung = True

                    ' Types 24 and 25 are rewritten to 23. At Q_N 20: f_HS = (40 + 3 × 20) / 1000
                    ' = 0.100, f_HS_L = (20 + 2 × 20) / 1000 = 0.060 and f_HS_B = (15 + 0.1 × 20)
                    ' / 1000 = 0.017.
                    Case 23, 24, 25
                        'Heiztechnik Gaesamt ist ein Brennwerttherme
                        DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ = 23

                        a_1 = 91.5
                        b_1 = 0.5
                        a_2 = 90
                        b_2 = 0.8
                        a_3 = 4
                        b_3 = -0.2
                        a_4 = 40
                        b_4 = 3
                        a_NT = 1
                        b_5 = 20
                        c_W = 2
                        a_W = 1
                        b_W = 15
                        a_1_RL = 0.1
                        b_1_RL = 1
                        Abgaskaminsystem = "FS"
                        Brennstoff = False
                        Regulieregung = False
                        Wandhung = True

                    ' The only "BW" type with Wandhung True. With a_1 of 100, d_fHS = (100 +
                    ' log10(Q_N)) / 100 is above 1 for every Q_N above 1, e.g. ≈ 1.013 at Q_N 20.
                    ' a_2 of 98 gives fHS ≈ 0.993.
                    Case 26
                        a_1 = 100
                        b_1 = 1
                        a_2 = 98
                        b_2 = 1
                        a_3 = 3
                        b_3 = -0.2
                        a_4 = 40
                        b_4 = 2
                        a_NT = 1
                        b_5 = 0
                        c_W = 1.8
                        a_W = 1
                        b_W = 5
                        a_1_RL = 0.2
                        b_1_RL = 1
                        Abgaskaminsystem = "BW"
                        Brennstoff = False
                        Regulieregung = False
                        Wandhung = True
                    ' Heizwertkessel
                    ' nur als Aufstellung Niedertemperatur
                    Case 30
                        ' Types 30 to 32 use the "S" branch with Brennstoff True. At Q_N 20: d_fHS
                        ' = (79.5 + 2 × 1.301) / 100 ≈ 0.821, fHS = (76 + 3 × 1.301) / 100 ≈ 0.799
                        ' and f_HS_hil = 8 × 20 ^ −0.27 / 100 ≈ 0.0356.
                        a_1 = 79.5
                        b_1 = 2
                        a_2 = 76
                        b_2 = 3
                        a_3 = 8
                        b_3 = -0.27

                        a_4 = 40
                        b_4 = 0.35
                        a_NT = 1
                        b_5 = 20
                        c_W = 0.1
                        a_W = 1
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "S"
                        Brennstoff = True
                        Regulieregung = False
                        Wandhung = False

                    ' Konstanttemperaturkessel Zeilen drüber sind NT 
                    Case 30, 31
                        ' eigentlicher W#ertbereich 1975 - 1978 bzw ab 1979 aber Bilanz ab 1980 vereinfachung vernachlässigbar
                        a_1 = 82.5
                        b_1 = 2
                        a_2 = 78
                        b_2 = 3
                        a_3 = 7
                        b_3 = -0.3
                        a_4 = 40
                        b_4 = 0.35
                        a_NT = 1
                        b_5 = 20
                        c_W = 0.1
                        a_W = 1
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "S"
                        Brennstoff = True
                        Regulieregung = False
                        Wandhung = False

                    ' Same efficiency and standby set as type 36, but with the auxiliary set of
                    ' types 5 and 6 and Brennstoff True.
                    Case 32
                        a_1 = 85
                        b_1 = 2
                        a_2 = 81.5
                        b_2 = 3
                        a_3 = 8.5
                        b_3 = -0.4
                        a_4 = 40
                        b_4 = 0.35
                        a_NT = 1
                        b_5 = 20
                        c_W = 0.1
                        a_W = 1
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "S"
                        Brennstoff = True
                        Regulieregung = False
                        Wandhung = False

                    ' Types 33 to 41 combine the "S" branch with the type 1 auxiliary set (b_W of
                    ' 20 for types 40 and 41) and Brennstoff False. At Q_N 20: d_fHS ≈ 0.826, fHS
                    ' ≈ 0.789 and f_HS_hil = 9 × 20 ^ −0.28 / 100 ≈ 0.0389.
                    Case 33
                        a_1 = 80
                        b_1 = 2
                        a_2 = 75
                        b_2 = 3
                        a_3 = 9
                        b_3 = -0.28
                        a_4 = 0
                        b_4 = 45
                        a_NT = 0.48
                        b_5 = 0
                        c_W = 15
                        a_W = 0.48
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "S"
                        Brennstoff = False
                        Regulieregung = False
                        Wandhung = False

                    ' At Q_N 20: d_fHS ≈ 0.846, fHS ≈ 0.814 and f_HS_hil = 7.5 × 20 ^ −0.31 / 100
                    ' ≈ 0.0296.
                    Case 34
                        a_1 = 82
                        b_1 = 2
                        a_2 = 77.5
                        b_2 = 3
                        a_3 = 7.5
                        b_3 = -0.31
                        a_4 = 0
                        b_4 = 45
                        a_NT = 0.48
                        b_5 = 0
                        c_W = 15
                        a_W = 0.48
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "S"
                        Brennstoff = False
                        Regulieregung = False
                        Wandhung = False

                    ' Same standby pair as type 34, with efficiencies two to two and a half points
                    ' higher: at Q_N 20, d_fHS ≈ 0.866 and fHS ≈ 0.839.
                    Case 35
                        a_1 = 84
                        b_1 = 2
                        a_2 = 80
                        b_2 = 3
                        a_3 = 7.5
                        b_3 = -0.31
                        a_4 = 0
                        b_4 = 45
                        a_NT = 0.48
                        b_5 = 0
                        c_W = 15
                        a_W = 0.48
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "S"
                        Brennstoff = False
                        Regulieregung = False
                        Wandhung = False

                    ' The efficiency and standby parameters equal type 32. The auxiliary set is
                    ' that of type 1 and Brennstoff is False, so f_Aufstellung is 0.75 here
                    ' against 0.5 there.
                    Case 36
                        a_1 = 85
                        b_1 = 2
                        a_2 = 81.5
                        b_2 = 3
                        a_3 = 8.5
                        b_3 = -0.4
                        a_4 = 0
                        b_4 = 45
                        a_NT = 0.48
                        b_5 = 0
                        c_W = 15
                        a_W = 0.48
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "S"
                        Brennstoff = False
                        Regulieregung = False
                        Wandhung = False

                    ' Standby pair equals type 33. a_1 and a_2 are 2.5 and 3 points higher.
                    Case 37
                        a_1 = 82.5
                        b_1 = 2
                        a_2 = 78
                        b_2 = 3
                        a_3 = 9
                        b_3 = -0.28
                        a_4 = 0
                        b_4 = 45
                        a_NT = 0.48
                        b_5 = 0
                        c_W = 15
                        a_W = 0.48
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "S"
                        Brennstoff = False
                        Regulieregung = False
                        Wandhung = False

                    ' Type 39 is rewritten to 38, and every parameter equals type 35.
                    Case 38, 39
                        'Heiztechnik Gaesamt ist ein Brennwerttherme
                        DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ = 38

                        a_1 = 84
                        b_1 = 2
                        a_2 = 80
                        b_2 = 3
                        a_3 = 7.5
                        b_3 = -0.31
                        a_4 = 0
                        b_4 = 45
                        a_NT = 0.48
                        b_5 = 0
                        c_W = 15
                        a_W = 0.48
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "S"
                        Brennstoff = False
                        Regulieregung = False
                        Wandhung = False

                    ' b_W of 20 raises the standby auxiliary power f_HS_B to 20 / 1000 = 0.020. At
                    ' Q_N 20, f_HS_hil = 12.5 × 20 ^ −0.28 / 100 ≈ 0.054; 12.5 is the largest a_3
                    ' in the table, shared by types 40 to 42.
                    Case 40
                        a_1 = 77
                        b_1 = 2
                        a_2 = 70
                        b_2 = 3
                        a_3 = 12.5
                        b_3 = -0.28
                        a_4 = 0
                        b_4 = 45
                        a_NT = 0.48
                        b_5 = 0
                        c_W = 15
                        a_W = 0.48
                        b_W = 20
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "S"
                        Brennstoff = False
                        Regulieregung = False
                        Wandhung = False

                    ' Differs from type 40 only in a_1 of 79 and a_2 of 74.
                    Case 41
                        '         Abgaskaminsystem nicht bekannt.
                        a_1 = 79
                        b_1 = 2
                        a_2 = 74
                        b_2 = 3
                        a_3 = 12.5
                        b_3 = -0.28
                        a_4 = 0
                        b_4 = 45
                        a_NT = 0.48
                        b_5 = 0
                        c_W = 15
                        a_W = 0.48
                        b_W = 20
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "S"
                        Brennstoff = False
                        Regulieregung = False
                        Wandhung = False

                    ' Types 42 to 44 take the "FS" branch. a_4 of 15 with b_4 0 and a_NT 0 makes
                    ' f_HS = (15 + 0 × 1) / 1000 = 0.015. b_5 of 15 with c_W 0 makes f_HS_L 0.015
                    ' too, and f_HS_B is 0.015 as well. The auxiliary power is therefore flat over
                    ' the load unless f_HS_B is zeroed.
                    Case 42
                        a_1 = 78
                        b_1 = 2
                        a_2 = 72
                        b_2 = 3
                        a_3 = 12.5
                        b_3 = -0.28
                        a_4 = 15
                        b_4 = 0
                        a_NT = 0
                        b_5 = 15
                        c_W = 0
                        a_W = 0
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "FS"
                        Brennstoff = False
                        ' Types 42 to 44 are the only ones with Regulieregung True. For them
                        ' f_HS_B is zeroed below when the zone reports no Kesselregulierung. That
                        ' removes both the standby auxiliary power and the zero-load end of the
                        ' auxiliary interpolation.
                        Regulieregung = True
                        Wandhung = False

                    ' Differs from type 42 only in a_1, a_2 and a_3.
                    Case 43
                        a_1 = 80
                        b_1 = 2
                        a_2 = 75
                        b_2 = 3
                        a_3 = 10.5
                        b_3 = -0.28
                        a_4 = 15
                        b_4 = 0
                        a_NT = 0
                        b_5 = 15
                        c_W = 0
                        a_W = 0
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "FS"
                        Brennstoff = False
                        Regulieregung = True
                        Wandhung = False

                    ' Differs from type 42 only in a_1, a_2 and a_3.
                    Case 44
                        a_1 = 81
                        b_1 = 2
                        a_2 = 77
                        b_2 = 3
                        a_3 = 8
                        b_3 = -0.28
                        a_4 = 15
                        b_4 = 0
                        a_NT = 0
                        b_5 = 15
                        c_W = 0
                        a_W = 0
                        b_W = 15
                        a_1_RL = 0
                        b_1_RL = 0
                        Abgaskaminsystem = "FS"
                        Brennstoff = False
                        Regulieregung = True
                        Wandhung = False

                End Select

                'Abfragen der Abgasysteme für die Primärenergie
                Select Case Abgaskaminsystem

                    Case "BW"
                        ' The carrier code decides the temperature-correction slopes for "BW".
                        ' Codes 0, 2, 15 and 16 get 0.0004 and 0.001. Codes 1, 12, 13 and 14 get
                        ' 0.002 for both. Any other code sets neither, so both stay at their
                        ' initial 0 and the temperature terms in F_WW_Heizung and F_WW_Heizung_L
                        ' drop out.
                        If DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger = 0 Or _
                          DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger = 2 Or _
                          DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger = 15 Or _
                          DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger = 16 Then
                            ' The same Erzeuger_Energietraeger code also selects the carrier
                            ' factor from Konstante.Primaerenergiefaktor further down.
                            a_NT_Daten = 0.0004
                            b_NT_Daten = 0.001
                        ElseIf DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger = 1 Or _
                               DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger = 12 Or _
                               DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger = 13 Or _
                               DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger = 14 Then
                            ' With these slopes F_WW_Heizung falls by 0.002 for each degree that
                            ' V_RL_Normal lies above 30.
                            a_NT_Daten = 0.002
                            b_NT_Daten = 0.002
                        End If
                        ' v_a_s is 70 for every exhaust system. It is the fixed reference in
                        ' F_WW_Heizung_L, so a month whose V_h_aRL_T_Normal is 70 gets
                        ' F_WW_Heizung_L equal to d_fHS.
                        v_a_s = 70
                        ' v_i_Boiler is the reference temperature for the part-load efficiency
                        ' F_WW_Heizung: 30 for "BW", 40 for "NT", 50 for "S" and 70 for "FS".
                        v_i_Boiler = 30

                    ' For "NT" both slopes are 0.0004, whatever the carrier code.
                    Case "NT"
                        a_NT_Daten = 0.0004
                        b_NT_Daten = 0.0004
                        v_a_s = 70
                        'die Festigkeit ist bei Tabelle 46 nur mit 60 hoch nach links.
                        v_i_Boiler = 40
                    Case "S"
                        ' For "S" and "FS" a_NT_Daten is 0. F_WW_Heizung_L is then just d_fHS for
                        ' every month, whatever the circuit temperature.
                        a_NT_Daten = 0
                        b_NT_Daten = 0.0004
                        v_a_s = 70
                        v_i_Boiler = 50

                    Case "FS"
                        a_NT_Daten = 0
                        b_NT_Daten = 0.0004
                        v_a_s = 70
                        v_i_Boiler = 70
                End Select

                'Teillastbetriebszustand bei 30% der Nennlast
                If Wandhung = False Then
                    ' LKg_W is the breakpoint of the two-piece load interpolation further down.
                    ' Part-load losses and f_HS_L are taken at a load ratio of 0.3, and ratios
                    ' below it use the lower piece.
                    LKg_W = 0.3
                Else
                    LKg_W = 0.3
                End If

                ' Auxiliary power at nominal load. For type 1 with Q_N = 20: 20 ^ 0.48 ≈ 4.21, 45
                ' × 4.21 ≈ 189.5, /1000 ≈ 0.19. For types with a_4 = 40 and b_4 = 0.35 the
                ' constant 40 dominates.
                f_HS = (a_4 + b_4 * (.Q_N ^ a_NT)) / 1000
                ' Auxiliary power at the 0.3 part-load point. For type 1 with Q_N = 20: c_W = 15,
                ' a_W = 0.48, so (0 + 15 × 4.21) / 1000 ≈ 0.063.
                f_HS_L = (b_5 + c_W * (.Q_N ^ a_W)) / 1000

                'Wird der Brennstoffspeiste kessel auch für das Warmwasser benutzt?jo- so wird 2 gemacht!
                Bereich_5 = DLL_Zone.Heizung(DLL_Anlagennummer).gleicher_Erzeuger_wie_Trinkwarmwasser > 0
                ' Runs after f_HS and f_HS_L are formed and before the interpolation reads them.
                ' f_HS_B is not scaled, so only the 0.3 and full-load ends of P_aux_g rise by 40
                ' %.
                If Wandhung = True Then
                    If Bereich_5 = True Then
                        f_HS = f_HS * 1.4
                        f_HS_L = f_HS_L * 1.4
                    End If
                End If

                ' Standby auxiliary power, used both at zero load and for every hour outside
                ' t_h_rL. Most types have a_1_RL = 0, so this is b_W / 1000, e.g. 15 / 1000 =
                ' 0.015.
                f_HS_B = (b_W + a_1_RL * (.Q_N ^ b_1_RL)) / 1000

                ' Runs after f_HS_B is formed and before the interpolation and auxiliary-energy
                ' steps read it. For types without Regulieregung the zone's Kesselregulierung flag
                ' is never consulted.
                If Regulieregung = True Then
                    If DLL_Zone.Heizung(DLL_Anlagennummer).Kesselregulierung = False Then
                        f_HS_B = 0
                    End If
                End If

                ' Relative standby loss, falling with size because b_3 is negative. For type 1
                ' with Q_N = 20: 20 ^ -0.37 ≈ 0.330, 7 × 0.330 / 100 ≈ 0.0231. With b_3 = 0 (types
                ' 13 to 16) it is simply a_3 / 100.
                f_HS_hil = a_3 * (.Q_N ^ b_3) / 100
                ' Efficiency at nominal load as a fraction, growing with log10 of the size. Type 1
                ' with Q_N = 20: (89 + 1 × 1.301) / 100 ≈ 0.903. Q_N / d_fHS below turns nominal
                ' output into firing rate.
                d_fHS = (a_1 + b_1 * Math.Log10(.Q_N)) / 100
                ' Efficiency at the 0.3 part-load point. Type 1 with Q_N = 20: (95 + 1.301) / 100
                ' ≈ 0.963. Some types take a_2 above 100, such as type 4 with 103, so this
                ' fraction can exceed 1.
                fHS = (a_2 + b_2 * Math.Log10(.Q_N)) / 100
                ' The carrier's Faktor_fHS_HI is the numerator of both loss ratios further down.
                ' The losses are positive only while the factor exceeds F_WW_Heizung and
                ' F_WW_Heizung_L respectively.
                Norm_Primärenergiefaktor = Konstante.Primaerenergiefaktor(DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger).Faktor_fHS_HI

                'Selectierte 
                Select Case Nutzung
                    ' Generator output per month is the four shares summed minus the solar yield,
                    ' e.g. 2500 + 150 + 200 + 100 − 300 = 2650. A solar yield above the sum makes
                    ' the month negative. The later Q_P_h > 0 tests then give that month no
                    ' generator or zone loss.
                    Case VarNutzung.Nutz
                        'Formel 20 S50 Normal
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

                        ' The year total is built from the twelve months just set, so it must stay
                        ' after them.
                        .Q_h_outg_mit_Solarabzug_Normal.Jahr = Jahressumme(.Q_h_outg_mit_Solarabzug_Normal)
                        ' Q_P_h is read for the rest of the method as the monthly output of the
                        ' selected use.
                        Q_P_h = .Q_h_outg_mit_Solarabzug_Normal
                    ' The WE case writes only the WE output series, and the Normal series keep
                    ' their values.
                    Case VarNutzung.WE
                        'Formel 20 S50 WE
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

                        .Q_h_outg_mit_Solarabzug_WE.Jahr = Jahressumme(.Q_h_outg_mit_Solarabzug_WE)
                        Q_P_h = .Q_h_outg_mit_Solarabzug_WE
                End Select

                'Überprüfen des Warmwassererzeugers
                '-----------------------------------------------------------------------------------------------------------------------------

                If DLL_Zone.Heizung(DLL_Anlagennummer).gleicher_Erzeuger_wie_Trinkwarmwasser > 0 Then
                    ' Only a generator that also heats drinking water gets a Tw_Anteil from the
                    ' five DLL_t_w_100 entries weighted by DLL_Anteil. Tw_Anteil is subtracted
                    ' from the hours t_h_rL_T and t_h_rL in every later step, so that time is
                    ' taken out of the heating basis.
                    Select Case Nutzung
                        Case VarNutzung.Nutz

                            ' Its monthly values are subtracted directly from t_h_rL_T. Scaled by
                            ' days × d_Nutz / 365, they are also subtracted from the monthly
                            ' t_h_rL, so they are treated as hours per day.
                            Tw_Anteil = Addition_Anteil(DLL_t_w_100_Nutz(0), _
                                                                        DLL_t_w_100_Nutz(1), _
                                                                        DLL_t_w_100_Nutz(2), _
                                                                        DLL_t_w_100_Nutz(3), _
                                                                        DLL_t_w_100_Nutz(4), DLL_Anteil)
                        Case VarNutzung.WE
                            ' The WE branch reads DLL_t_w_100_WE with the same DLL_Anteil.
                            Tw_Anteil = Addition_Anteil(DLL_t_w_100_WE(0), _
                                                                    DLL_t_w_100_WE(1), _
                                                                    DLL_t_w_100_WE(2), _
                                                                    DLL_t_w_100_WE(3), _
                                                                    DLL_t_w_100_WE(4), DLL_Anteil)
                    End Select
                Else
                    ' Without shared hot-water production Tw_Anteil is taken from Nullnummer(0).
                    Tw_Anteil = Nullnummer(0)
                End If

                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Despite the _Normal suffix these two hold the WE series when Nutzung is
                        ' WE. V_RL_Normal comes from V_RL_m_g and V_h_aRL_T_Normal from V_HK_m_g.
                        V_RL_Normal = .V_RL_m_g_Normal
                        V_h_aRL_T_Normal = .V_HK_m_g_Normal
                    Case VarNutzung.WE
                        V_RL_Normal = .V_RL_m_g_WE
                        V_h_aRL_T_Normal = .V_HK_m_g_WE
                End Select

                'Unterscheidung nach Abgaskaminsystem
                Select Case Abgaskaminsystem
                    Case "BW"
                        ' Standby loss scaled by the gap between the reference temperature and the
                        ' generator's surroundings, relative to 50. For "BW" the reference is the
                        ' monthly V_h_aRL_T_Normal. Example: f_HS_hil 0.0231, reference 40,
                        ' surroundings 20: 0.0231 × 20 / 50 ≈ 0.0092.
                        v_i_Erzeuger_FT.Januar = f_HS_hil * (V_h_aRL_T_Normal.Januar - v_i_Erzeuger_Function.Januar) / 50
                        ' For "BW", surroundings warmer than V_h_aRL_T_Normal make the month
                        ' negative, and Q_P_hs and the zone share follow that sign.
                        v_i_Erzeuger_FT.Februar = f_HS_hil * (V_h_aRL_T_Normal.Februar - v_i_Erzeuger_Function.Februar) / 50
                        v_i_Erzeuger_FT.Maerz = f_HS_hil * (V_h_aRL_T_Normal.Maerz - v_i_Erzeuger_Function.Maerz) / 50
                        v_i_Erzeuger_FT.April = f_HS_hil * (V_h_aRL_T_Normal.April - v_i_Erzeuger_Function.April) / 50
                        v_i_Erzeuger_FT.Mai = f_HS_hil * (V_h_aRL_T_Normal.Mai - v_i_Erzeuger_Function.Mai) / 50
                        v_i_Erzeuger_FT.Juni = f_HS_hil * (V_h_aRL_T_Normal.Juni - v_i_Erzeuger_Function.Juni) / 50
                        v_i_Erzeuger_FT.Juli = f_HS_hil * (V_h_aRL_T_Normal.Juli - v_i_Erzeuger_Function.Juli) / 50
                        v_i_Erzeuger_FT.August = f_HS_hil * (V_h_aRL_T_Normal.August - v_i_Erzeuger_Function.August) / 50
                        v_i_Erzeuger_FT.September = f_HS_hil * (V_h_aRL_T_Normal.September - v_i_Erzeuger_Function.September) / 50
                        v_i_Erzeuger_FT.Oktober = f_HS_hil * (V_h_aRL_T_Normal.Oktober - v_i_Erzeuger_Function.Oktober) / 50
                        v_i_Erzeuger_FT.November = f_HS_hil * (V_h_aRL_T_Normal.November - v_i_Erzeuger_Function.November) / 50
                        v_i_Erzeuger_FT.Dezember = f_HS_hil * (V_h_aRL_T_Normal.Dezember - v_i_Erzeuger_Function.Dezember) / 50
                    Case "S", "FS"
                        ' For "S" and "FS" the reference is fixed at 70. With surroundings at 20
                        ' the factor is 50 / 50 = 1, so the month gets exactly f_HS_hil.
                        v_i_Erzeuger_FT.Januar = f_HS_hil * (70 - v_i_Erzeuger_Function.Januar) / 50
                        ' Example for type 30: f_HS_hil 0.0356 with surroundings at 13 gives
                        ' 0.0356 × 57 / 50 ≈ 0.0406.
                        v_i_Erzeuger_FT.Februar = f_HS_hil * (70 - v_i_Erzeuger_Function.Februar) / 50
                        v_i_Erzeuger_FT.Maerz = f_HS_hil * (70 - v_i_Erzeuger_Function.Maerz) / 50
                        v_i_Erzeuger_FT.April = f_HS_hil * (70 - v_i_Erzeuger_Function.April) / 50
                        v_i_Erzeuger_FT.Mai = f_HS_hil * (70 - v_i_Erzeuger_Function.Mai) / 50
                        v_i_Erzeuger_FT.Juni = f_HS_hil * (70 - v_i_Erzeuger_Function.Juni) / 50
                        v_i_Erzeuger_FT.Juli = f_HS_hil * (70 - v_i_Erzeuger_Function.Juli) / 50
                        v_i_Erzeuger_FT.August = f_HS_hil * (70 - v_i_Erzeuger_Function.August) / 50
                        v_i_Erzeuger_FT.September = f_HS_hil * (70 - v_i_Erzeuger_Function.September) / 50
                        v_i_Erzeuger_FT.Oktober = f_HS_hil * (70 - v_i_Erzeuger_Function.Oktober) / 50
                        v_i_Erzeuger_FT.November = f_HS_hil * (70 - v_i_Erzeuger_Function.November) / 50
                        v_i_Erzeuger_FT.Dezember = f_HS_hil * (70 - v_i_Erzeuger_Function.Dezember) / 50
                    ' A type with no parameter set also lands here. Its f_HS_hil of 0 then gives 0
                    ' in every month.
                    Case Else
                        ' "NT" is the only system reaching Case Else. It uses the monthly
                        ' V_RL_Normal as reference. Surroundings warmer than the reference make
                        ' the standby loss negative.
                        v_i_Erzeuger_FT.Januar = f_HS_hil * (V_RL_Normal.Januar - v_i_Erzeuger_Function.Januar) / 50
                        ' Example for type 7 at Q_N 20: f_HS_hil ≈ 0.0231, V_RL_Normal 45 and
                        ' surroundings 15 give 0.0231 × 30 / 50 ≈ 0.0139.
                        v_i_Erzeuger_FT.Februar = f_HS_hil * (V_RL_Normal.Februar - v_i_Erzeuger_Function.Februar) / 50
                        v_i_Erzeuger_FT.Maerz = f_HS_hil * (V_RL_Normal.Maerz - v_i_Erzeuger_Function.Maerz) / 50
                        v_i_Erzeuger_FT.April = f_HS_hil * (V_RL_Normal.April - v_i_Erzeuger_Function.April) / 50
                        v_i_Erzeuger_FT.Mai = f_HS_hil * (V_RL_Normal.Mai - v_i_Erzeuger_Function.Mai) / 50
                        v_i_Erzeuger_FT.Juni = f_HS_hil * (V_RL_Normal.Juni - v_i_Erzeuger_Function.Juni) / 50
                        v_i_Erzeuger_FT.Juli = f_HS_hil * (V_RL_Normal.Juli - v_i_Erzeuger_Function.Juli) / 50
                        v_i_Erzeuger_FT.August = f_HS_hil * (V_RL_Normal.August - v_i_Erzeuger_Function.August) / 50
                        v_i_Erzeuger_FT.September = f_HS_hil * (V_RL_Normal.September - v_i_Erzeuger_Function.September) / 50
                        v_i_Erzeuger_FT.Oktober = f_HS_hil * (V_RL_Normal.Oktober - v_i_Erzeuger_Function.Oktober) / 50
                        v_i_Erzeuger_FT.November = f_HS_hil * (V_RL_Normal.November - v_i_Erzeuger_Function.November) / 50
                        v_i_Erzeuger_FT.Dezember = f_HS_hil * (V_RL_Normal.Dezember - v_i_Erzeuger_Function.Dezember) / 50
                End Select

                ' Only this share of the standby loss counts as given off into the zone. It is
                ' 0.75 for most types and 0.5 where Brennstoff is True. The full standby loss
                ' still enters Q_P_hs.
                If Brennstoff = False Then
                    ' Example for type 1: 0.75 × 0.0092 ≈ 0.0069 per month goes toward the zone.
                    f_Aufstellung = 0.75
                Else
                    ' Example for type 30: 0.5 × 0.0406 ≈ 0.0203.
                    f_Aufstellung = 0.5
                End If

                v_i_Erzeuger_FT_Anteil.Januar = f_Aufstellung * v_i_Erzeuger_FT.Januar
                v_i_Erzeuger_FT_Anteil.Februar = f_Aufstellung * v_i_Erzeuger_FT.Februar
                v_i_Erzeuger_FT_Anteil.Maerz = f_Aufstellung * v_i_Erzeuger_FT.Maerz
                v_i_Erzeuger_FT_Anteil.April = f_Aufstellung * v_i_Erzeuger_FT.April
                v_i_Erzeuger_FT_Anteil.Mai = f_Aufstellung * v_i_Erzeuger_FT.Mai
                v_i_Erzeuger_FT_Anteil.Juni = f_Aufstellung * v_i_Erzeuger_FT.Juni
                v_i_Erzeuger_FT_Anteil.Juli = f_Aufstellung * v_i_Erzeuger_FT.Juli
                v_i_Erzeuger_FT_Anteil.August = f_Aufstellung * v_i_Erzeuger_FT.August
                v_i_Erzeuger_FT_Anteil.September = f_Aufstellung * v_i_Erzeuger_FT.September
                v_i_Erzeuger_FT_Anteil.Oktober = f_Aufstellung * v_i_Erzeuger_FT.Oktober
                v_i_Erzeuger_FT_Anteil.November = f_Aufstellung * v_i_Erzeuger_FT.November
                v_i_Erzeuger_FT_Anteil.Dezember = f_Aufstellung * v_i_Erzeuger_FT.Dezember

                If d_h_rB.Januar > 0 Then
                    ' Mean load over the month's operating time: output divided by d_h_rB times
                    ' the hours t_h_rL_T minus Tw_Anteil. Example: 3000 / (31 × 15) ≈ 6.45. A zero
                    ' hours difference gives infinity, or NaN when Q_P_h is also 0; the cap below
                    ' turns either into a ratio of 1.
                    d_V_h.Januar = Q_P_h.Januar / (d_h_rB.Januar * (t_h_rL_T.Januar - Tw_Anteil.Januar))
                Else
                    ' Months without operating days get zero load instead of dividing by zero.
                    d_V_h.Januar = 0
                End If
                If d_h_rB.Februar > 0 Then
                    ' Example: output 2650, 28 days, and 14 hours minus a Tw_Anteil of 1 give 2650
                    ' / (28 × 13) ≈ 7.28.
                    d_V_h.Februar = Q_P_h.Februar / (d_h_rB.Februar * (t_h_rL_T.Februar - Tw_Anteil.Februar))
                Else
                    d_V_h.Februar = 0
                End If
                If d_h_rB.Maerz > 0 Then
                    ' Every month repeats the same guard and division, so a change must reach all
                    ' twelve.
                    d_V_h.Maerz = Q_P_h.Maerz / (d_h_rB.Maerz * (t_h_rL_T.Maerz - Tw_Anteil.Maerz))
                Else
                    d_V_h.Maerz = 0
                End If
                If d_h_rB.April > 0 Then
                    d_V_h.April = Q_P_h.April / (d_h_rB.April * (t_h_rL_T.April - Tw_Anteil.April))
                Else
                    d_V_h.April = 0
                End If
                If d_h_rB.Mai > 0 Then
                    d_V_h.Mai = Q_P_h.Mai / (d_h_rB.Mai * (t_h_rL_T.Mai - Tw_Anteil.Mai))
                Else
                    d_V_h.Mai = 0
                End If
                If d_h_rB.Juni > 0 Then
                    d_V_h.Juni = Q_P_h.Juni / (d_h_rB.Juni * (t_h_rL_T.Juni - Tw_Anteil.Juni))
                Else
                    d_V_h.Juni = 0
                End If
                If d_h_rB.Juli > 0 Then
                    d_V_h.Juli = Q_P_h.Juli / (d_h_rB.Juli * (t_h_rL_T.Juli - Tw_Anteil.Juli))
                Else
                    d_V_h.Juli = 0
                End If
                If d_h_rB.August > 0 Then
                    d_V_h.August = Q_P_h.August / (d_h_rB.August * (t_h_rL_T.August - Tw_Anteil.August))
                Else
                    d_V_h.August = 0
                End If
                If d_h_rB.September > 0 Then
                    d_V_h.September = Q_P_h.September / (d_h_rB.September * (t_h_rL_T.September - Tw_Anteil.September))
                Else
                    d_V_h.September = 0
                End If
                If d_h_rB.Oktober > 0 Then
                    d_V_h.Oktober = Q_P_h.Oktober / (d_h_rB.Oktober * (t_h_rL_T.Oktober - Tw_Anteil.Oktober))
                Else
                    d_V_h.Oktober = 0
                End If
                If d_h_rB.November > 0 Then
                    d_V_h.November = Q_P_h.November / (d_h_rB.November * (t_h_rL_T.November - Tw_Anteil.November))
                Else
                    d_V_h.November = 0
                End If
                If d_h_rB.Dezember > 0 Then
                    d_V_h.Dezember = Q_P_h.Dezember / (d_h_rB.Dezember * (t_h_rL_T.Dezember - Tw_Anteil.Dezember))
                Else
                    d_V_h.Dezember = 0
                End If

                'Belastungsgrad höchstens 1
                If d_V_h.Januar / .Q_N < 1 Then
                    ' Load ratio is mean load over nominal output. Example: 6.45 / 20 ≈ 0.32. Any
                    ' ratio that is not below 1, including infinity and NaN from the division
                    ' above, is set to exactly 1.
                    plf_h_rB.Januar = d_V_h.Januar / .Q_N
                Else
                    plf_h_rB.Januar = 1
                End If
                If d_V_h.Februar / .Q_N < 1 Then
                    ' Example: 7.28 / 20 ≈ 0.364, which is above LKg_W and takes the upper
                    ' interpolation piece.
                    plf_h_rB.Februar = d_V_h.Februar / .Q_N
                Else
                    plf_h_rB.Februar = 1
                End If
                If d_V_h.Maerz / .Q_N < 1 Then
                    plf_h_rB.Maerz = d_V_h.Maerz / .Q_N
                Else
                    plf_h_rB.Maerz = 1
                End If
                If d_V_h.April / .Q_N < 1 Then
                    plf_h_rB.April = d_V_h.April / .Q_N
                Else
                    plf_h_rB.April = 1
                End If
                If d_V_h.Mai / .Q_N < 1 Then
                    plf_h_rB.Mai = d_V_h.Mai / .Q_N
                Else
                    plf_h_rB.Mai = 1
                End If
                If d_V_h.Juni / .Q_N < 1 Then
                    plf_h_rB.Juni = d_V_h.Juni / .Q_N
                Else
                    plf_h_rB.Juni = 1
                End If
                If d_V_h.Juli / .Q_N < 1 Then
                    plf_h_rB.Juli = d_V_h.Juli / .Q_N
                Else
                    plf_h_rB.Juli = 1
                End If
                If d_V_h.August / .Q_N < 1 Then
                    plf_h_rB.August = d_V_h.August / .Q_N
                Else
                    plf_h_rB.August = 1
                End If
                If d_V_h.September / .Q_N < 1 Then
                    plf_h_rB.September = d_V_h.September / .Q_N
                Else
                    plf_h_rB.September = 1
                End If
                If d_V_h.Oktober / .Q_N < 1 Then
                    plf_h_rB.Oktober = d_V_h.Oktober / .Q_N
                Else
                    plf_h_rB.Oktober = 1
                End If
                If d_V_h.November / .Q_N < 1 Then
                    plf_h_rB.November = d_V_h.November / .Q_N
                Else
                    plf_h_rB.November = 1
                End If
                If d_V_h.Dezember / .Q_N < 1 Then
                    plf_h_rB.Dezember = d_V_h.Dezember / .Q_N
                Else
                    plf_h_rB.Dezember = 1
                End If

                ' Loss at zero load: the standby factor times the firing rate Q_N / d_fHS times
                ' the carrier factor. Example: 0.0092 × (20 / 0.903) × factor ≈ 0.204 × factor.
                Q_P_hs.Januar = (v_i_Erzeuger_FT.Januar * (.Q_N / d_fHS) * Norm_Primärenergiefaktor)
                ' Example for type 30 at Q_N 20: 0.0406 × (20 / 0.821) ≈ 0.989, times the carrier
                ' factor. A negative standby factor gives a negative zero-load loss.
                Q_P_hs.Februar = (v_i_Erzeuger_FT.Februar * (.Q_N / d_fHS) * Norm_Primärenergiefaktor)
                Q_P_hs.Maerz = (v_i_Erzeuger_FT.Maerz * (.Q_N / d_fHS) * Norm_Primärenergiefaktor)
                Q_P_hs.April = (v_i_Erzeuger_FT.April * (.Q_N / d_fHS) * Norm_Primärenergiefaktor)
                Q_P_hs.Mai = (v_i_Erzeuger_FT.Mai * (.Q_N / d_fHS) * Norm_Primärenergiefaktor)
                Q_P_hs.Juni = (v_i_Erzeuger_FT.Juni * (.Q_N / d_fHS) * Norm_Primärenergiefaktor)
                Q_P_hs.Juli = (v_i_Erzeuger_FT.Juli * (.Q_N / d_fHS) * Norm_Primärenergiefaktor)
                Q_P_hs.August = (v_i_Erzeuger_FT.August * (.Q_N / d_fHS) * Norm_Primärenergiefaktor)
                Q_P_hs.September = (v_i_Erzeuger_FT.September * (.Q_N / d_fHS) * Norm_Primärenergiefaktor)
                Q_P_hs.Oktober = (v_i_Erzeuger_FT.Oktober * (.Q_N / d_fHS) * Norm_Primärenergiefaktor)
                Q_P_hs.November = (v_i_Erzeuger_FT.November * (.Q_N / d_fHS) * Norm_Primärenergiefaktor)
                Q_P_hs.Dezember = (v_i_Erzeuger_FT.Dezember * (.Q_N / d_fHS) * Norm_Primärenergiefaktor)

                'Unterscheidung nach Abgaskaminsystem
                Select Case Abgaskaminsystem
                    Case "BW"
                        ' Part-load efficiency corrected for temperature. For "BW" the monthly
                        ' V_RL_Normal is used. Example: fHS 0.963, slope 0.001, v_i_Boiler 30,
                        ' V_RL 40 gives 0.963 − 0.010 = 0.953.
                        F_WW_Heizung.Januar = fHS + b_NT_Daten * (v_i_Boiler - V_RL_Normal.Januar)
                        ' Example for carrier codes 1, 12, 13 or 14: fHS 0.963 + 0.002 × (30 − 45)
                        ' = 0.933. With an unlisted code the slope is 0 and F_WW_Heizung is just
                        ' fHS.
                        F_WW_Heizung.Februar = fHS + b_NT_Daten * (v_i_Boiler - V_RL_Normal.Februar)
                        F_WW_Heizung.Maerz = fHS + b_NT_Daten * (v_i_Boiler - V_RL_Normal.Maerz)
                        F_WW_Heizung.April = fHS + b_NT_Daten * (v_i_Boiler - V_RL_Normal.April)
                        F_WW_Heizung.Mai = fHS + b_NT_Daten * (v_i_Boiler - V_RL_Normal.Mai)
                        F_WW_Heizung.Juni = fHS + b_NT_Daten * (v_i_Boiler - V_RL_Normal.Juni)
                        F_WW_Heizung.Juli = fHS + b_NT_Daten * (v_i_Boiler - V_RL_Normal.Juli)
                        F_WW_Heizung.August = fHS + b_NT_Daten * (v_i_Boiler - V_RL_Normal.August)
                        F_WW_Heizung.September = fHS + b_NT_Daten * (v_i_Boiler - V_RL_Normal.September)
                        F_WW_Heizung.Oktober = fHS + b_NT_Daten * (v_i_Boiler - V_RL_Normal.Oktober)
                        F_WW_Heizung.November = fHS + b_NT_Daten * (v_i_Boiler - V_RL_Normal.November)
                        F_WW_Heizung.Dezember = fHS + b_NT_Daten * (v_i_Boiler - V_RL_Normal.Dezember)
                    Case "S", "FS"
                        ' For "S" and "FS" v_i_Boiler is 50 or 70 against the fixed 70. "FS" gets
                        ' no correction, and "S" gets 0.0004 × (50 − 70) = −0.008.
                        F_WW_Heizung.Januar = fHS + b_NT_Daten * (v_i_Boiler - 70)
                        ' No monthly value enters here, so all twelve months are equal.
                        F_WW_Heizung.Februar = fHS + b_NT_Daten * (v_i_Boiler - 70)
                        F_WW_Heizung.Maerz = fHS + b_NT_Daten * (v_i_Boiler - 70)
                        F_WW_Heizung.April = fHS + b_NT_Daten * (v_i_Boiler - 70)
                        F_WW_Heizung.Mai = fHS + b_NT_Daten * (v_i_Boiler - 70)
                        F_WW_Heizung.Juni = fHS + b_NT_Daten * (v_i_Boiler - 70)
                        F_WW_Heizung.Juli = fHS + b_NT_Daten * (v_i_Boiler - 70)
                        F_WW_Heizung.August = fHS + b_NT_Daten * (v_i_Boiler - 70)
                        F_WW_Heizung.September = fHS + b_NT_Daten * (v_i_Boiler - 70)
                        F_WW_Heizung.Oktober = fHS + b_NT_Daten * (v_i_Boiler - 70)
                        F_WW_Heizung.November = fHS + b_NT_Daten * (v_i_Boiler - 70)
                        F_WW_Heizung.Dezember = fHS + b_NT_Daten * (v_i_Boiler - 70)
                    Case Else
                        ' "NT" corrects with the monthly V_h_aRL_T_Normal against v_i_Boiler 40.
                        ' Example: circuit at 50 gives fHS + 0.0004 × (40 − 50) = fHS − 0.004.
                        F_WW_Heizung.Januar = fHS + b_NT_Daten * (v_i_Boiler - V_h_aRL_T_Normal.Januar)
                        ' Example: V_h_aRL_T_Normal 35 gives fHS + 0.0004 × 5 = fHS + 0.002.
                        F_WW_Heizung.Februar = fHS + b_NT_Daten * (v_i_Boiler - V_h_aRL_T_Normal.Februar)
                        F_WW_Heizung.Maerz = fHS + b_NT_Daten * (v_i_Boiler - V_h_aRL_T_Normal.Maerz)
                        F_WW_Heizung.April = fHS + b_NT_Daten * (v_i_Boiler - V_h_aRL_T_Normal.April)
                        F_WW_Heizung.Mai = fHS + b_NT_Daten * (v_i_Boiler - V_h_aRL_T_Normal.Mai)
                        F_WW_Heizung.Juni = fHS + b_NT_Daten * (v_i_Boiler - V_h_aRL_T_Normal.Juni)
                        F_WW_Heizung.Juli = fHS + b_NT_Daten * (v_i_Boiler - V_h_aRL_T_Normal.Juli)
                        F_WW_Heizung.August = fHS + b_NT_Daten * (v_i_Boiler - V_h_aRL_T_Normal.August)
                        F_WW_Heizung.September = fHS + b_NT_Daten * (v_i_Boiler - V_h_aRL_T_Normal.September)
                        F_WW_Heizung.Oktober = fHS + b_NT_Daten * (v_i_Boiler - V_h_aRL_T_Normal.Oktober)
                        F_WW_Heizung.November = fHS + b_NT_Daten * (v_i_Boiler - V_h_aRL_T_Normal.November)
                        F_WW_Heizung.Dezember = fHS + b_NT_Daten * (v_i_Boiler - V_h_aRL_T_Normal.Dezember)
                End Select

                'Verluste bei Teillast
                Q_P_Kg_L.Januar = (Norm_Primärenergiefaktor - F_WW_Heizung.Januar) / F_WW_Heizung.Januar * LKg_W * .Q_N
                ' Part-load loss rate: the surplus of the carrier factor over the efficiency,
                ' relative to the efficiency, applied to 0.3 × Q_N. Example: factor 1.0,
                ' efficiency 0.953, Q_N 20: (0.047 / 0.953) × 0.3 × 20 ≈ 0.30. A factor below the
                ' efficiency gives a negative loss.
                Q_P_Kg_L.Februar = (Norm_Primärenergiefaktor - F_WW_Heizung.Februar) / F_WW_Heizung.Februar * LKg_W * .Q_N
                ' Example for type 30 ("S") at Q_N 20 with carrier factor 1: F_WW_Heizung is 0.799
                ' − 0.008 = 0.791, so (0.209 / 0.791) × 0.3 × 20 ≈ 1.59.
                Q_P_Kg_L.Maerz = (Norm_Primärenergiefaktor - F_WW_Heizung.Maerz) / F_WW_Heizung.Maerz * LKg_W * .Q_N
                Q_P_Kg_L.April = (Norm_Primärenergiefaktor - F_WW_Heizung.April) / F_WW_Heizung.April * LKg_W * .Q_N
                Q_P_Kg_L.Mai = (Norm_Primärenergiefaktor - F_WW_Heizung.Mai) / F_WW_Heizung.Mai * LKg_W * .Q_N
                Q_P_Kg_L.Juni = (Norm_Primärenergiefaktor - F_WW_Heizung.Juni) / F_WW_Heizung.Juni * LKg_W * .Q_N
                Q_P_Kg_L.Juli = (Norm_Primärenergiefaktor - F_WW_Heizung.Juli) / F_WW_Heizung.Juli * LKg_W * .Q_N
                Q_P_Kg_L.August = (Norm_Primärenergiefaktor - F_WW_Heizung.August) / F_WW_Heizung.August * LKg_W * .Q_N
                Q_P_Kg_L.September = (Norm_Primärenergiefaktor - F_WW_Heizung.September) / F_WW_Heizung.September * LKg_W * .Q_N
                Q_P_Kg_L.Oktober = (Norm_Primärenergiefaktor - F_WW_Heizung.Oktober) / F_WW_Heizung.Oktober * LKg_W * .Q_N
                Q_P_Kg_L.November = (Norm_Primärenergiefaktor - F_WW_Heizung.November) / F_WW_Heizung.November * LKg_W * .Q_N
                Q_P_Kg_L.Dezember = (Norm_Primärenergiefaktor - F_WW_Heizung.Dezember) / F_WW_Heizung.Dezember * LKg_W * .Q_N

                F_WW_Heizung_L.Januar = d_fHS + a_NT_Daten * (v_a_s - V_h_aRL_T_Normal.Januar)
                ' Nominal-load efficiency corrected with a_NT_Daten against v_a_s 70. For "S" and
                ' "FS" the slope is 0, so this equals d_fHS.
                F_WW_Heizung_L.Februar = d_fHS + a_NT_Daten * (v_a_s - V_h_aRL_T_Normal.Februar)
                ' Example for "BW" with slope 0.0004: d_fHS 0.903 and V_h_aRL_T_Normal 40 give
                ' 0.903 + 0.0004 × 30 = 0.915. A circuit temperature above 70 lowers the value
                ' instead.
                F_WW_Heizung_L.Maerz = d_fHS + a_NT_Daten * (v_a_s - V_h_aRL_T_Normal.Maerz)
                F_WW_Heizung_L.April = d_fHS + a_NT_Daten * (v_a_s - V_h_aRL_T_Normal.April)
                F_WW_Heizung_L.Mai = d_fHS + a_NT_Daten * (v_a_s - V_h_aRL_T_Normal.Mai)
                F_WW_Heizung_L.Juni = d_fHS + a_NT_Daten * (v_a_s - V_h_aRL_T_Normal.Juni)
                F_WW_Heizung_L.Juli = d_fHS + a_NT_Daten * (v_a_s - V_h_aRL_T_Normal.Juli)
                F_WW_Heizung_L.August = d_fHS + a_NT_Daten * (v_a_s - V_h_aRL_T_Normal.August)
                F_WW_Heizung_L.September = d_fHS + a_NT_Daten * (v_a_s - V_h_aRL_T_Normal.September)
                F_WW_Heizung_L.Oktober = d_fHS + a_NT_Daten * (v_a_s - V_h_aRL_T_Normal.Oktober)
                F_WW_Heizung_L.November = d_fHS + a_NT_Daten * (v_a_s - V_h_aRL_T_Normal.November)
                F_WW_Heizung_L.Dezember = d_fHS + a_NT_Daten * (v_a_s - V_h_aRL_T_Normal.Dezember)

                'Verluste bei Nennlast
                Q_P_Kg_N.Januar = (Norm_Primärenergiefaktor - F_WW_Heizung_L.Januar) / F_WW_Heizung_L.Januar * .Q_N
                ' Nominal-load loss rate with the same ratio as the part-load one, but over the
                ' full Q_N. Example: factor 1.0, efficiency 0.903, Q_N 20: (0.097 / 0.903) × 20 ≈
                ' 2.15.
                Q_P_Kg_N.Februar = (Norm_Primärenergiefaktor - F_WW_Heizung_L.Februar) / F_WW_Heizung_L.Februar * .Q_N
                ' When F_WW_Heizung_L exceeds the carrier factor, this rate is negative and the
                ' upper piece slopes down from Q_P_Kg_L. Type 26, whose d_fHS can be above 1, can
                ' reach this with a factor of 1.
                Q_P_Kg_N.Maerz = (Norm_Primärenergiefaktor - F_WW_Heizung_L.Maerz) / F_WW_Heizung_L.Maerz * .Q_N
                Q_P_Kg_N.April = (Norm_Primärenergiefaktor - F_WW_Heizung_L.April) / F_WW_Heizung_L.April * .Q_N
                Q_P_Kg_N.Mai = (Norm_Primärenergiefaktor - F_WW_Heizung_L.Mai) / F_WW_Heizung_L.Mai * .Q_N
                Q_P_Kg_N.Juni = (Norm_Primärenergiefaktor - F_WW_Heizung_L.Juni) / F_WW_Heizung_L.Juni * .Q_N
                Q_P_Kg_N.Juli = (Norm_Primärenergiefaktor - F_WW_Heizung_L.Juli) / F_WW_Heizung_L.Juli * .Q_N
                Q_P_Kg_N.August = (Norm_Primärenergiefaktor - F_WW_Heizung_L.August) / F_WW_Heizung_L.August * .Q_N
                Q_P_Kg_N.September = (Norm_Primärenergiefaktor - F_WW_Heizung_L.September) / F_WW_Heizung_L.September * .Q_N
                Q_P_Kg_N.Oktober = (Norm_Primärenergiefaktor - F_WW_Heizung_L.Oktober) / F_WW_Heizung_L.Oktober * .Q_N
                Q_P_Kg_N.November = (Norm_Primärenergiefaktor - F_WW_Heizung_L.November) / F_WW_Heizung_L.November * .Q_N
                Q_P_Kg_N.Dezember = (Norm_Primärenergiefaktor - F_WW_Heizung_L.Dezember) / F_WW_Heizung_L.Dezember * .Q_N

                'Interpolation nach Belastungsgrad
                If plf_h_rB.Januar <= 0 Or plf_h_rB.Januar > 1 Then
                    ' Months with no positive load ratio get neither generator loss nor running
                    ' auxiliary power. This includes months whose Q_P_h is zero or negative. The
                    ' standby term with f_HS_B in the auxiliary-energy step still applies to them.
                    Q_P_Kg.Januar = 0
                    P_aux_g.Januar = 0
                Else
                    ' Two straight pieces over the load ratio. From 0 to 0.3 the loss runs from
                    ' Q_P_hs to Q_P_Kg_L; from 0.3 to 1 it runs from Q_P_Kg_L to Q_P_Kg_N. A ratio
                    ' of exactly 0.3 takes the upper piece, which starts at Q_P_Kg_L, so the
                    ' pieces meet.
                    If plf_h_rB.Januar < LKg_W Then
                        ' Example: ratio 0.15 gives 0.15 / 0.3 = 0.5, the midpoint of Q_P_hs and
                        ' Q_P_Kg_L. That rate is then multiplied by the hours t_h_rL_T minus
                        ' Tw_Anteil.
                        Q_P_Kg.Januar = (plf_h_rB.Januar / LKg_W * (Q_P_Kg_L.Januar - Q_P_hs.Januar) + Q_P_hs.Januar) * (t_h_rL_T.Januar - Tw_Anteil.Januar)
                        ' Auxiliary power uses the same breakpoint, from f_HS_B at zero load to
                        ' f_HS_L at 0.3. Its hours are applied in the auxiliary-energy step.
                        P_aux_g.Januar = plf_h_rB.Januar / LKg_W * (f_HS_L - f_HS_B) + f_HS_B
                    Else
                        ' Example: ratio 0.65 gives (0.65 − 0.3) / 0.7 = 0.5, the midpoint of
                        ' Q_P_Kg_L and Q_P_Kg_N. A capped ratio of 1 gives exactly Q_P_Kg_N.
                        Q_P_Kg.Januar = ((plf_h_rB.Januar - LKg_W) / (1 - LKg_W) * (Q_P_Kg_N.Januar - Q_P_Kg_L.Januar) + Q_P_Kg_L.Januar) * (t_h_rL_T.Januar - Tw_Anteil.Januar)
                        ' Above 0.3 the auxiliary power runs from f_HS_L to f_HS at full load.
                        P_aux_g.Januar = (plf_h_rB.Januar - LKg_W) / (1 - LKg_W) * (f_HS - f_HS_L) + f_HS_L
                    End If
                End If
                If plf_h_rB.Februar <= 0 Or plf_h_rB.Februar > 1 Then
                    Q_P_Kg.Februar = 0
                    P_aux_g.Februar = 0
                Else
                    If plf_h_rB.Februar < LKg_W Then
                        ' Example: Q_P_hs 0.204, Q_P_Kg_L 0.30 and ratio 0.15 give 0.5 × 0.096 +
                        ' 0.204 = 0.252. With 13 net hours that is ≈ 3.28 per day.
                        Q_P_Kg.Februar = (plf_h_rB.Februar / LKg_W * (Q_P_Kg_L.Februar - Q_P_hs.Februar) + Q_P_hs.Februar) * (t_h_rL_T.Februar - Tw_Anteil.Februar)
                        ' Example for type 5 at Q_N 20 and ratio 0.15: 0.5 × (0.022 − 0.015) +
                        ' 0.015 = 0.0185.
                        P_aux_g.Februar = plf_h_rB.Februar / LKg_W * (f_HS_L - f_HS_B) + f_HS_B
                    Else
                        ' Example: Q_P_Kg_L 0.30, Q_P_Kg_N 2.15 and ratio 0.65 give 0.5 × 1.85 +
                        ' 0.30 = 1.225. With 13 net hours that is ≈ 15.9 per day.
                        Q_P_Kg.Februar = ((plf_h_rB.Februar - LKg_W) / (1 - LKg_W) * (Q_P_Kg_N.Februar - Q_P_Kg_L.Februar) + Q_P_Kg_L.Februar) * (t_h_rL_T.Februar - Tw_Anteil.Februar)
                        ' Example for type 5 at Q_N 20 and ratio 0.65: 0.5 × (0.047 − 0.022) +
                        ' 0.022 = 0.0345.
                        P_aux_g.Februar = (plf_h_rB.Februar - LKg_W) / (1 - LKg_W) * (f_HS - f_HS_L) + f_HS_L
                    End If
                End If
                ' Every month repeats January's gate and pieces with its own ratio, rates and
                ' hours, so all twelve blocks must change together.
                If plf_h_rB.Maerz <= 0 Or plf_h_rB.Maerz > 1 Then
                    Q_P_Kg.Maerz = 0
                    P_aux_g.Maerz = 0
                Else
                    If plf_h_rB.Maerz < LKg_W Then
                        Q_P_Kg.Maerz = (plf_h_rB.Maerz / LKg_W * (Q_P_Kg_L.Maerz - Q_P_hs.Maerz) + Q_P_hs.Maerz) * (t_h_rL_T.Maerz - Tw_Anteil.Maerz)
                        P_aux_g.Maerz = plf_h_rB.Maerz / LKg_W * (f_HS_L - f_HS_B) + f_HS_B
                    Else
                        Q_P_Kg.Maerz = ((plf_h_rB.Maerz - LKg_W) / (1 - LKg_W) * (Q_P_Kg_N.Maerz - Q_P_Kg_L.Maerz) + Q_P_Kg_L.Maerz) * (t_h_rL_T.Maerz - Tw_Anteil.Maerz)
                        P_aux_g.Maerz = (plf_h_rB.Maerz - LKg_W) / (1 - LKg_W) * (f_HS - f_HS_L) + f_HS_L
                    End If
                End If
                If plf_h_rB.April <= 0 Or plf_h_rB.April > 1 Then
                    Q_P_Kg.April = 0
                    P_aux_g.April = 0
                Else
                    If plf_h_rB.April < LKg_W Then
                        Q_P_Kg.April = (plf_h_rB.April / LKg_W * (Q_P_Kg_L.April - Q_P_hs.April) + Q_P_hs.April) * (t_h_rL_T.April - Tw_Anteil.April)
                        P_aux_g.April = plf_h_rB.April / LKg_W * (f_HS_L - f_HS_B) + f_HS_B
                    Else
                        Q_P_Kg.April = ((plf_h_rB.April - LKg_W) / (1 - LKg_W) * (Q_P_Kg_N.April - Q_P_Kg_L.April) + Q_P_Kg_L.April) * (t_h_rL_T.April - Tw_Anteil.April)
                        P_aux_g.April = (plf_h_rB.April - LKg_W) / (1 - LKg_W) * (f_HS - f_HS_L) + f_HS_L
                    End If
                End If
                If plf_h_rB.Mai <= 0 Or plf_h_rB.Mai > 1 Then
                    Q_P_Kg.Mai = 0
                    P_aux_g.Mai = 0
                Else
                    If plf_h_rB.Mai < LKg_W Then
                        Q_P_Kg.Mai = (plf_h_rB.Mai / LKg_W * (Q_P_Kg_L.Mai - Q_P_hs.Mai) + Q_P_hs.Mai) * (t_h_rL_T.Mai - Tw_Anteil.Mai)
                        P_aux_g.Mai = plf_h_rB.Mai / LKg_W * (f_HS_L - f_HS_B) + f_HS_B
                    Else
                        Q_P_Kg.Mai = ((plf_h_rB.Mai - LKg_W) / (1 - LKg_W) * (Q_P_Kg_N.Mai - Q_P_Kg_L.Mai) + Q_P_Kg_L.Mai) * (t_h_rL_T.Mai - Tw_Anteil.Mai)
                        P_aux_g.Mai = (plf_h_rB.Mai - LKg_W) / (1 - LKg_W) * (f_HS - f_HS_L) + f_HS_L
                    End If
                End If
                If plf_h_rB.Juni <= 0 Or plf_h_rB.Juni > 1 Then
                    Q_P_Kg.Juni = 0
                    P_aux_g.Juni = 0
                Else
                    If plf_h_rB.Juni < LKg_W Then
                        Q_P_Kg.Juni = (plf_h_rB.Juni / LKg_W * (Q_P_Kg_L.Juni - Q_P_hs.Juni) + Q_P_hs.Juni) * (t_h_rL_T.Juni - Tw_Anteil.Juni)
                        P_aux_g.Juni = plf_h_rB.Juni / LKg_W * (f_HS_L - f_HS_B) + f_HS_B
                    Else
                        Q_P_Kg.Juni = ((plf_h_rB.Juni - LKg_W) / (1 - LKg_W) * (Q_P_Kg_N.Juni - Q_P_Kg_L.Juni) + Q_P_Kg_L.Juni) * (t_h_rL_T.Juni - Tw_Anteil.Juni)
                        P_aux_g.Juni = (plf_h_rB.Juni - LKg_W) / (1 - LKg_W) * (f_HS - f_HS_L) + f_HS_L
                    End If
                End If
                If plf_h_rB.Juli <= 0 Or plf_h_rB.Juli > 1 Then
                    Q_P_Kg.Juli = 0
                    P_aux_g.Juli = 0
                Else
                    If plf_h_rB.Juli < LKg_W Then
                        Q_P_Kg.Juli = (plf_h_rB.Juli / LKg_W * (Q_P_Kg_L.Juli - Q_P_hs.Juli) + Q_P_hs.Juli) * (t_h_rL_T.Juli - Tw_Anteil.Juli)
                        P_aux_g.Juli = plf_h_rB.Juli / LKg_W * (f_HS_L - f_HS_B) + f_HS_B
                    Else
                        Q_P_Kg.Juli = ((plf_h_rB.Juli - LKg_W) / (1 - LKg_W) * (Q_P_Kg_N.Juli - Q_P_Kg_L.Juli) + Q_P_Kg_L.Juli) * (t_h_rL_T.Juli - Tw_Anteil.Juli)
                        P_aux_g.Juli = (plf_h_rB.Juli - LKg_W) / (1 - LKg_W) * (f_HS - f_HS_L) + f_HS_L
                    End If
                End If
                If plf_h_rB.August <= 0 Or plf_h_rB.August > 1 Then
                    Q_P_Kg.August = 0
                    P_aux_g.August = 0
                Else
                    If plf_h_rB.August < LKg_W Then
                        Q_P_Kg.August = (plf_h_rB.August / LKg_W * (Q_P_Kg_L.August - Q_P_hs.August) + Q_P_hs.August) * (t_h_rL_T.August - Tw_Anteil.August)
                        P_aux_g.August = plf_h_rB.August / LKg_W * (f_HS_L - f_HS_B) + f_HS_B
                    Else
                        Q_P_Kg.August = ((plf_h_rB.August - LKg_W) / (1 - LKg_W) * (Q_P_Kg_N.August - Q_P_Kg_L.August) + Q_P_Kg_L.August) * (t_h_rL_T.August - Tw_Anteil.August)
                        P_aux_g.August = (plf_h_rB.August - LKg_W) / (1 - LKg_W) * (f_HS - f_HS_L) + f_HS_L
                    End If
                End If
                If plf_h_rB.September <= 0 Or plf_h_rB.September > 1 Then
                    Q_P_Kg.September = 0
                    P_aux_g.September = 0
                Else
                    If plf_h_rB.September < LKg_W Then
                        Q_P_Kg.September = (plf_h_rB.September / LKg_W * (Q_P_Kg_L.September - Q_P_hs.September) + Q_P_hs.September) * (t_h_rL_T.September - Tw_Anteil.September)
                        P_aux_g.September = plf_h_rB.September / LKg_W * (f_HS_L - f_HS_B) + f_HS_B
                    Else
                        Q_P_Kg.September = ((plf_h_rB.September - LKg_W) / (1 - LKg_W) * (Q_P_Kg_N.September - Q_P_Kg_L.September) + Q_P_Kg_L.September) * (t_h_rL_T.September - Tw_Anteil.September)
                        P_aux_g.September = (plf_h_rB.September - LKg_W) / (1 - LKg_W) * (f_HS - f_HS_L) + f_HS_L
                    End If
                End If
                If plf_h_rB.Oktober <= 0 Or plf_h_rB.Oktober > 1 Then
                    Q_P_Kg.Oktober = 0
                    P_aux_g.Oktober = 0
                Else
                    If plf_h_rB.Oktober < LKg_W Then
                        Q_P_Kg.Oktober = (plf_h_rB.Oktober / LKg_W * (Q_P_Kg_L.Oktober - Q_P_hs.Oktober) + Q_P_hs.Oktober) * (t_h_rL_T.Oktober - Tw_Anteil.Oktober)
                        P_aux_g.Oktober = plf_h_rB.Oktober / LKg_W * (f_HS_L - f_HS_B) + f_HS_B
                    Else
                        Q_P_Kg.Oktober = ((plf_h_rB.Oktober - LKg_W) / (1 - LKg_W) * (Q_P_Kg_N.Oktober - Q_P_Kg_L.Oktober) + Q_P_Kg_L.Oktober) * (t_h_rL_T.Oktober - Tw_Anteil.Oktober)
                        P_aux_g.Oktober = (plf_h_rB.Oktober - LKg_W) / (1 - LKg_W) * (f_HS - f_HS_L) + f_HS_L
                    End If
                End If
                If plf_h_rB.November <= 0 Or plf_h_rB.November > 1 Then
                    Q_P_Kg.November = 0
                    P_aux_g.November = 0
                Else
                    If plf_h_rB.November < LKg_W Then
                        Q_P_Kg.November = (plf_h_rB.November / LKg_W * (Q_P_Kg_L.November - Q_P_hs.November) + Q_P_hs.November) * (t_h_rL_T.November - Tw_Anteil.November)
                        P_aux_g.November = plf_h_rB.November / LKg_W * (f_HS_L - f_HS_B) + f_HS_B
                    Else
                        Q_P_Kg.November = ((plf_h_rB.November - LKg_W) / (1 - LKg_W) * (Q_P_Kg_N.November - Q_P_Kg_L.November) + Q_P_Kg_L.November) * (t_h_rL_T.November - Tw_Anteil.November)
                        P_aux_g.November = (plf_h_rB.November - LKg_W) / (1 - LKg_W) * (f_HS - f_HS_L) + f_HS_L
                    End If
                End If
                If plf_h_rB.Dezember <= 0 Or plf_h_rB.Dezember > 1 Then
                    Q_P_Kg.Dezember = 0
                    P_aux_g.Dezember = 0
                Else
                    If plf_h_rB.Dezember < LKg_W Then
                        Q_P_Kg.Dezember = (plf_h_rB.Dezember / LKg_W * (Q_P_Kg_L.Dezember - Q_P_hs.Dezember) + Q_P_hs.Dezember) * (t_h_rL_T.Dezember - Tw_Anteil.Dezember)
                        P_aux_g.Dezember = plf_h_rB.Dezember / LKg_W * (f_HS_L - f_HS_B) + f_HS_B
                    Else
                        Q_P_Kg.Dezember = ((plf_h_rB.Dezember - LKg_W) / (1 - LKg_W) * (Q_P_Kg_N.Dezember - Q_P_Kg_L.Dezember) + Q_P_Kg_L.Dezember) * (t_h_rL_T.Dezember - Tw_Anteil.Dezember)
                        P_aux_g.Dezember = (plf_h_rB.Dezember - LKg_W) / (1 - LKg_W) * (f_HS - f_HS_L) + f_HS_L
                    End If
                End If

                'Erzeugerverluste
                If Q_P_h.Januar > 0 Then
                    ' Q_P_Kg already holds the daily hours, so multiplying by d_h_rB gives the
                    ' month. A month with no positive output is forced to zero, even if the
                    ' interpolation produced a value.
                    Q_h_g_Ergebnis.Januar = Q_P_Kg.Januar * d_h_rB.Januar
                Else
                    Q_h_g_Ergebnis.Januar = 0
                End If
                If Q_P_h.Februar > 0 Then
                    ' Example: 15.9 per day × 28 days ≈ 445 for the month.
                    Q_h_g_Ergebnis.Februar = Q_P_Kg.Februar * d_h_rB.Februar
                Else
                    Q_h_g_Ergebnis.Februar = 0
                End If
                If Q_P_h.Maerz > 0 Then
                    Q_h_g_Ergebnis.Maerz = Q_P_Kg.Maerz * d_h_rB.Maerz
                Else
                    Q_h_g_Ergebnis.Maerz = 0
                End If
                If Q_P_h.April > 0 Then
                    Q_h_g_Ergebnis.April = Q_P_Kg.April * d_h_rB.April
                Else
                    Q_h_g_Ergebnis.April = 0
                End If
                If Q_P_h.Mai > 0 Then
                    Q_h_g_Ergebnis.Mai = Q_P_Kg.Mai * d_h_rB.Mai
                Else
                    Q_h_g_Ergebnis.Mai = 0
                End If
                If Q_P_h.Juni > 0 Then
                    Q_h_g_Ergebnis.Juni = Q_P_Kg.Juni * d_h_rB.Juni
                Else
                    Q_h_g_Ergebnis.Juni = 0
                End If
                If Q_P_h.Juli > 0 Then
                    Q_h_g_Ergebnis.Juli = Q_P_Kg.Juli * d_h_rB.Juli
                Else
                    Q_h_g_Ergebnis.Juli = 0
                End If
                If Q_P_h.August > 0 Then
                    Q_h_g_Ergebnis.August = Q_P_Kg.August * d_h_rB.August
                Else
                    Q_h_g_Ergebnis.August = 0
                End If
                If Q_P_h.September > 0 Then
                    Q_h_g_Ergebnis.September = Q_P_Kg.September * d_h_rB.September
                Else
                    Q_h_g_Ergebnis.September = 0
                End If
                If Q_P_h.Oktober > 0 Then
                    Q_h_g_Ergebnis.Oktober = Q_P_Kg.Oktober * d_h_rB.Oktober
                Else
                    Q_h_g_Ergebnis.Oktober = 0
                End If
                If Q_P_h.November > 0 Then
                    Q_h_g_Ergebnis.November = Q_P_Kg.November * d_h_rB.November
                Else
                    Q_h_g_Ergebnis.November = 0
                End If
                If Q_P_h.Dezember > 0 Then
                    Q_h_g_Ergebnis.Dezember = Q_P_Kg.Dezember * d_h_rB.Dezember
                Else
                    Q_h_g_Ergebnis.Dezember = 0
                End If

                'Verluste in die Zone
                If DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Zone > 0 Then
                    ' The same Q_P_h > 0 gate as the generator loss decides which months give
                    ' anything to the zone.
                    If Q_P_h.Januar > 0 Then
                        ' Zone share of the standby loss: the f_Aufstellung part of it, times the
                        ' firing rate, the hours net of Tw_Anteil and the operating days. It does
                        ' not depend on the load ratio, so it applies to every month with positive
                        ' output.
                        Q_h_g_l_Ergebnis.Januar = v_i_Erzeuger_FT_Anteil.Januar * (.Q_N / d_fHS) * (t_h_rL_T.Januar - Tw_Anteil.Januar) * d_h_rB.Januar
                    Else
                        Q_h_g_l_Ergebnis.Januar = 0
                    End If
                    If Q_P_h.Februar > 0 Then
                        ' Example for type 1: 0.0069 × (20 / 0.903) ≈ 0.153, × 13 net hours × 28
                        ' days ≈ 55.6.
                        Q_h_g_l_Ergebnis.Februar = v_i_Erzeuger_FT_Anteil.Februar * (.Q_N / d_fHS) * (t_h_rL_T.Februar - Tw_Anteil.Februar) * d_h_rB.Februar
                    Else
                        Q_h_g_l_Ergebnis.Februar = 0
                    End If
                    If Q_P_h.Maerz > 0 Then
                        Q_h_g_l_Ergebnis.Maerz = v_i_Erzeuger_FT_Anteil.Maerz * (.Q_N / d_fHS) * (t_h_rL_T.Maerz - Tw_Anteil.Maerz) * d_h_rB.Maerz
                    Else
                        Q_h_g_l_Ergebnis.Maerz = 0
                    End If
                    If Q_P_h.April > 0 Then
                        Q_h_g_l_Ergebnis.April = v_i_Erzeuger_FT_Anteil.April * (.Q_N / d_fHS) * (t_h_rL_T.April - Tw_Anteil.April) * d_h_rB.April
                    End If
                    If Q_P_h.Mai > 0 Then
                        Q_h_g_l_Ergebnis.Mai = v_i_Erzeuger_FT_Anteil.Mai * (.Q_N / d_fHS) * (t_h_rL_T.Mai - Tw_Anteil.Mai) * d_h_rB.Mai
                    Else
                        Q_h_g_l_Ergebnis.Mai = 0
                    End If
                    If Q_P_h.Juni > 0 Then
                        Q_h_g_l_Ergebnis.Juni = v_i_Erzeuger_FT_Anteil.Juni * (.Q_N / d_fHS) * (t_h_rL_T.Juni - Tw_Anteil.Juni) * d_h_rB.Juni
                    Else
                        Q_h_g_l_Ergebnis.Juni = 0
                    End If
                    If Q_P_h.Juli > 0 Then
                        Q_h_g_l_Ergebnis.Juli = v_i_Erzeuger_FT_Anteil.Juli * (.Q_N / d_fHS) * (t_h_rL_T.Juli - Tw_Anteil.Juli) * d_h_rB.Juli
                    Else
                        Q_h_g_l_Ergebnis.Juli = 0
                    End If
                    If Q_P_h.August > 0 Then
                        Q_h_g_l_Ergebnis.August = v_i_Erzeuger_FT_Anteil.August * (.Q_N / d_fHS) * (t_h_rL_T.August - Tw_Anteil.August) * d_h_rB.August
                    Else
                        Q_h_g_l_Ergebnis.August = 0
                    End If
                    If Q_P_h.September > 0 Then
                        Q_h_g_l_Ergebnis.September = v_i_Erzeuger_FT_Anteil.September * (.Q_N / d_fHS) * (t_h_rL_T.September - Tw_Anteil.September) * d_h_rB.September
                    Else
                        Q_h_g_l_Ergebnis.September = 0
                    End If
                    If Q_P_h.Oktober > 0 Then
                        Q_h_g_l_Ergebnis.Oktober = v_i_Erzeuger_FT_Anteil.Oktober * (.Q_N / d_fHS) * (t_h_rL_T.Oktober - Tw_Anteil.Oktober) * d_h_rB.Oktober
                    Else
                        Q_h_g_l_Ergebnis.Oktober = 0
                    End If
                    If Q_P_h.November > 0 Then
                        Q_h_g_l_Ergebnis.November = v_i_Erzeuger_FT_Anteil.November * (.Q_N / d_fHS) * (t_h_rL_T.November - Tw_Anteil.November) * d_h_rB.November
                    Else
                        Q_h_g_l_Ergebnis.November = 0
                    End If
                    If Q_P_h.Dezember > 0 Then
                        Q_h_g_l_Ergebnis.Dezember = v_i_Erzeuger_FT_Anteil.Dezember * (.Q_N / d_fHS) * (t_h_rL_T.Dezember - Tw_Anteil.Dezember) * d_h_rB.Dezember
                    Else
                        Q_h_g_l_Ergebnis.Dezember = 0
                    End If
                Else
                    ' A generator outside the zone gives nothing to the zone for any month.
                    Q_h_g_l_Ergebnis = Nullnummer(0)
                End If

                'Hilfsenergie
                Q_h_g_aux_Ergebnis.Januar = P_aux_g.Januar * (t_h_rL.Januar - Tw_Anteil.Januar * Konstante.Anzahl_Tage.Januar * d_Nutz / 365) + f_HS_B * (24 * Konstante.Anzahl_Tage.Januar - t_h_rL.Januar)
                ' Running auxiliary energy plus standby auxiliary energy. Multiplication binds
                ' before subtraction, so Tw_Anteil × days × d_Nutz / 365 is subtracted from t_h_rL
                ' as hours. Example: 2 × 31 × 250 / 365 ≈ 42.5 hours. The standby part covers the
                ' rest of the month: 24 × 31 = 744 hours in January minus t_h_rL, all at f_HS_B.
                Q_h_g_aux_Ergebnis.Februar = P_aux_g.Februar * (t_h_rL.Februar - Tw_Anteil.Februar * Konstante.Anzahl_Tage.Februar * d_Nutz / 365) + f_HS_B * (24 * Konstante.Anzahl_Tage.Februar - t_h_rL.Februar)
                ' Example for March with P_aux_g 0.0345, t_h_rL 400 and Tw_Anteil 0: 0.0345 × 400
                ' = 13.8 running, plus 0.015 × (744 − 400) = 5.16 standby, ≈ 18.96 in all.
                Q_h_g_aux_Ergebnis.Maerz = P_aux_g.Maerz * (t_h_rL.Maerz - Tw_Anteil.Maerz * Konstante.Anzahl_Tage.Maerz * d_Nutz / 365) + f_HS_B * (24 * Konstante.Anzahl_Tage.Maerz - t_h_rL.Maerz)
                ' Unlike the loss series there is no Q_P_h > 0 gate. A month with P_aux_g of 0
                ' still gets f_HS_B for every hour outside t_h_rL, e.g. 0.015 × 720 = 10.8 for
                ' April when t_h_rL is 0. A t_h_rL above 24 × days makes the standby term
                ' negative.
                Q_h_g_aux_Ergebnis.April = P_aux_g.April * (t_h_rL.April - Tw_Anteil.April * Konstante.Anzahl_Tage.April * d_Nutz / 365) + f_HS_B * (24 * Konstante.Anzahl_Tage.April - t_h_rL.April)
                ' The factor d_Nutz / 365 turns Tw_Anteil × the month's days into the hours
                ' removed. With d_Nutz of 365 it is simply Tw_Anteil × days.
                Q_h_g_aux_Ergebnis.Mai = P_aux_g.Mai * (t_h_rL.Mai - Tw_Anteil.Mai * Konstante.Anzahl_Tage.Mai * d_Nutz / 365) + f_HS_B * (24 * Konstante.Anzahl_Tage.Mai - t_h_rL.Mai)
                Q_h_g_aux_Ergebnis.Juni = P_aux_g.Juni * (t_h_rL.Juni - Tw_Anteil.Juni * Konstante.Anzahl_Tage.Juni * d_Nutz / 365) + f_HS_B * (24 * Konstante.Anzahl_Tage.Juni - t_h_rL.Juni)
                Q_h_g_aux_Ergebnis.Juli = P_aux_g.Juli * (t_h_rL.Juli - Tw_Anteil.Juli * Konstante.Anzahl_Tage.Juli * d_Nutz / 365) + f_HS_B * (24 * Konstante.Anzahl_Tage.Juli - t_h_rL.Juli)
                Q_h_g_aux_Ergebnis.August = P_aux_g.August * (t_h_rL.August - Tw_Anteil.August * Konstante.Anzahl_Tage.August * d_Nutz / 365) + f_HS_B * (24 * Konstante.Anzahl_Tage.August - t_h_rL.August)
                Q_h_g_aux_Ergebnis.September = P_aux_g.September * (t_h_rL.September - Tw_Anteil.September * Konstante.Anzahl_Tage.September * d_Nutz / 365) + f_HS_B * (24 * Konstante.Anzahl_Tage.September - t_h_rL.September)
                Q_h_g_aux_Ergebnis.Oktober = P_aux_g.Oktober * (t_h_rL.Oktober - Tw_Anteil.Oktober * Konstante.Anzahl_Tage.Oktober * d_Nutz / 365) + f_HS_B * (24 * Konstante.Anzahl_Tage.Oktober - t_h_rL.Oktober)
                Q_h_g_aux_Ergebnis.November = P_aux_g.November * (t_h_rL.November - Tw_Anteil.November * Konstante.Anzahl_Tage.November * d_Nutz / 365) + f_HS_B * (24 * Konstante.Anzahl_Tage.November - t_h_rL.November)
                Q_h_g_aux_Ergebnis.Dezember = P_aux_g.Dezember * (t_h_rL.Dezember - Tw_Anteil.Dezember * Konstante.Anzahl_Tage.Dezember * d_Nutz / 365) + f_HS_B * (24 * Konstante.Anzahl_Tage.Dezember - t_h_rL.Dezember)

                'Selectierte 
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Only the series of the chosen use are replaced. The other use keeps
                        ' whatever an earlier call wrote.
                        .Q_h_g_Normal = Q_h_g_Ergebnis
                        .Q_h_g_l_Normal = Q_h_g_l_Ergebnis
                        .Q_h_g_aux_Normal = Q_h_g_aux_Ergebnis
                    Case VarNutzung.WE
                        .Q_h_g_WE = Q_h_g_Ergebnis
                        .Q_h_g_l_WE = Q_h_g_l_Ergebnis
                        .Q_h_g_aux_WE = Q_h_g_aux_Ergebnis
                End Select


                'Achtung Referenzgebäude beachten
                'Stufenweise Berechnung
                If DLL_Referenzgebaeude = True Then
                    v_i_Erzeuger_FB = 0
                End If

            End With

        Catch ex As Exception
            ' Rethrows the caught exception with its stack trace intact. No result or input field
            ' is reset beforehand.
            Throw
        End Try
    End Sub

End Class
