Imports System.Math
Imports DLL_18599.Tabellen18599_2025
Imports DLL_Structure

Partial Public Class Class_18599_5_2025
    ''' <summary>
    ''' Computes, month by month, the generator losses and auxiliary energy of a fuel-fired heat
    ''' generator for one usage variant (Nutz or WE) of plant DLL_Anlagennummer. It picks a fixed
    ''' parameter row from Erzeuger_Typ and derives efficiencies, standby loss and auxiliary power
    ''' from the nominal output .Q_N. It then interpolates these at each month's load ratio and
    ''' stores Q_h_g, Q_h_g_l and Q_h_g_aux for that variant. The demand terms, the temperature
    ''' series V_HK_m_g and V_RL_m_g, and .Q_N must be filled for the variant before the call.
    ''' </summary>
    Sub Berechnung_Heizung_Brennstoffgespeiste_Systeme(Nutzung As VarNutzung)
        ' An exception in any step ends the method without being rethrown. Result fields assigned
        ' before the failing step keep their new values, and the rest keep whatever they held
        ' before.
        Try

            Dim Q_h_max As Single

            ' Members with a leading dot live in DLL_Zone_Ergebnisse: .Q_N, the demand terms, the
            ' temperature series and the result fields. Class-level members such as d_h_rB,
            ' t_h_rL_T, t_h_rL and d_Nutz are read without it.
            With DLL_Zone_Ergebnisse

                Q_h_max = DLL_Zone.Q_h_max.Januar / 1000

                Dim v_i As VarErgebnisse
                Dim V_HK_m As VarErgebnisse

                ' v_i is the monthly temperature series that the boiler temperature is measured
                ' against in the q_B_theta step, chosen here per usage variant.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        v_i = DLL_v_i_Erzeuger_Normal
                        V_HK_m = .V_HK_m_g_Normal
                    Case VarNutzung.WE
                        v_i = DLL_v_i_Erzeuger_WE
                        V_HK_m = .V_HK_m_g_WE
                End Select

                ' With Erzeuger_Zone = 0 the variant-specific v_i is replaced by the
                ' Tabelle_20_unbeheizt series. The same test also sets Aufstellung_ausserhalb and
                ' decides whether Q_h_d_l is computed near the end.
                If DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Zone = 0 Then
                    v_i = Tabelle_20_unbeheizt()
                End If

                ' Auswahl der Eingangswerte zur Berechnung der Kesselwerte
                Dim NKW_95_Kessel As Single
                ' Each pair is a base value and a coefficient applied to .Q_N. NKW_95 and TKW_75
                ' give the full- and part-load efficiencies as (base +
                ' coefficient·log10(Q_N))/100. e_Kessel gives the standby loss as
                ' e_Kessel·Q_N^coefficient/100. If Erzeuger_Typ matches no Case below, all of them
                ' stay 0.
                Dim NKW_95_Kessel_Ableitung As Single
                Dim TKW_75_Kessel As Single
                Dim TKW_75_Kessel_Ableitung As Single
                Dim e_Kessel As Single
                Dim e_Kessel_Ableitung As Single

                ' These nine values form three power laws a + b·Q_N^c, scaled by 1/1000. They are
                ' full load (P_WE, dP_WE, t_1_30_soll_BW), part load (dp_1_30_BW, P_KV_1_30_NT,
                ' k_N_KV) and standby (s_V_100, b_V_100, P_V_100). The role of each value is fixed
                ' by its position in the P_g_100, P_g_30 and P_g_0 formulas, so check those before
                ' editing a row.
                Dim P_WE As Single
                Dim dP_WE As Single
                Dim t_1_30_soll_BW As Single
                Dim dp_1_30_BW As Single
                Dim P_KV_1_30_NT As Single
                Dim k_N_KV As Single
                Dim s_V_100 As Single
                Dim b_V_100 As Single
                Dim P_V_100 As Single

                ' Kesselart picks the correction constants and the temperature used in q_B_theta
                ' and e_Kessel_30_korr; only "BW", "NT", "S" and "FS" are handled. NT_KV_konstant
                ' selects the factor 0.5 instead of 0.75 for Faktor_f_NB_T.
                ' NT_Speicher_im_beheizten_Raum lets P_g_0 drop to 0, and Brennwert enables the
                ' 1.4 aux-power surcharge.
                Dim Kesselart As String
                Dim NT_KV_konstant As Boolean
                Dim NT_Speicher_im_beheizten_Raum As Boolean
                ' True exactly when Erzeuger_Zone = 0. It is read only by the 1.4 surcharge, which
                ' also requires Brennwert.
                Dim Aufstellung_ausserhalb As Boolean = (DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Zone = 0)
                Dim Brennwert As Boolean

                ' Erzeuger_Typ selects one fixed parameter row. Grouped Cases write the first code
                ' of their group back into DLL_Zone.Heizung, so later readers of Erzeuger_Typ see
                ' 11, 20, 23 or 38 instead of 12, 21/22, 24/25 or 39. An unlisted code leaves
                ' every parameter at 0 and Kesselart at Nothing.
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ

                    ' Types 1 to 4 are class "BW" and share the aux rows 0/45/0.48, 0/15/0.48 and
                    ' 15/0/0. They differ only in efficiency bases and standby-loss constants.
                    ' Type 1 at Q_N = 10: e_Kessel_100 = (89 + 1·1)/100 = 0.90, e_Kessel_30 = (95
                    ' + 1)/100 = 0.96.
                    Case 1
                        ' Kessel
                        NKW_95_Kessel = 89
                        NKW_95_Kessel_Ableitung = 1
                        TKW_75_Kessel = 95
                        TKW_75_Kessel_Ableitung = 1
                        e_Kessel = 7
                        e_Kessel_Ableitung = -0.37

                        P_WE = 0
                        dP_WE = 45
                        t_1_30_soll_BW = 0.48
                        dp_1_30_BW = 0
                        P_KV_1_30_NT = 15
                        k_N_KV = 0.48
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "BW"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = False

                    ' Type 2 at Q_N = 10: e_Kessel_100 = (91 + 1)/100 = 0.92 and e_Kessel_30 =
                    ' (97.5 + 1)/100 = 0.985. Its standby constants 7 and -0.37 match type 1.
                    Case 2
                        ' Kessel
                        NKW_95_Kessel = 91
                        NKW_95_Kessel_Ableitung = 1
                        TKW_75_Kessel = 97.5
                        TKW_75_Kessel_Ableitung = 1
                        e_Kessel = 7
                        e_Kessel_Ableitung = -0.37

                        P_WE = 0
                        dP_WE = 45
                        t_1_30_soll_BW = 0.48
                        dp_1_30_BW = 0
                        P_KV_1_30_NT = 15
                        k_N_KV = 0.48
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "BW"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = False

                    ' Type 3 at Q_N = 10: e_Kessel_100 = 0.93 and e_Kessel_30 = (98 + 1)/100 =
                    ' 0.99. All other values equal type 2.
                    Case 3
                        ' Kessel
                        NKW_95_Kessel = 92
                        NKW_95_Kessel_Ableitung = 1
                        TKW_75_Kessel = 98
                        TKW_75_Kessel_Ableitung = 1
                        e_Kessel = 7
                        e_Kessel_Ableitung = -0.37

                        P_WE = 0
                        dP_WE = 45
                        t_1_30_soll_BW = 0.48
                        dp_1_30_BW = 0
                        P_KV_1_30_NT = 15
                        k_N_KV = 0.48
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "BW"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = False

                    ' Type 4 at Q_N = 10: e_Kessel_100 = 0.95 and e_Kessel_30 = (103 + 1)/100 =
                    ' 1.04, a part-load efficiency above 1. Its standby loss is q_B_70 =
                    ' 4·10^-0.4/100 ≈ 0.0159.
                    Case 4
                        ' Kessel
                        NKW_95_Kessel = 94
                        NKW_95_Kessel_Ableitung = 1
                        TKW_75_Kessel = 103
                        TKW_75_Kessel_Ableitung = 1
                        e_Kessel = 4
                        e_Kessel_Ableitung = -0.4

                        P_WE = 0
                        dP_WE = 45
                        t_1_30_soll_BW = 0.48
                        dp_1_30_BW = 0
                        P_KV_1_30_NT = 15
                        k_N_KV = 0.48
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "BW"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = False

                    ' Types 5 and 6 are class "NT" with NT_KV_konstant, so Faktor_f_NB_T is 0.5.
                    ' Their aux rows are 40/0.35/1, 20/0.1/1 and 15/0/0, linear in Q_N. At Q_N =
                    ' 20: P_g_100 = (40 + 7)/1000 = 0.047, P_g_30 = (20 + 2)/1000 = 0.022 and
                    ' P_g_0 = 0.015.
                    Case 5
                        ' Kessel
                        NKW_95_Kessel = 85.5
                        NKW_95_Kessel_Ableitung = 1.5
                        TKW_75_Kessel = 86
                        TKW_75_Kessel_Ableitung = 1.5
                        e_Kessel = 6
                        e_Kessel_Ableitung = -0.32

                        P_WE = 40
                        dP_WE = 0.35
                        t_1_30_soll_BW = 1
                        dp_1_30_BW = 20
                        P_KV_1_30_NT = 0.1
                        k_N_KV = 1
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "NT"
                        NT_KV_konstant = True
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = False

                    ' Type 6 at Q_N = 10: e_Kessel_100 = (88.5 + 1.5)/100 = 0.90 and e_Kessel_30 =
                    ' (89 + 1.5)/100 = 0.905. Its standby loss is q_B_70 = 4.5·10^-0.4/100 ≈
                    ' 0.0179.
                    Case 6
                        ' Kessel
                        NKW_95_Kessel = 88.5
                        NKW_95_Kessel_Ableitung = 1.5
                        TKW_75_Kessel = 89
                        TKW_75_Kessel_Ableitung = 1.5
                        e_Kessel = 4.5
                        e_Kessel_Ableitung = -0.4

                        P_WE = 40
                        dP_WE = 0.35
                        t_1_30_soll_BW = 1
                        dp_1_30_BW = 20
                        P_KV_1_30_NT = 0.1
                        k_N_KV = 1
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "NT"
                        NT_KV_konstant = True
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = False

                    ' Types 7 to 16 are class "NT" without NT_KV_konstant, so Faktor_f_NB_T is
                    ' 0.75, and they reuse the aux rows of types 1 to 4. Type 7 at Q_N = 10:
                    ' e_Kessel_100 = (84 + 1.5)/100 = 0.855 and e_Kessel_30 = (82 + 1.5)/100 =
                    ' 0.835.
                    Case 7
                        ' Kessel
                        NKW_95_Kessel = 84
                        NKW_95_Kessel_Ableitung = 1.5
                        TKW_75_Kessel = 82
                        TKW_75_Kessel_Ableitung = 1.5
                        e_Kessel = 7
                        e_Kessel_Ableitung = -0.37

                        P_WE = 0
                        dP_WE = 45
                        t_1_30_soll_BW = 0.48
                        dp_1_30_BW = 0
                        P_KV_1_30_NT = 15
                        k_N_KV = 0.48
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "NT"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = False

                    ' Type 8 at Q_N = 10 has equal full- and part-load efficiency, (86 + 1.5)/100
                    ' = 0.875. Codes 11 and 12 use the same values.
                    Case 8
                        ' Kessel
                        NKW_95_Kessel = 86
                        NKW_95_Kessel_Ableitung = 1.5
                        TKW_75_Kessel = 86
                        TKW_75_Kessel_Ableitung = 1.5
                        e_Kessel = 7
                        e_Kessel_Ableitung = -0.37

                        P_WE = 0
                        dP_WE = 45
                        t_1_30_soll_BW = 0.48
                        dp_1_30_BW = 0
                        P_KV_1_30_NT = 15
                        k_N_KV = 0.48
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "NT"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = False

                    ' Type 9 at Q_N = 10: e_Kessel_100 = 0.90 and e_Kessel_30 = 0.905. Its standby
                    ' loss is q_B_70 = 4.25·10^-0.4/100 ≈ 0.0169.
                    Case 9
                        ' Kessel
                        NKW_95_Kessel = 88.5
                        NKW_95_Kessel_Ableitung = 1.5
                        TKW_75_Kessel = 89
                        TKW_75_Kessel_Ableitung = 1.5
                        e_Kessel = 4.25
                        e_Kessel_Ableitung = -0.4

                        P_WE = 0
                        dP_WE = 45
                        t_1_30_soll_BW = 0.48
                        dp_1_30_BW = 0
                        P_KV_1_30_NT = 15
                        k_N_KV = 0.48
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "NT"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = False

                    ' Type 10 at Q_N = 10: e_Kessel_100 = 0.875 and e_Kessel_30 = (85 + 1.5)/100 =
                    ' 0.865.
                    Case 10
                        ' Kessel
                        NKW_95_Kessel = 86
                        NKW_95_Kessel_Ableitung = 1.5
                        TKW_75_Kessel = 85
                        TKW_75_Kessel_Ableitung = 1.5
                        e_Kessel = 7
                        e_Kessel_Ableitung = -0.37

                        P_WE = 0
                        dP_WE = 45
                        t_1_30_soll_BW = 0.48
                        dp_1_30_BW = 0
                        P_KV_1_30_NT = 15
                        k_N_KV = 0.48
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "NT"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = False

                    Case 11, 12
                        ' Code 12 is stored as 11 in the plant record, so any later reader of
                        ' Erzeuger_Typ sees 11, including a repeated call of this method.
                        DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ = 11
                        ' Kessel
                        NKW_95_Kessel = 86
                        NKW_95_Kessel_Ableitung = 1.5
                        TKW_75_Kessel = 86
                        TKW_75_Kessel_Ableitung = 1.5
                        e_Kessel = 7
                        e_Kessel_Ableitung = -0.37

                        P_WE = 0
                        dP_WE = 45
                        t_1_30_soll_BW = 0.48
                        dp_1_30_BW = 0
                        P_KV_1_30_NT = 15
                        k_N_KV = 0.48
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "NT"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = False

                    ' Types 13 to 16 have e_Kessel_Ableitung = 0, so Q_N^0 = 1 and q_B_70 is the
                    ' flat value e_Kessel/100 for any Q_N. For type 13 that is 0.022.
                    Case 13
                        ' Kessel
                        NKW_95_Kessel = 86
                        NKW_95_Kessel_Ableitung = 1.5
                        TKW_75_Kessel = 82
                        TKW_75_Kessel_Ableitung = 1.5
                        e_Kessel = 2.2
                        e_Kessel_Ableitung = 0

                        P_WE = 0
                        dP_WE = 45
                        t_1_30_soll_BW = 0.48
                        dp_1_30_BW = 0
                        P_KV_1_30_NT = 15
                        k_N_KV = 0.48
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "NT"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = False

                    ' Type 14 has the lowest flat standby loss, q_B_70 = 1.2/100 = 0.012. Its
                    ' efficiencies match type 13.
                    Case 14
                        ' Kessel
                        NKW_95_Kessel = 86
                        NKW_95_Kessel_Ableitung = 1.5
                        TKW_75_Kessel = 82
                        TKW_75_Kessel_Ableitung = 1.5
                        e_Kessel = 1.2
                        e_Kessel_Ableitung = 0

                        P_WE = 0
                        dP_WE = 45
                        t_1_30_soll_BW = 0.48
                        dp_1_30_BW = 0
                        P_KV_1_30_NT = 15
                        k_N_KV = 0.48
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "NT"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = False

                    ' Type 15 at Q_N = 10: e_Kessel_100 = (84 + 1.5)/100 = 0.855. Its flat standby
                    ' loss of 0.022 matches type 13.
                    Case 15
                        ' Kessel
                        NKW_95_Kessel = 84
                        NKW_95_Kessel_Ableitung = 1.5
                        TKW_75_Kessel = 82
                        TKW_75_Kessel_Ableitung = 1.5
                        e_Kessel = 2.2
                        e_Kessel_Ableitung = 0

                        P_WE = 0
                        dP_WE = 45
                        t_1_30_soll_BW = 0.48
                        dp_1_30_BW = 0
                        P_KV_1_30_NT = 15
                        k_N_KV = 0.48
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "NT"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = False

                    ' Type 16 carries the same values as type 13.
                    Case 16
                        ' Kessel
                        NKW_95_Kessel = 86
                        NKW_95_Kessel_Ableitung = 1.5
                        TKW_75_Kessel = 82
                        TKW_75_Kessel_Ableitung = 1.5
                        e_Kessel = 2.2
                        e_Kessel_Ableitung = 0

                        P_WE = 0
                        dP_WE = 45
                        t_1_30_soll_BW = 0.48
                        dp_1_30_BW = 0
                        P_KV_1_30_NT = 15
                        k_N_KV = 0.48
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "NT"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = False

                    ' Types 20 to 22 are stored as 20 and form class "FS" with Brennwert = True.
                    ' Their aux powers grow linearly with Q_N. At Q_N = 10: P_g_100 = (40 +
                    ' 2·10)/1000 = 0.06, P_g_30 = 1.8·10/1000 = 0.018 and P_g_0 = (5 +
                    ' 0.2·10)/1000 = 0.007. With Erzeuger_Zone = 0 the first two become 0.084 and
                    ' 0.0252.
                    Case 20, 21, 22
                        DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ = 20
                        ' Kessel
                        NKW_95_Kessel = 92
                        NKW_95_Kessel_Ableitung = 0.5
                        TKW_75_Kessel = 91
                        TKW_75_Kessel_Ableitung = 0.8
                        e_Kessel = 3
                        e_Kessel_Ableitung = -0.2

                        P_WE = 40
                        dP_WE = 2
                        t_1_30_soll_BW = 1
                        dp_1_30_BW = 0
                        P_KV_1_30_NT = 1.8
                        k_N_KV = 1
                        s_V_100 = 5
                        b_V_100 = 0.2
                        P_V_100 = 1

                        Kesselart = "FS"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = True

                    ' Types 23 to 25 are stored as 23. At Q_N = 10: P_g_100 = (40 + 3·10)/1000 =
                    ' 0.07, P_g_30 = (20 + 2·10)/1000 = 0.04 and P_g_0 = (15 + 0.1·10)/1000 =
                    ' 0.016. At Q_N = 100 the efficiencies are (91.5 + 1)/100 = 0.925 and (90 +
                    ' 1.6)/100 = 0.916.
                    Case 23, 24, 25
                        DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ = 23
                        ' Kessel
                        NKW_95_Kessel = 91.5
                        NKW_95_Kessel_Ableitung = 0.5
                        TKW_75_Kessel = 90
                        TKW_75_Kessel_Ableitung = 0.8
                        e_Kessel = 4
                        e_Kessel_Ableitung = -0.2

                        P_WE = 40
                        dP_WE = 3
                        t_1_30_soll_BW = 1
                        dp_1_30_BW = 20
                        P_KV_1_30_NT = 2
                        k_N_KV = 1
                        s_V_100 = 15
                        b_V_100 = 0.1
                        P_V_100 = 1

                        Kesselart = "FS"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = True

                    ' Type 26 combines class "BW" with Brennwert = True. It therefore gets the
                    ' carrier-dependent eta_Bn and, with Erzeuger_Zone = 0, the 1.4 surcharge. Its
                    ' base of 100 gives e_Kessel_100 = 1 + log10(Q_N)/100, which exceeds 1 for any
                    ' Q_N above 1.
                    Case 26
                        ' Kessel
                        NKW_95_Kessel = 100
                        NKW_95_Kessel_Ableitung = 1
                        TKW_75_Kessel = 98
                        TKW_75_Kessel_Ableitung = 1
                        e_Kessel = 3
                        e_Kessel_Ableitung = -0.2

                        P_WE = 40
                        dP_WE = 2
                        t_1_30_soll_BW = 1
                        dp_1_30_BW = 0
                        P_KV_1_30_NT = 1.8
                        k_N_KV = 1
                        s_V_100 = 5
                        b_V_100 = 0.2
                        P_V_100 = 1

                        Kesselart = "BW"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = True

                    ' This row and the next two are class "S" with NT_KV_konstant, giving
                    ' Faktor_f_NB_T = 0.5, and reuse the aux rows of types 5 and 6. Coefficients 2
                    ' and 3 make efficiency rise faster with log10(Q_N) than in the "NT" rows. At
                    ' Q_N = 10: 0.815, 0.79, and q_B_70 = 8·10^-0.27/100 ≈ 0.043.
                    Case 30
                        ' Kessel
                        NKW_95_Kessel = 79.5
                        NKW_95_Kessel_Ableitung = 2
                        TKW_75_Kessel = 76
                        TKW_75_Kessel_Ableitung = 3
                        e_Kessel = 8
                        e_Kessel_Ableitung = -0.27

                        P_WE = 40
                        dP_WE = 0.35
                        t_1_30_soll_BW = 1
                        dp_1_30_BW = 20
                        P_KV_1_30_NT = 0.1
                        k_N_KV = 1
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "S"
                        NT_KV_konstant = True
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = False

                    ' This row at Q_N = 10: e_Kessel_100 = (82.5 + 2)/100 = 0.845 and e_Kessel_30
                    ' = (78 + 3)/100 = 0.81. Its standby loss is q_B_70 = 7·10^-0.3/100 ≈ 0.0351.
                    Case 30, 31
                        ' Kessel
                        NKW_95_Kessel = 82.5
                        NKW_95_Kessel_Ableitung = 2
                        TKW_75_Kessel = 78
                        TKW_75_Kessel_Ableitung = 3
                        e_Kessel = 7
                        e_Kessel_Ableitung = -0.3

                        P_WE = 40
                        dP_WE = 0.35
                        t_1_30_soll_BW = 1
                        dp_1_30_BW = 20
                        P_KV_1_30_NT = 0.1
                        k_N_KV = 1
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "S"
                        NT_KV_konstant = True
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = False

                    ' Type 32 at Q_N = 10: e_Kessel_100 = 0.87, e_Kessel_30 = (81.5 + 3)/100 =
                    ' 0.845 and q_B_70 = 8.5·10^-0.4/100 ≈ 0.0338.
                    Case 32
                        ' Kessel
                        NKW_95_Kessel = 85
                        NKW_95_Kessel_Ableitung = 2
                        TKW_75_Kessel = 81.5
                        TKW_75_Kessel_Ableitung = 3
                        e_Kessel = 8.5
                        e_Kessel_Ableitung = -0.4

                        P_WE = 40
                        dP_WE = 0.35
                        t_1_30_soll_BW = 1
                        dp_1_30_BW = 20
                        P_KV_1_30_NT = 0.1
                        k_N_KV = 1
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "S"
                        NT_KV_konstant = True
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = False

                    ' Types 33 to 41 are class "S" with Faktor_f_NB_T = 0.75 and the aux rows of
                    ' types 1 to 4. For "S", q_B_theta and e_Kessel_30_korr use the fixed 70, and
                    ' eta_Bn is 0, so v_i is the only monthly temperature in their losses. Type 33
                    ' at Q_N = 10: 0.82, 0.78, and q_B_70 ≈ 0.0472.
                    Case 33
                        ' Kessel
                        NKW_95_Kessel = 80
                        NKW_95_Kessel_Ableitung = 2
                        TKW_75_Kessel = 75
                        TKW_75_Kessel_Ableitung = 3
                        e_Kessel = 9
                        e_Kessel_Ableitung = -0.28

                        P_WE = 0
                        dP_WE = 45
                        t_1_30_soll_BW = 0.48
                        dp_1_30_BW = 0
                        P_KV_1_30_NT = 15
                        k_N_KV = 0.48
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "S"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = False

                    ' Type 34 at Q_N = 10: e_Kessel_100 = 0.84, e_Kessel_30 = (77.5 + 3)/100 =
                    ' 0.805 and q_B_70 = 7.5·10^-0.31/100 ≈ 0.0367.
                    Case 34
                        ' Kessel
                        NKW_95_Kessel = 82
                        NKW_95_Kessel_Ableitung = 2
                        TKW_75_Kessel = 77.5
                        TKW_75_Kessel_Ableitung = 3
                        e_Kessel = 7.5
                        e_Kessel_Ableitung = -0.31

                        P_WE = 0
                        dP_WE = 45
                        t_1_30_soll_BW = 0.48
                        dp_1_30_BW = 0
                        P_KV_1_30_NT = 15
                        k_N_KV = 0.48
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "S"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = False

                    ' Type 35 at Q_N = 10: e_Kessel_100 = 0.86 and e_Kessel_30 = 0.83. Codes 38
                    ' and 39 use the same values.
                    Case 35
                        ' Kessel
                        NKW_95_Kessel = 84
                        NKW_95_Kessel_Ableitung = 2
                        TKW_75_Kessel = 80
                        TKW_75_Kessel_Ableitung = 3
                        e_Kessel = 7.5
                        e_Kessel_Ableitung = -0.31

                        P_WE = 0
                        dP_WE = 45
                        t_1_30_soll_BW = 0.48
                        dp_1_30_BW = 0
                        P_KV_1_30_NT = 15
                        k_N_KV = 0.48
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "S"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = False

                    ' Type 36 repeats the efficiency and standby values of type 32 but without
                    ' NT_KV_konstant. Its losses are the same, but Q_h_d_l uses the factor 0.75
                    ' instead of 0.5.
                    Case 36
                        ' Kessel
                        NKW_95_Kessel = 85
                        NKW_95_Kessel_Ableitung = 2
                        TKW_75_Kessel = 81.5
                        TKW_75_Kessel_Ableitung = 3
                        e_Kessel = 8.5
                        e_Kessel_Ableitung = -0.4

                        P_WE = 0
                        dP_WE = 45
                        t_1_30_soll_BW = 0.48
                        dp_1_30_BW = 0
                        P_KV_1_30_NT = 15
                        k_N_KV = 0.48
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "S"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = False

                    ' Type 37 at Q_N = 10: e_Kessel_100 = 0.845 and e_Kessel_30 = 0.81, with the
                    ' standby constants of type 33.
                    Case 37
                        ' Kessel
                        NKW_95_Kessel = 82.5
                        NKW_95_Kessel_Ableitung = 2
                        TKW_75_Kessel = 78
                        TKW_75_Kessel_Ableitung = 3
                        e_Kessel = 9
                        e_Kessel_Ableitung = -0.28

                        P_WE = 0
                        dP_WE = 45
                        t_1_30_soll_BW = 0.48
                        dp_1_30_BW = 0
                        P_KV_1_30_NT = 15
                        k_N_KV = 0.48
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "S"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = False

                    Case 38, 39
                        ' Codes 38 and 39 are stored as 38 in the plant record.
                        DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ = 38
                        ' Kessel
                        NKW_95_Kessel = 84
                        NKW_95_Kessel_Ableitung = 2
                        TKW_75_Kessel = 80
                        TKW_75_Kessel_Ableitung = 3
                        e_Kessel = 7.5
                        e_Kessel_Ableitung = -0.31

                        P_WE = 0
                        dP_WE = 45
                        t_1_30_soll_BW = 0.48
                        dp_1_30_BW = 0
                        P_KV_1_30_NT = 15
                        k_N_KV = 0.48
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "S"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = False

                    ' Types 40 and 41 raise the standby aux base s_V_100 to 20, so P_g_0 = 0.02.
                    ' They also carry the highest standby-loss base, 12.5, so at Q_N = 10 q_B_70 =
                    ' 12.5·10^-0.28/100 ≈ 0.0656.
                    Case 40
                        ' Kessel
                        NKW_95_Kessel = 77
                        NKW_95_Kessel_Ableitung = 2
                        TKW_75_Kessel = 70
                        TKW_75_Kessel_Ableitung = 3
                        e_Kessel = 12.5
                        e_Kessel_Ableitung = -0.28

                        P_WE = 0
                        dP_WE = 45
                        t_1_30_soll_BW = 0.48
                        dp_1_30_BW = 0
                        P_KV_1_30_NT = 15
                        k_N_KV = 0.48
                        s_V_100 = 20
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "S"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = False

                    ' Type 41 at Q_N = 10: e_Kessel_100 = (79 + 2)/100 = 0.81 and e_Kessel_30 =
                    ' (74 + 3)/100 = 0.77.
                    Case 41
                        ' Kessel
                        NKW_95_Kessel = 79
                        NKW_95_Kessel_Ableitung = 2
                        TKW_75_Kessel = 74
                        TKW_75_Kessel_Ableitung = 3
                        e_Kessel = 12.5
                        e_Kessel_Ableitung = -0.28

                        P_WE = 0
                        dP_WE = 45
                        t_1_30_soll_BW = 0.48
                        dp_1_30_BW = 0
                        P_KV_1_30_NT = 15
                        k_N_KV = 0.48
                        s_V_100 = 20
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "S"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = False
                        Brennwert = False

                    ' Types 42 to 44 are class "FS" with NT_Speicher_im_beheizten_Raum. Their
                    ' full- and part-load aux rows have zero slopes, so P_g_100 = P_g_30 = 15/1000
                    ' = 0.015 for any Q_N. P_g_0 is also 0.015 before the possible reset to 0.
                    ' Type 42 at Q_N = 10: efficiencies 0.80 and 0.75.
                    Case 42
                        ' Kessel
                        NKW_95_Kessel = 78
                        NKW_95_Kessel_Ableitung = 2
                        TKW_75_Kessel = 72
                        TKW_75_Kessel_Ableitung = 3
                        e_Kessel = 12.5
                        e_Kessel_Ableitung = -0.28

                        P_WE = 15
                        dP_WE = 0
                        t_1_30_soll_BW = 0
                        dp_1_30_BW = 15
                        P_KV_1_30_NT = 0
                        k_N_KV = 0
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "FS"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = True
                        Brennwert = False

                    ' Type 43 at Q_N = 10: e_Kessel_100 = 0.82, e_Kessel_30 = 0.78 and q_B_70 =
                    ' 10.5·10^-0.28/100 ≈ 0.0551.
                    Case 43
                        ' Kessel
                        NKW_95_Kessel = 80
                        NKW_95_Kessel_Ableitung = 2
                        TKW_75_Kessel = 75
                        TKW_75_Kessel_Ableitung = 3
                        e_Kessel = 10.5
                        e_Kessel_Ableitung = -0.28

                        P_WE = 15
                        dP_WE = 0
                        t_1_30_soll_BW = 0
                        dp_1_30_BW = 15
                        P_KV_1_30_NT = 0
                        k_N_KV = 0
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "FS"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = True
                        Brennwert = False

                    ' Type 44 at Q_N = 10: e_Kessel_100 = 0.83, e_Kessel_30 = 0.80 and q_B_70 =
                    ' 8·10^-0.28/100 ≈ 0.042.
                    Case 44
                        ' Kessel
                        NKW_95_Kessel = 81
                        NKW_95_Kessel_Ableitung = 2
                        TKW_75_Kessel = 77
                        TKW_75_Kessel_Ableitung = 3
                        e_Kessel = 8
                        e_Kessel_Ableitung = -0.28

                        P_WE = 15
                        dP_WE = 0
                        t_1_30_soll_BW = 0
                        dp_1_30_BW = 15
                        P_KV_1_30_NT = 0
                        k_N_KV = 0
                        s_V_100 = 15
                        b_V_100 = 0
                        P_V_100 = 0

                        Kesselart = "FS"
                        NT_KV_konstant = False
                        NT_Speicher_im_beheizten_Raum = True
                        Brennwert = False

                End Select

                ' Korrekturfaktoren je Kesselart
                Dim eta_Bn As Single
                ' eta_Bn and eta_Bn_30 are per-degree slopes added to the full- and part-load
                ' efficiencies. Theta_Bn_min (70 in every class) and Theta_d (30, 40, 50 or 70)
                ' are the reference temperatures a monthly temperature is subtracted from. If
                ' Kesselart matches no Case, all four stay 0.
                Dim eta_Bn_30 As Single
                Dim Theta_Bn_min As Single
                Dim Theta_d As Single

                Select Case Kesselart
                    Case "BW"
                        ' For "BW" the slopes depend on the energy carrier. Carriers 0, 2, 15 and
                        ' 16 get 0.0004 and 0.001; carriers 1, 12, 13 and 14 get 0.002 for both.
                        ' Any other carrier code leaves both at 0, so the efficiencies of that
                        ' plant get no temperature correction.
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger
                            Case 0, 2, 15, 16
                                eta_Bn = 0.0004
                                eta_Bn_30 = 0.001
                            Case 1, 12, 13, 14
                                eta_Bn = 0.002
                                eta_Bn_30 = 0.002
                        End Select
                        Theta_Bn_min = 70
                        Theta_d = 30
                    Case "NT"
                        eta_Bn = 0.0004
                        eta_Bn_30 = 0.0004
                        Theta_Bn_min = 70
                        Theta_d = 40
                    Case "S"
                        eta_Bn = 0
                        eta_Bn_30 = 0.0004
                        Theta_Bn_min = 70
                        Theta_d = 50
                    Case "FS"
                        eta_Bn = 0
                        eta_Bn_30 = 0.0004
                        Theta_Bn_min = 70
                        Theta_d = 70
                End Select

                ' Teillastpunkt
                Dim B As Single
                ' B is the load ratio that separates the two interpolation ranges for Q_V_Last and
                ' P_V_Last, and both branches set it to 0.3. A month with E_Br = 0.15 therefore
                ' lies halfway between the zero-load and part-load points.
                If Brennwert = False Then
                    B = 0.3
                Else
                    B = 0.3
                End If

                ' Hilfsenergie bei Volllast, Teillast und Bereitschaft
                Dim P_g_100 As Single
                Dim P_g_30 As Single
                Dim P_g_0 As Single

                ' With the aux rows of types 1 to 4 at Q_N = 10: P_g_100 = 45·10^0.48/1000 ≈ 0.136
                ' and P_g_30 = 15·10^0.48/1000 ≈ 0.045.
                P_g_100 = (P_WE + dP_WE * .Q_N ^ t_1_30_soll_BW) / 1000
                P_g_30 = (dp_1_30_BW + P_KV_1_30_NT * .Q_N ^ k_N_KV) / 1000

                ' The 1.4 surcharge needs both Brennwert and Erzeuger_Zone = 0 and touches only
                ' P_g_100 and P_g_30. P_g_0 is computed afterwards and is never scaled.
                If Brennwert = True Then
                    If Aufstellung_ausserhalb = True Then
                        P_g_100 = P_g_100 * 1.4
                        P_g_30 = P_g_30 * 1.4
                    End If
                End If

                ' Every row with P_V_100 = 0 also has b_V_100 = 0, so there P_g_0 is simply
                ' s_V_100/1000, for example 0.015.
                P_g_0 = (s_V_100 + b_V_100 * .Q_N ^ P_V_100) / 1000

                ' Only rows flagged NT_Speicher_im_beheizten_Raum can lose P_g_0, and only when
                ' the plant's Kesselregulierung is False. A zero P_g_0 also removes the zero-load
                ' anchor of P_V_Last below B and the idle-hours term of the aux energy.
                If NT_Speicher_im_beheizten_Raum = True Then
                    If Not DLL_Zone.Heizung(DLL_Anlagennummer).Kesselregulierung Then
                        P_g_0 = 0
                    End If
                End If

                ' Bereitschaftsverlust bei 70 °C
                Dim q_B_70 As Single
                ' Every e_Kessel_Ableitung is zero or negative, so q_B_70 stays flat or falls as
                ' Q_N grows. Type 1 at Q_N = 10: 7·10^-0.37/100 ≈ 0.0299.
                q_B_70 = e_Kessel * .Q_N ^ e_Kessel_Ableitung / 100

                ' Wirkungsgrade bei Volllast und Teillast
                Dim e_Kessel_100 As Single
                ' Log10 comes from the System.Math import, so .Q_N must be positive. Log10 of 0
                ' gives negative infinity and of a negative value NaN, and these pass through the
                ' later Single divisions without raising an exception.
                e_Kessel_100 = (NKW_95_Kessel + NKW_95_Kessel_Ableitung * Log10(.Q_N)) / 100
                Dim e_Kessel_30 As Single
                e_Kessel_30 = (TKW_75_Kessel + TKW_75_Kessel_Ableitung * Log10(.Q_N)) / 100

                ' Verhältnis Brennwert zu Heizwert des Energieträgers
                Dim f_Pr As Single
                ' f_Pr is the Faktor_fHS_HI entry of the carrier's row in
                ' Konstante.Primaerenergiefaktor. It forms the numerator of the loss ratios in
                ' Q_V_30 and Q_V_100 and multiplies B_Br. An efficiency above f_Pr therefore
                ' yields a negative loss.
                f_Pr = Konstante.Primaerenergiefaktor(DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger).Faktor_fHS_HI

                Dim Q_h_outg_mit_Solarabzug As VarErgebnisse

                ' Monthly generator output for the chosen variant: Q_h_b_Anteil + Q_h_ce + Q_h_d +
                ' Q_h_s − Q_h_sol. It is stored in the variant's result field, with Jahr set
                ' through Jahressumme, and referenced as Q_h_outg_mit_Solarabzug in the later
                ' steps. A month where Q_h_sol outweighs the rest gets a non-positive output,
                ' which makes its n_Br, E_Br and Q_h_d non-positive or zero.
                Select Case Nutzung

                    Case VarNutzung.Nutz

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
                        .Q_h_outg_mit_Solarabzug_Normal.Jahr = Jahressumme(.Q_h_outg_mit_Solarabzug_Normal)

                        Q_h_outg_mit_Solarabzug = .Q_h_outg_mit_Solarabzug_Normal

                    Case VarNutzung.WE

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

                        Q_h_outg_mit_Solarabzug = .Q_h_outg_mit_Solarabzug_WE

                End Select

                Dim t_w As VarErgebnisse

                ' If the plant shares its generator with gleicher_Erzeuger_wie_Trinkwarmwasser >
                ' 0, t_w combines the variant's five DLL_t_w_100 entries with DLL_Anteil through
                ' Addition_Anteil. Otherwise it comes from Nullnummer(0). t_w is subtracted from
                ' t_h_rL_T in n_Br, Q_V_Last and Q_h_d_l, and scaled by days·d_Nutz/365 before
                ' being subtracted from t_h_rL in the aux energy.
                If DLL_Zone.Heizung(DLL_Anlagennummer).gleicher_Erzeuger_wie_Trinkwarmwasser > 0 Then

                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            t_w = Addition_Anteil(DLL_t_w_100_Nutz(0), DLL_t_w_100_Nutz(1), DLL_t_w_100_Nutz(2), DLL_t_w_100_Nutz(3), DLL_t_w_100_Nutz(4), DLL_Anteil)
                        Case VarNutzung.WE
                            t_w = Addition_Anteil(DLL_t_w_100_WE(0), DLL_t_w_100_WE(1), DLL_t_w_100_WE(2), DLL_t_w_100_WE(3), DLL_t_w_100_WE(4), DLL_Anteil)
                    End Select

                Else
                    t_w = Nullnummer(0)
                End If

                Dim V_HK_m_g As VarErgebnisse
                Dim V_RL_m_g As VarErgebnisse

                ' Which of these two series a step uses depends on Kesselart. q_B_theta takes
                ' V_HK_m_g for "BW" and V_RL_m_g for "NT". e_Kessel_30_korr takes V_RL_m_g for
                ' "BW" and V_HK_m_g for "NT". e_Kessel_100_korr always uses V_HK_m_g.
                Select Case Nutzung

                    Case VarNutzung.Nutz
                        V_RL_m_g = .V_RL_m_g_Normal
                        V_HK_m_g = .V_HK_m_g_Normal
                    Case VarNutzung.WE
                        V_RL_m_g = .V_RL_m_g_WE
                        V_HK_m_g = .V_HK_m_g_WE
                End Select

                ' Bereitschaftsverlust bei mittlerer Kesseltemperatur
                Dim q_B_theta As VarErgebnisse

                ' The standby loss scales linearly from the 70 reference: q_B_70·(θ − v_i)/50. θ
                ' is V_HK_m_g for "BW", a fixed 70 for "S" and "FS", and V_RL_m_g for "NT" or any
                ' other Kesselart. The factor is 1 when θ − v_i = 50. For "BW" with V_HK_m_g = 45
                ' and v_i = 20 it is 25/50, halving q_B_70.
                Select Case Kesselart
                    Case "BW"
                        q_B_theta.Januar = q_B_70 * (V_HK_m_g.Januar - v_i.Januar) / 50
                        q_B_theta.Februar = q_B_70 * (V_HK_m_g.Februar - v_i.Februar) / 50
                        q_B_theta.Maerz = q_B_70 * (V_HK_m_g.Maerz - v_i.Maerz) / 50
                        q_B_theta.April = q_B_70 * (V_HK_m_g.April - v_i.April) / 50
                        q_B_theta.Mai = q_B_70 * (V_HK_m_g.Mai - v_i.Mai) / 50
                        q_B_theta.Juni = q_B_70 * (V_HK_m_g.Juni - v_i.Juni) / 50
                        q_B_theta.Juli = q_B_70 * (V_HK_m_g.Juli - v_i.Juli) / 50
                        q_B_theta.August = q_B_70 * (V_HK_m_g.August - v_i.August) / 50
                        q_B_theta.September = q_B_70 * (V_HK_m_g.September - v_i.September) / 50
                        q_B_theta.Oktober = q_B_70 * (V_HK_m_g.Oktober - v_i.Oktober) / 50
                        q_B_theta.November = q_B_70 * (V_HK_m_g.November - v_i.November) / 50
                        q_B_theta.Dezember = q_B_70 * (V_HK_m_g.Dezember - v_i.Dezember) / 50
                    Case "S", "FS"
                        q_B_theta.Januar = q_B_70 * (70 - v_i.Januar) / 50
                        q_B_theta.Februar = q_B_70 * (70 - v_i.Februar) / 50
                        q_B_theta.Maerz = q_B_70 * (70 - v_i.Maerz) / 50
                        q_B_theta.April = q_B_70 * (70 - v_i.April) / 50
                        q_B_theta.Mai = q_B_70 * (70 - v_i.Mai) / 50
                        q_B_theta.Juni = q_B_70 * (70 - v_i.Juni) / 50
                        q_B_theta.Juli = q_B_70 * (70 - v_i.Juli) / 50
                        q_B_theta.August = q_B_70 * (70 - v_i.August) / 50
                        q_B_theta.September = q_B_70 * (70 - v_i.September) / 50
                        q_B_theta.Oktober = q_B_70 * (70 - v_i.Oktober) / 50
                        q_B_theta.November = q_B_70 * (70 - v_i.November) / 50
                        q_B_theta.Dezember = q_B_70 * (70 - v_i.Dezember) / 50
                    Case Else
                        q_B_theta.Januar = q_B_70 * (V_RL_m_g.Januar - v_i.Januar) / 50
                        q_B_theta.Februar = q_B_70 * (V_RL_m_g.Februar - v_i.Februar) / 50
                        q_B_theta.Maerz = q_B_70 * (V_RL_m_g.Maerz - v_i.Maerz) / 50
                        q_B_theta.April = q_B_70 * (V_RL_m_g.April - v_i.April) / 50
                        q_B_theta.Mai = q_B_70 * (V_RL_m_g.Mai - v_i.Mai) / 50
                        q_B_theta.Juni = q_B_70 * (V_RL_m_g.Juni - v_i.Juni) / 50
                        q_B_theta.Juli = q_B_70 * (V_RL_m_g.Juli - v_i.Juli) / 50
                        q_B_theta.August = q_B_70 * (V_RL_m_g.August - v_i.August) / 50
                        q_B_theta.September = q_B_70 * (V_RL_m_g.September - v_i.September) / 50
                        q_B_theta.Oktober = q_B_70 * (V_RL_m_g.Oktober - v_i.Oktober) / 50
                        q_B_theta.November = q_B_70 * (V_RL_m_g.November - v_i.November) / 50
                        q_B_theta.Dezember = q_B_70 * (V_RL_m_g.Dezember - v_i.Dezember) / 50
                End Select

                ' Faktor f_NB_T für Stillstandsverluste im Nachtbetrieb und bei nächtlicher Absenkung
                Dim Faktor_f_NB_T As Single

                ' The factor is 0.5 for rows flagged NT_KV_konstant and 0.75 otherwise. It scales
                ' q_B_theta into Q_NB_h_aux_s_i_x_outg, which is read only when computing Q_h_d_l.
                If NT_KV_konstant = False Then
                    Faktor_f_NB_T = 0.75
                Else
                    Faktor_f_NB_T = 0.5
                End If

                Dim Q_NB_h_aux_s_i_x_outg As VarErgebnisse

                Q_NB_h_aux_s_i_x_outg.Januar = Faktor_f_NB_T * q_B_theta.Januar
                Q_NB_h_aux_s_i_x_outg.Februar = Faktor_f_NB_T * q_B_theta.Februar
                Q_NB_h_aux_s_i_x_outg.Maerz = Faktor_f_NB_T * q_B_theta.Maerz
                Q_NB_h_aux_s_i_x_outg.April = Faktor_f_NB_T * q_B_theta.April
                Q_NB_h_aux_s_i_x_outg.Mai = Faktor_f_NB_T * q_B_theta.Mai
                Q_NB_h_aux_s_i_x_outg.Juni = Faktor_f_NB_T * q_B_theta.Juni
                Q_NB_h_aux_s_i_x_outg.Juli = Faktor_f_NB_T * q_B_theta.Juli
                Q_NB_h_aux_s_i_x_outg.August = Faktor_f_NB_T * q_B_theta.August
                Q_NB_h_aux_s_i_x_outg.September = Faktor_f_NB_T * q_B_theta.September
                Q_NB_h_aux_s_i_x_outg.Oktober = Faktor_f_NB_T * q_B_theta.Oktober
                Q_NB_h_aux_s_i_x_outg.November = Faktor_f_NB_T * q_B_theta.November
                Q_NB_h_aux_s_i_x_outg.Dezember = Faktor_f_NB_T * q_B_theta.Dezember

                ' Mittlere Leistung
                Dim n_Br As VarErgebnisse

                ' Mean power per month is the output divided by d_h_rB·(t_h_rL_T − t_w). Example:
                ' output 3000, d_h_rB = 30 and t_h_rL_T − t_w = 10 give n_Br = 10. A month with
                ' d_h_rB of 0 or less gets 0, which later zeroes its Q_V_Last and P_V_Last but not
                ' the P_g_0 term of the aux energy.
                If d_h_rB.Januar > 0 Then
                    n_Br.Januar = Q_h_outg_mit_Solarabzug.Januar / (d_h_rB.Januar * (t_h_rL_T.Januar - t_w.Januar))
                Else
                    n_Br.Januar = 0
                End If

                If d_h_rB.Februar > 0 Then
                    n_Br.Februar = Q_h_outg_mit_Solarabzug.Februar / (d_h_rB.Februar * (t_h_rL_T.Februar - t_w.Februar))
                Else
                    n_Br.Februar = 0
                End If

                If d_h_rB.Maerz > 0 Then
                    n_Br.Maerz = Q_h_outg_mit_Solarabzug.Maerz / (d_h_rB.Maerz * (t_h_rL_T.Maerz - t_w.Maerz))
                Else
                    n_Br.Maerz = 0
                End If

                If d_h_rB.April > 0 Then
                    n_Br.April = Q_h_outg_mit_Solarabzug.April / (d_h_rB.April * (t_h_rL_T.April - t_w.April))
                Else
                    n_Br.April = 0
                End If

                If d_h_rB.Mai > 0 Then
                    n_Br.Mai = Q_h_outg_mit_Solarabzug.Mai / (d_h_rB.Mai * (t_h_rL_T.Mai - t_w.Mai))
                Else
                    n_Br.Mai = 0
                End If

                If d_h_rB.Juni > 0 Then
                    n_Br.Juni = Q_h_outg_mit_Solarabzug.Juni / (d_h_rB.Juni * (t_h_rL_T.Juni - t_w.Juni))
                Else
                    n_Br.Juni = 0
                End If

                If d_h_rB.Juli > 0 Then
                    n_Br.Juli = Q_h_outg_mit_Solarabzug.Juli / (d_h_rB.Juli * (t_h_rL_T.Juli - t_w.Juli))
                Else
                    n_Br.Juli = 0
                End If

                If d_h_rB.August > 0 Then
                    n_Br.August = Q_h_outg_mit_Solarabzug.August / (d_h_rB.August * (t_h_rL_T.August - t_w.August))
                Else
                    n_Br.August = 0
                End If

                If d_h_rB.September > 0 Then
                    n_Br.September = Q_h_outg_mit_Solarabzug.September / (d_h_rB.September * (t_h_rL_T.September - t_w.September))
                Else
                    n_Br.September = 0
                End If

                If d_h_rB.Oktober > 0 Then
                    n_Br.Oktober = Q_h_outg_mit_Solarabzug.Oktober / (d_h_rB.Oktober * (t_h_rL_T.Oktober - t_w.Oktober))
                Else
                    n_Br.Oktober = 0
                End If

                If d_h_rB.November > 0 Then
                    n_Br.November = Q_h_outg_mit_Solarabzug.November / (d_h_rB.November * (t_h_rL_T.November - t_w.November))
                Else
                    n_Br.November = 0
                End If

                If d_h_rB.Dezember > 0 Then
                    n_Br.Dezember = Q_h_outg_mit_Solarabzug.Dezember / (d_h_rB.Dezember * (t_h_rL_T.Dezember - t_w.Dezember))
                Else
                    n_Br.Dezember = 0
                End If

                ' Belastungsgrad
                Dim E_Br As VarErgebnisse
                ' The load ratio is n_Br/Q_N, capped at 1. Continuing with Q_N = 20: 10/20 = 0.5.
                ' An n_Br of 25 would give 1.25, which is capped to 1 so the full-load values
                ' apply.
                If n_Br.Januar / .Q_N < 1 Then
                    E_Br.Januar = n_Br.Januar / .Q_N
                Else
                    E_Br.Januar = 1
                End If

                If n_Br.Februar / .Q_N < 1 Then
                    E_Br.Februar = n_Br.Februar / .Q_N
                Else
                    E_Br.Februar = 1
                End If

                If n_Br.Maerz / .Q_N < 1 Then
                    E_Br.Maerz = n_Br.Maerz / .Q_N
                Else
                    E_Br.Maerz = 1
                End If

                If n_Br.April / .Q_N < 1 Then
                    E_Br.April = n_Br.April / .Q_N
                Else
                    E_Br.April = 1
                End If

                If n_Br.Mai / .Q_N < 1 Then
                    E_Br.Mai = n_Br.Mai / .Q_N
                Else
                    E_Br.Mai = 1
                End If

                If n_Br.Juni / .Q_N < 1 Then
                    E_Br.Juni = n_Br.Juni / .Q_N
                Else
                    E_Br.Juni = 1
                End If

                If n_Br.Juli / .Q_N < 1 Then
                    E_Br.Juli = n_Br.Juli / .Q_N
                Else
                    E_Br.Juli = 1
                End If

                If n_Br.August / .Q_N < 1 Then
                    E_Br.August = n_Br.August / .Q_N
                Else
                    E_Br.August = 1
                End If

                If n_Br.September / .Q_N < 1 Then
                    E_Br.September = n_Br.September / .Q_N
                Else
                    E_Br.September = 1
                End If

                If n_Br.Oktober / .Q_N < 1 Then
                    E_Br.Oktober = n_Br.Oktober / .Q_N
                Else
                    E_Br.Oktober = 1
                End If

                If n_Br.November / .Q_N < 1 Then
                    E_Br.November = n_Br.November / .Q_N
                Else
                    E_Br.November = 1
                End If

                If n_Br.Dezember / .Q_N < 1 Then
                    E_Br.Dezember = n_Br.Dezember / .Q_N
                Else
                    E_Br.Dezember = 1
                End If

                ' Bereitschaftsverlust
                Dim B_Br As VarErgebnisse

                ' The zero-load anchor of the lower interpolation range is
                ' q_B_theta·Q_N/e_Kessel_100·f_Pr. As E_Br approaches 0, Q_V_Last approaches
                ' B_Br·(t_h_rL_T − t_w). Example: q_B_theta = 0.03, Q_N = 10, e_Kessel_100 = 0.9
                ' and f_Pr = 1 give B_Br ≈ 0.333.
                B_Br.Januar = q_B_theta.Januar * (.Q_N / e_Kessel_100) * f_Pr
                B_Br.Februar = q_B_theta.Februar * (.Q_N / e_Kessel_100) * f_Pr
                B_Br.Maerz = q_B_theta.Maerz * (.Q_N / e_Kessel_100) * f_Pr
                B_Br.April = q_B_theta.April * (.Q_N / e_Kessel_100) * f_Pr
                B_Br.Mai = q_B_theta.Mai * (.Q_N / e_Kessel_100) * f_Pr
                B_Br.Juni = q_B_theta.Juni * (.Q_N / e_Kessel_100) * f_Pr
                B_Br.Juli = q_B_theta.Juli * (.Q_N / e_Kessel_100) * f_Pr
                B_Br.August = q_B_theta.August * (.Q_N / e_Kessel_100) * f_Pr
                B_Br.September = q_B_theta.September * (.Q_N / e_Kessel_100) * f_Pr
                B_Br.Oktober = q_B_theta.Oktober * (.Q_N / e_Kessel_100) * f_Pr
                B_Br.November = q_B_theta.November * (.Q_N / e_Kessel_100) * f_Pr
                B_Br.Dezember = q_B_theta.Dezember * (.Q_N / e_Kessel_100) * f_Pr

                ' Wirkungsgrad bei Teillast, temperaturkorrigiert
                Dim e_Kessel_30_korr As VarErgebnisse

                ' The part-load efficiency gets eta_Bn_30 per degree between Theta_d and the
                ' chosen temperature. For "FS" Theta_d is 70, so the correction is 0. For "S" it
                ' is 0.0004·(50 − 70) = −0.008 in every month. For "BW" with carrier 0 and
                ' V_RL_m_g = 35 it is 0.001·(30 − 35) = −0.005.
                Select Case Kesselart
                    Case "BW"
                        e_Kessel_30_korr.Januar = e_Kessel_30 + eta_Bn_30 * (Theta_d - V_RL_m_g.Januar)
                        e_Kessel_30_korr.Februar = e_Kessel_30 + eta_Bn_30 * (Theta_d - V_RL_m_g.Februar)
                        e_Kessel_30_korr.Maerz = e_Kessel_30 + eta_Bn_30 * (Theta_d - V_RL_m_g.Maerz)
                        e_Kessel_30_korr.April = e_Kessel_30 + eta_Bn_30 * (Theta_d - V_RL_m_g.April)
                        e_Kessel_30_korr.Mai = e_Kessel_30 + eta_Bn_30 * (Theta_d - V_RL_m_g.Mai)
                        e_Kessel_30_korr.Juni = e_Kessel_30 + eta_Bn_30 * (Theta_d - V_RL_m_g.Juni)
                        e_Kessel_30_korr.Juli = e_Kessel_30 + eta_Bn_30 * (Theta_d - V_RL_m_g.Juli)
                        e_Kessel_30_korr.August = e_Kessel_30 + eta_Bn_30 * (Theta_d - V_RL_m_g.August)
                        e_Kessel_30_korr.September = e_Kessel_30 + eta_Bn_30 * (Theta_d - V_RL_m_g.September)
                        e_Kessel_30_korr.Oktober = e_Kessel_30 + eta_Bn_30 * (Theta_d - V_RL_m_g.Oktober)
                        e_Kessel_30_korr.November = e_Kessel_30 + eta_Bn_30 * (Theta_d - V_RL_m_g.November)
                        e_Kessel_30_korr.Dezember = e_Kessel_30 + eta_Bn_30 * (Theta_d - V_RL_m_g.Dezember)
                    Case "S", "FS"
                        e_Kessel_30_korr.Januar = e_Kessel_30 + eta_Bn_30 * (Theta_d - 70)
                        e_Kessel_30_korr.Februar = e_Kessel_30 + eta_Bn_30 * (Theta_d - 70)
                        e_Kessel_30_korr.Maerz = e_Kessel_30 + eta_Bn_30 * (Theta_d - 70)
                        e_Kessel_30_korr.April = e_Kessel_30 + eta_Bn_30 * (Theta_d - 70)
                        e_Kessel_30_korr.Mai = e_Kessel_30 + eta_Bn_30 * (Theta_d - 70)
                        e_Kessel_30_korr.Juni = e_Kessel_30 + eta_Bn_30 * (Theta_d - 70)
                        e_Kessel_30_korr.Juli = e_Kessel_30 + eta_Bn_30 * (Theta_d - 70)
                        e_Kessel_30_korr.August = e_Kessel_30 + eta_Bn_30 * (Theta_d - 70)
                        e_Kessel_30_korr.September = e_Kessel_30 + eta_Bn_30 * (Theta_d - 70)
                        e_Kessel_30_korr.Oktober = e_Kessel_30 + eta_Bn_30 * (Theta_d - 70)
                        e_Kessel_30_korr.November = e_Kessel_30 + eta_Bn_30 * (Theta_d - 70)
                        e_Kessel_30_korr.Dezember = e_Kessel_30 + eta_Bn_30 * (Theta_d - 70)
                    Case Else
                        e_Kessel_30_korr.Januar = e_Kessel_30 + eta_Bn_30 * (Theta_d - V_HK_m_g.Januar)
                        e_Kessel_30_korr.Februar = e_Kessel_30 + eta_Bn_30 * (Theta_d - V_HK_m_g.Februar)
                        e_Kessel_30_korr.Maerz = e_Kessel_30 + eta_Bn_30 * (Theta_d - V_HK_m_g.Maerz)
                        e_Kessel_30_korr.April = e_Kessel_30 + eta_Bn_30 * (Theta_d - V_HK_m_g.April)
                        e_Kessel_30_korr.Mai = e_Kessel_30 + eta_Bn_30 * (Theta_d - V_HK_m_g.Mai)
                        e_Kessel_30_korr.Juni = e_Kessel_30 + eta_Bn_30 * (Theta_d - V_HK_m_g.Juni)
                        e_Kessel_30_korr.Juli = e_Kessel_30 + eta_Bn_30 * (Theta_d - V_HK_m_g.Juli)
                        e_Kessel_30_korr.August = e_Kessel_30 + eta_Bn_30 * (Theta_d - V_HK_m_g.August)
                        e_Kessel_30_korr.September = e_Kessel_30 + eta_Bn_30 * (Theta_d - V_HK_m_g.September)
                        e_Kessel_30_korr.Oktober = e_Kessel_30 + eta_Bn_30 * (Theta_d - V_HK_m_g.Oktober)
                        e_Kessel_30_korr.November = e_Kessel_30 + eta_Bn_30 * (Theta_d - V_HK_m_g.November)
                        e_Kessel_30_korr.Dezember = e_Kessel_30 + eta_Bn_30 * (Theta_d - V_HK_m_g.Dezember)
                End Select

                ' Verluste bei Teillast
                Dim Q_V_30 As VarErgebnisse

                ' Part-load loss is (f_Pr − e)/e·B·Q_N. With f_Pr = 1, e = 0.96, B = 0.3 and Q_N =
                ' 10 it is 0.04/0.96·3 ≈ 0.125. An e of 0 in any month gives an infinite value
                ' rather than an exception.
                Q_V_30.Januar = (f_Pr - e_Kessel_30_korr.Januar) / e_Kessel_30_korr.Januar * B * .Q_N
                Q_V_30.Februar = (f_Pr - e_Kessel_30_korr.Februar) / e_Kessel_30_korr.Februar * B * .Q_N
                Q_V_30.Maerz = (f_Pr - e_Kessel_30_korr.Maerz) / e_Kessel_30_korr.Maerz * B * .Q_N
                Q_V_30.April = (f_Pr - e_Kessel_30_korr.April) / e_Kessel_30_korr.April * B * .Q_N
                Q_V_30.Mai = (f_Pr - e_Kessel_30_korr.Mai) / e_Kessel_30_korr.Mai * B * .Q_N
                Q_V_30.Juni = (f_Pr - e_Kessel_30_korr.Juni) / e_Kessel_30_korr.Juni * B * .Q_N
                Q_V_30.Juli = (f_Pr - e_Kessel_30_korr.Juli) / e_Kessel_30_korr.Juli * B * .Q_N
                Q_V_30.August = (f_Pr - e_Kessel_30_korr.August) / e_Kessel_30_korr.August * B * .Q_N
                Q_V_30.September = (f_Pr - e_Kessel_30_korr.September) / e_Kessel_30_korr.September * B * .Q_N
                Q_V_30.Oktober = (f_Pr - e_Kessel_30_korr.Oktober) / e_Kessel_30_korr.Oktober * B * .Q_N
                Q_V_30.November = (f_Pr - e_Kessel_30_korr.November) / e_Kessel_30_korr.November * B * .Q_N
                Q_V_30.Dezember = (f_Pr - e_Kessel_30_korr.Dezember) / e_Kessel_30_korr.Dezember * B * .Q_N

                ' Wirkungsgrad bei Volllast, temperaturkorrigiert
                Dim e_Kessel_100_korr As VarErgebnisse

                ' The full-load efficiency is corrected by eta_Bn per degree below Theta_Bn_min =
                ' 70, always against V_HK_m_g. "S" and "FS" have eta_Bn = 0, so only "BW" and "NT"
                ' vary by month. For "NT" with V_HK_m_g = 50 the correction is 0.0004·20 = +0.008.
                e_Kessel_100_korr.Januar = e_Kessel_100 + eta_Bn * (Theta_Bn_min - V_HK_m_g.Januar)
                e_Kessel_100_korr.Februar = e_Kessel_100 + eta_Bn * (Theta_Bn_min - V_HK_m_g.Februar)
                e_Kessel_100_korr.Maerz = e_Kessel_100 + eta_Bn * (Theta_Bn_min - V_HK_m_g.Maerz)
                e_Kessel_100_korr.April = e_Kessel_100 + eta_Bn * (Theta_Bn_min - V_HK_m_g.April)
                e_Kessel_100_korr.Mai = e_Kessel_100 + eta_Bn * (Theta_Bn_min - V_HK_m_g.Mai)
                e_Kessel_100_korr.Juni = e_Kessel_100 + eta_Bn * (Theta_Bn_min - V_HK_m_g.Juni)
                e_Kessel_100_korr.Juli = e_Kessel_100 + eta_Bn * (Theta_Bn_min - V_HK_m_g.Juli)
                e_Kessel_100_korr.August = e_Kessel_100 + eta_Bn * (Theta_Bn_min - V_HK_m_g.August)
                e_Kessel_100_korr.September = e_Kessel_100 + eta_Bn * (Theta_Bn_min - V_HK_m_g.September)
                e_Kessel_100_korr.Oktober = e_Kessel_100 + eta_Bn * (Theta_Bn_min - V_HK_m_g.Oktober)
                e_Kessel_100_korr.November = e_Kessel_100 + eta_Bn * (Theta_Bn_min - V_HK_m_g.November)
                e_Kessel_100_korr.Dezember = e_Kessel_100 + eta_Bn * (Theta_Bn_min - V_HK_m_g.Dezember)

                ' Verluste bei Volllast
                Dim Q_V_100 As VarErgebnisse

                ' The full-load loss (f_Pr − e)/e·Q_N has no factor B. With f_Pr = 1, e = 0.9 and
                ' Q_N = 10 it is about 1.11, against 0.333 for the same efficiency at part load.
                Q_V_100.Januar = (f_Pr - e_Kessel_100_korr.Januar) / e_Kessel_100_korr.Januar * .Q_N
                Q_V_100.Februar = (f_Pr - e_Kessel_100_korr.Februar) / e_Kessel_100_korr.Februar * .Q_N
                Q_V_100.Maerz = (f_Pr - e_Kessel_100_korr.Maerz) / e_Kessel_100_korr.Maerz * .Q_N
                Q_V_100.April = (f_Pr - e_Kessel_100_korr.April) / e_Kessel_100_korr.April * .Q_N
                Q_V_100.Mai = (f_Pr - e_Kessel_100_korr.Mai) / e_Kessel_100_korr.Mai * .Q_N
                Q_V_100.Juni = (f_Pr - e_Kessel_100_korr.Juni) / e_Kessel_100_korr.Juni * .Q_N
                Q_V_100.Juli = (f_Pr - e_Kessel_100_korr.Juli) / e_Kessel_100_korr.Juli * .Q_N
                Q_V_100.August = (f_Pr - e_Kessel_100_korr.August) / e_Kessel_100_korr.August * .Q_N
                Q_V_100.September = (f_Pr - e_Kessel_100_korr.September) / e_Kessel_100_korr.September * .Q_N
                Q_V_100.Oktober = (f_Pr - e_Kessel_100_korr.Oktober) / e_Kessel_100_korr.Oktober * .Q_N
                Q_V_100.November = (f_Pr - e_Kessel_100_korr.November) / e_Kessel_100_korr.November * .Q_N
                Q_V_100.Dezember = (f_Pr - e_Kessel_100_korr.Dezember) / e_Kessel_100_korr.Dezember * .Q_N

                ' Verluste und Hilfsenergie beim mittleren Belastungsgrad
                Dim Q_V_Last As VarErgebnisse
                Dim P_V_Last As VarErgebnisse

                ' Loss and aux power at the month's load ratio come from piecewise linear
                ' interpolation. Below B the range runs from the zero-load point (B_Br, P_g_0) to
                ' the part-load point (Q_V_30, P_g_30). From B to 1 it runs from the part-load
                ' point to full load (Q_V_100, P_g_100). The loss is then multiplied by t_h_rL_T −
                ' t_w. Non-positive ratios give 0 for both.
                If E_Br.Januar <= 0 Or E_Br.Januar > 1 Then
                    Q_V_Last.Januar = 0
                    P_V_Last.Januar = 0
                Else
                    ' Lower range. E_Br = 0.15 with B = 0.3 gives 0.5·(Q_V_30 − B_Br) + B_Br, the
                    ' midpoint between zero load and part load.
                    If E_Br.Januar < B Then
                        Q_V_Last.Januar = (E_Br.Januar / B * (Q_V_30.Januar - B_Br.Januar) + B_Br.Januar) * (t_h_rL_T.Januar - t_w.Januar)
                        ' With the type 1 to 4 aux rows at Q_N = 10 (P_g_0 = 0.015, P_g_30 ≈
                        ' 0.045) and E_Br = 0.15: 0.5·0.030 + 0.015 ≈ 0.030.
                        P_V_Last.Januar = E_Br.Januar / B * (P_g_30 - P_g_0) + P_g_0
                    Else
                        ' Upper range, taken when E_Br is B or more. E_Br = 0.65 gives (0.35/0.7)
                        ' = 0.5, halfway between Q_V_30 and Q_V_100. E_Br = 1 returns Q_V_100 and
                        ' P_g_100 exactly.
                        Q_V_Last.Januar = ((E_Br.Januar - B) / (1 - B) * (Q_V_100.Januar - Q_V_30.Januar) + Q_V_30.Januar) * (t_h_rL_T.Januar - t_w.Januar)
                        P_V_Last.Januar = (E_Br.Januar - B) / (1 - B) * (P_g_100 - P_g_30) + P_g_30
                    End If
                End If

                If E_Br.Februar <= 0 Or E_Br.Februar > 1 Then
                    Q_V_Last.Februar = 0
                    P_V_Last.Februar = 0
                Else
                    If E_Br.Februar < B Then
                        Q_V_Last.Februar = (E_Br.Februar / B * (Q_V_30.Februar - B_Br.Februar) + B_Br.Februar) * (t_h_rL_T.Februar - t_w.Februar)
                        P_V_Last.Februar = E_Br.Februar / B * (P_g_30 - P_g_0) + P_g_0
                    Else
                        Q_V_Last.Februar = ((E_Br.Februar - B) / (1 - B) * (Q_V_100.Februar - Q_V_30.Februar) + Q_V_30.Februar) * (t_h_rL_T.Februar - t_w.Februar)
                        P_V_Last.Februar = (E_Br.Februar - B) / (1 - B) * (P_g_100 - P_g_30) + P_g_30
                    End If
                End If

                If E_Br.Maerz <= 0 Or E_Br.Maerz > 1 Then
                    Q_V_Last.Maerz = 0
                    P_V_Last.Maerz = 0
                Else
                    If E_Br.Maerz < B Then
                        Q_V_Last.Maerz = (E_Br.Maerz / B * (Q_V_30.Maerz - B_Br.Maerz) + B_Br.Maerz) * (t_h_rL_T.Maerz - t_w.Maerz)
                        P_V_Last.Maerz = E_Br.Maerz / B * (P_g_30 - P_g_0) + P_g_0
                    Else
                        Q_V_Last.Maerz = ((E_Br.Maerz - B) / (1 - B) * (Q_V_100.Maerz - Q_V_30.Maerz) + Q_V_30.Maerz) * (t_h_rL_T.Maerz - t_w.Maerz)
                        P_V_Last.Maerz = (E_Br.Maerz - B) / (1 - B) * (P_g_100 - P_g_30) + P_g_30
                    End If
                End If

                If E_Br.April <= 0 Or E_Br.April > 1 Then
                    Q_V_Last.April = 0
                    P_V_Last.April = 0
                Else
                    If E_Br.April < B Then
                        Q_V_Last.April = (E_Br.April / B * (Q_V_30.April - B_Br.April) + B_Br.April) * (t_h_rL_T.April - t_w.April)
                        P_V_Last.April = E_Br.April / B * (P_g_30 - P_g_0) + P_g_0
                    Else
                        Q_V_Last.April = ((E_Br.April - B) / (1 - B) * (Q_V_100.April - Q_V_30.April) + Q_V_30.April) * (t_h_rL_T.April - t_w.April)
                        P_V_Last.April = (E_Br.April - B) / (1 - B) * (P_g_100 - P_g_30) + P_g_30
                    End If
                End If

                If E_Br.Mai <= 0 Or E_Br.Mai > 1 Then
                    Q_V_Last.Mai = 0
                    P_V_Last.Mai = 0
                Else
                    If E_Br.Mai < B Then
                        Q_V_Last.Mai = (E_Br.Mai / B * (Q_V_30.Mai - B_Br.Mai) + B_Br.Mai) * (t_h_rL_T.Mai - t_w.Mai)
                        P_V_Last.Mai = E_Br.Mai / B * (P_g_30 - P_g_0) + P_g_0
                    Else
                        Q_V_Last.Mai = ((E_Br.Mai - B) / (1 - B) * (Q_V_100.Mai - Q_V_30.Mai) + Q_V_30.Mai) * (t_h_rL_T.Mai - t_w.Mai)
                        P_V_Last.Mai = (E_Br.Mai - B) / (1 - B) * (P_g_100 - P_g_30) + P_g_30
                    End If
                End If

                If E_Br.Juni <= 0 Or E_Br.Juni > 1 Then
                    Q_V_Last.Juni = 0
                    P_V_Last.Juni = 0
                Else
                    If E_Br.Juni < B Then
                        Q_V_Last.Juni = (E_Br.Juni / B * (Q_V_30.Juni - B_Br.Juni) + B_Br.Juni) * (t_h_rL_T.Juni - t_w.Juni)
                        P_V_Last.Juni = E_Br.Juni / B * (P_g_30 - P_g_0) + P_g_0
                    Else
                        Q_V_Last.Juni = ((E_Br.Juni - B) / (1 - B) * (Q_V_100.Juni - Q_V_30.Juni) + Q_V_30.Juni) * (t_h_rL_T.Juni - t_w.Juni)
                        P_V_Last.Juni = (E_Br.Juni - B) / (1 - B) * (P_g_100 - P_g_30) + P_g_30
                    End If
                End If

                If E_Br.Juli <= 0 Or E_Br.Juli > 1 Then
                    Q_V_Last.Juli = 0
                    P_V_Last.Juli = 0
                Else
                    If E_Br.Juli < B Then
                        Q_V_Last.Juli = (E_Br.Juli / B * (Q_V_30.Juli - B_Br.Juli) + B_Br.Juli) * (t_h_rL_T.Juli - t_w.Juli)
                        P_V_Last.Juli = E_Br.Juli / B * (P_g_30 - P_g_0) + P_g_0
                    Else
                        Q_V_Last.Juli = ((E_Br.Juli - B) / (1 - B) * (Q_V_100.Juli - Q_V_30.Juli) + Q_V_30.Juli) * (t_h_rL_T.Juli - t_w.Juli)
                        P_V_Last.Juli = (E_Br.Juli - B) / (1 - B) * (P_g_100 - P_g_30) + P_g_30
                    End If
                End If

                If E_Br.August <= 0 Or E_Br.August > 1 Then
                    Q_V_Last.August = 0
                    P_V_Last.August = 0
                Else
                    If E_Br.August < B Then
                        Q_V_Last.August = (E_Br.August / B * (Q_V_30.August - B_Br.August) + B_Br.August) * (t_h_rL_T.August - t_w.August)
                        P_V_Last.August = E_Br.August / B * (P_g_30 - P_g_0) + P_g_0
                    Else
                        Q_V_Last.August = ((E_Br.August - B) / (1 - B) * (Q_V_100.August - Q_V_30.August) + Q_V_30.August) * (t_h_rL_T.August - t_w.August)
                        P_V_Last.August = (E_Br.August - B) / (1 - B) * (P_g_100 - P_g_30) + P_g_30
                    End If
                End If

                If E_Br.September <= 0 Or E_Br.September > 1 Then
                    Q_V_Last.September = 0
                    P_V_Last.September = 0
                Else
                    If E_Br.September < B Then
                        Q_V_Last.September = (E_Br.September / B * (Q_V_30.September - B_Br.September) + B_Br.September) * (t_h_rL_T.September - t_w.September)
                        P_V_Last.September = E_Br.September / B * (P_g_30 - P_g_0) + P_g_0
                    Else
                        Q_V_Last.September = ((E_Br.September - B) / (1 - B) * (Q_V_100.September - Q_V_30.September) + Q_V_30.September) * (t_h_rL_T.September - t_w.September)
                        P_V_Last.September = (E_Br.September - B) / (1 - B) * (P_g_100 - P_g_30) + P_g_30
                    End If
                End If

                If E_Br.Oktober <= 0 Or E_Br.Oktober > 1 Then
                    Q_V_Last.Oktober = 0
                    P_V_Last.Oktober = 0
                Else
                    If E_Br.Oktober < B Then
                        Q_V_Last.Oktober = (E_Br.Oktober / B * (Q_V_30.Oktober - B_Br.Oktober) + B_Br.Oktober) * (t_h_rL_T.Oktober - t_w.Oktober)
                        P_V_Last.Oktober = E_Br.Oktober / B * (P_g_30 - P_g_0) + P_g_0
                    Else
                        Q_V_Last.Oktober = ((E_Br.Oktober - B) / (1 - B) * (Q_V_100.Oktober - Q_V_30.Oktober) + Q_V_30.Oktober) * (t_h_rL_T.Oktober - t_w.Oktober)
                        P_V_Last.Oktober = (E_Br.Oktober - B) / (1 - B) * (P_g_100 - P_g_30) + P_g_30
                    End If
                End If

                If E_Br.November <= 0 Or E_Br.November > 1 Then
                    Q_V_Last.November = 0
                    P_V_Last.November = 0
                Else
                    If E_Br.November < B Then
                        Q_V_Last.November = (E_Br.November / B * (Q_V_30.November - B_Br.November) + B_Br.November) * (t_h_rL_T.November - t_w.November)
                        P_V_Last.November = E_Br.November / B * (P_g_30 - P_g_0) + P_g_0
                    Else
                        Q_V_Last.November = ((E_Br.November - B) / (1 - B) * (Q_V_100.November - Q_V_30.November) + Q_V_30.November) * (t_h_rL_T.November - t_w.November)
                        P_V_Last.November = (E_Br.November - B) / (1 - B) * (P_g_100 - P_g_30) + P_g_30
                    End If
                End If

                If E_Br.Dezember <= 0 Or E_Br.Dezember > 1 Then
                    Q_V_Last.Dezember = 0
                    P_V_Last.Dezember = 0
                Else
                    If E_Br.Dezember < B Then
                        Q_V_Last.Dezember = (E_Br.Dezember / B * (Q_V_30.Dezember - B_Br.Dezember) + B_Br.Dezember) * (t_h_rL_T.Dezember - t_w.Dezember)
                        P_V_Last.Dezember = E_Br.Dezember / B * (P_g_30 - P_g_0) + P_g_0
                    Else
                        Q_V_Last.Dezember = ((E_Br.Dezember - B) / (1 - B) * (Q_V_100.Dezember - Q_V_30.Dezember) + Q_V_30.Dezember) * (t_h_rL_T.Dezember - t_w.Dezember)
                        P_V_Last.Dezember = (E_Br.Dezember - B) / (1 - B) * (P_g_100 - P_g_30) + P_g_30
                    End If
                End If

                ' Erzeugerverluste
                Dim Q_h_d As VarErgebnisse

                ' The monthly generator loss is the interpolated loss times d_h_rB. It is kept
                ' only for months with positive output, and is 0 in other months even when d_h_rB
                ' is positive.
                If Q_h_outg_mit_Solarabzug.Januar > 0 Then
                    Q_h_d.Januar = Q_V_Last.Januar * d_h_rB.Januar
                Else
                    Q_h_d.Januar = 0
                End If

                If Q_h_outg_mit_Solarabzug.Februar > 0 Then
                    Q_h_d.Februar = Q_V_Last.Februar * d_h_rB.Februar
                Else
                    Q_h_d.Februar = 0
                End If

                If Q_h_outg_mit_Solarabzug.Maerz > 0 Then
                    Q_h_d.Maerz = Q_V_Last.Maerz * d_h_rB.Maerz
                Else
                    Q_h_d.Maerz = 0
                End If

                If Q_h_outg_mit_Solarabzug.April > 0 Then
                    Q_h_d.April = Q_V_Last.April * d_h_rB.April
                Else
                    Q_h_d.April = 0
                End If

                If Q_h_outg_mit_Solarabzug.Mai > 0 Then
                    Q_h_d.Mai = Q_V_Last.Mai * d_h_rB.Mai
                Else
                    Q_h_d.Mai = 0
                End If

                If Q_h_outg_mit_Solarabzug.Juni > 0 Then
                    Q_h_d.Juni = Q_V_Last.Juni * d_h_rB.Juni
                Else
                    Q_h_d.Juni = 0
                End If

                If Q_h_outg_mit_Solarabzug.Juli > 0 Then
                    Q_h_d.Juli = Q_V_Last.Juli * d_h_rB.Juli
                Else
                    Q_h_d.Juli = 0
                End If

                If Q_h_outg_mit_Solarabzug.August > 0 Then
                    Q_h_d.August = Q_V_Last.August * d_h_rB.August
                Else
                    Q_h_d.August = 0
                End If

                If Q_h_outg_mit_Solarabzug.September > 0 Then
                    Q_h_d.September = Q_V_Last.September * d_h_rB.September
                Else
                    Q_h_d.September = 0
                End If

                If Q_h_outg_mit_Solarabzug.Oktober > 0 Then
                    Q_h_d.Oktober = Q_V_Last.Oktober * d_h_rB.Oktober
                Else
                    Q_h_d.Oktober = 0
                End If

                If Q_h_outg_mit_Solarabzug.November > 0 Then
                    Q_h_d.November = Q_V_Last.November * d_h_rB.November
                Else
                    Q_h_d.November = 0
                End If

                If Q_h_outg_mit_Solarabzug.Dezember > 0 Then
                    Q_h_d.Dezember = Q_V_Last.Dezember * d_h_rB.Dezember
                Else
                    Q_h_d.Dezember = 0
                End If

                Dim Q_h_d_l As VarErgebnisse

                ' Q_h_d_l is computed only for Erzeuger_Zone > 0 and otherwise comes from
                ' Nullnummer(0). In a month with positive output it equals B_Br with f_Pr replaced
                ' by Faktor_f_NB_T, times (t_h_rL_T − t_w)·d_h_rB. Example: 0.75·0.03·10/0.9 =
                ' 0.25, times 10 and 30 gives 75.
                If DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Zone > 0 Then

                    If Q_h_outg_mit_Solarabzug.Januar > 0 Then
                        Q_h_d_l.Januar = Q_NB_h_aux_s_i_x_outg.Januar * (.Q_N / e_Kessel_100) * (t_h_rL_T.Januar - t_w.Januar) * d_h_rB.Januar
                    Else
                        Q_h_d_l.Januar = 0
                    End If

                    If Q_h_outg_mit_Solarabzug.Februar > 0 Then
                        Q_h_d_l.Februar = Q_NB_h_aux_s_i_x_outg.Februar * (.Q_N / e_Kessel_100) * (t_h_rL_T.Februar - t_w.Februar) * d_h_rB.Februar
                    Else
                        Q_h_d_l.Februar = 0
                    End If

                    If Q_h_outg_mit_Solarabzug.Maerz > 0 Then
                        Q_h_d_l.Maerz = Q_NB_h_aux_s_i_x_outg.Maerz * (.Q_N / e_Kessel_100) * (t_h_rL_T.Maerz - t_w.Maerz) * d_h_rB.Maerz
                    Else
                        Q_h_d_l.Maerz = 0
                    End If

                    If Q_h_outg_mit_Solarabzug.April > 0 Then
                        Q_h_d_l.April = Q_NB_h_aux_s_i_x_outg.April * (.Q_N / e_Kessel_100) * (t_h_rL_T.April - t_w.April) * d_h_rB.April
                    Else
                    End If

                    If Q_h_outg_mit_Solarabzug.Mai > 0 Then
                        Q_h_d_l.Mai = Q_NB_h_aux_s_i_x_outg.Mai * (.Q_N / e_Kessel_100) * (t_h_rL_T.Mai - t_w.Mai) * d_h_rB.Mai
                    Else
                        Q_h_d_l.Mai = 0
                    End If

                    If Q_h_outg_mit_Solarabzug.Juni > 0 Then
                        Q_h_d_l.Juni = Q_NB_h_aux_s_i_x_outg.Juni * (.Q_N / e_Kessel_100) * (t_h_rL_T.Juni - t_w.Juni) * d_h_rB.Juni
                    Else
                        Q_h_d_l.Juni = 0
                    End If

                    If Q_h_outg_mit_Solarabzug.Juli > 0 Then
                        Q_h_d_l.Juli = Q_NB_h_aux_s_i_x_outg.Juli * (.Q_N / e_Kessel_100) * (t_h_rL_T.Juli - t_w.Juli) * d_h_rB.Juli
                    Else
                        Q_h_d_l.Juli = 0
                    End If

                    If Q_h_outg_mit_Solarabzug.August > 0 Then
                        Q_h_d_l.August = Q_NB_h_aux_s_i_x_outg.August * (.Q_N / e_Kessel_100) * (t_h_rL_T.August - t_w.August) * d_h_rB.August
                    Else
                        Q_h_d_l.August = 0
                    End If

                    If Q_h_outg_mit_Solarabzug.September > 0 Then
                        Q_h_d_l.September = Q_NB_h_aux_s_i_x_outg.September * (.Q_N / e_Kessel_100) * (t_h_rL_T.September - t_w.September) * d_h_rB.September
                    Else
                        Q_h_d_l.September = 0
                    End If

                    If Q_h_outg_mit_Solarabzug.Oktober > 0 Then
                        Q_h_d_l.Oktober = Q_NB_h_aux_s_i_x_outg.Oktober * (.Q_N / e_Kessel_100) * (t_h_rL_T.Oktober - t_w.Oktober) * d_h_rB.Oktober
                    Else
                        Q_h_d_l.Oktober = 0
                    End If

                    If Q_h_outg_mit_Solarabzug.November > 0 Then
                        Q_h_d_l.November = Q_NB_h_aux_s_i_x_outg.November * (.Q_N / e_Kessel_100) * (t_h_rL_T.November - t_w.November) * d_h_rB.November
                    Else
                        Q_h_d_l.November = 0
                    End If

                    If Q_h_outg_mit_Solarabzug.Dezember > 0 Then
                        Q_h_d_l.Dezember = Q_NB_h_aux_s_i_x_outg.Dezember * (.Q_N / e_Kessel_100) * (t_h_rL_T.Dezember - t_w.Dezember) * d_h_rB.Dezember
                    Else
                        Q_h_d_l.Dezember = 0
                    End If
                Else
                    Q_h_d_l = Nullnummer(0)
                End If

                ' Hilfsenergie des Erzeugers
                Dim Q_NB_h_ls_i_NT As VarErgebnisse

                ' Monthly aux energy is P_V_Last over t_h_rL less the t_w share
                ' t_w·days·d_Nutz/365, plus P_g_0 over the month's remaining hours 24·days −
                ' t_h_rL. January with 31 days, t_h_rL = 400 and t_w = 0 gives P_V_Last·400 +
                ' P_g_0·344. Months without load still get the P_g_0 term.
                Q_NB_h_ls_i_NT.Januar = P_V_Last.Januar * (t_h_rL.Januar - (t_w.Januar * Konstante.Anzahl_Tage.Januar * d_Nutz / 365)) +
                                            P_g_0 * (24 * Konstante.Anzahl_Tage.Januar - t_h_rL.Januar)
                Q_NB_h_ls_i_NT.Februar = P_V_Last.Februar * (t_h_rL.Februar - (t_w.Februar * Konstante.Anzahl_Tage.Februar * d_Nutz / 365)) +
                                            P_g_0 * (24 * Konstante.Anzahl_Tage.Februar - t_h_rL.Februar)
                Q_NB_h_ls_i_NT.Maerz = P_V_Last.Maerz * (t_h_rL.Maerz - (t_w.Maerz * Konstante.Anzahl_Tage.Maerz * d_Nutz / 365)) +
                                            P_g_0 * (24 * Konstante.Anzahl_Tage.Maerz - t_h_rL.Maerz)
                Q_NB_h_ls_i_NT.April = P_V_Last.April * (t_h_rL.April - (t_w.April * Konstante.Anzahl_Tage.April * d_Nutz / 365)) +
                                            P_g_0 * (24 * Konstante.Anzahl_Tage.April - t_h_rL.April)
                Q_NB_h_ls_i_NT.Mai = P_V_Last.Mai * (t_h_rL.Mai - (t_w.Mai * Konstante.Anzahl_Tage.Mai * d_Nutz / 365)) +
                                            P_g_0 * (24 * Konstante.Anzahl_Tage.Mai - t_h_rL.Mai)
                Q_NB_h_ls_i_NT.Juni = P_V_Last.Juni * (t_h_rL.Juni - (t_w.Juni * Konstante.Anzahl_Tage.Juni * d_Nutz / 365)) +
                                            P_g_0 * (24 * Konstante.Anzahl_Tage.Juni - t_h_rL.Juni)
                Q_NB_h_ls_i_NT.Juli = P_V_Last.Juli * (t_h_rL.Juli - (t_w.Juli * Konstante.Anzahl_Tage.Juli * d_Nutz / 365)) +
                                            P_g_0 * (24 * Konstante.Anzahl_Tage.Juli - t_h_rL.Juli)
                Q_NB_h_ls_i_NT.August = P_V_Last.August * (t_h_rL.August - (t_w.August * Konstante.Anzahl_Tage.August * d_Nutz / 365)) +
                                            P_g_0 * (24 * Konstante.Anzahl_Tage.August - t_h_rL.August)
                Q_NB_h_ls_i_NT.September = P_V_Last.September * (t_h_rL.September - (t_w.September * Konstante.Anzahl_Tage.September * d_Nutz / 365)) +
                                            P_g_0 * (24 * Konstante.Anzahl_Tage.September - t_h_rL.September)
                Q_NB_h_ls_i_NT.Oktober = P_V_Last.Oktober * (t_h_rL.Oktober - (t_w.Oktober * Konstante.Anzahl_Tage.Oktober * d_Nutz / 365)) +
                                            P_g_0 * (24 * Konstante.Anzahl_Tage.Oktober - t_h_rL.Oktober)
                Q_NB_h_ls_i_NT.November = P_V_Last.November * (t_h_rL.November - (t_w.November * Konstante.Anzahl_Tage.November * d_Nutz / 365)) +
                                            P_g_0 * (24 * Konstante.Anzahl_Tage.November - t_h_rL.November)
                Q_NB_h_ls_i_NT.Dezember = P_V_Last.Dezember * (t_h_rL.Dezember - (t_w.Dezember * Konstante.Anzahl_Tage.Dezember * d_Nutz / 365)) +
                                            P_g_0 * (24 * Konstante.Anzahl_Tage.Dezember - t_h_rL.Dezember)

                ' Only the result fields of the variant passed in are written, so covering both
                ' variants needs one call per VarNutzung value. The Jahr fields of these three
                ' results are not assigned in this method.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        .Q_h_g_Normal = Q_h_d
                        .Q_h_g_l_Normal = Q_h_d_l
                        .Q_h_g_aux_Normal = Q_NB_h_ls_i_NT

                    Case VarNutzung.WE
                        .Q_h_g_WE = Q_h_d
                        .Q_h_g_l_WE = Q_h_d_l
                        .Q_h_g_aux_WE = Q_NB_h_ls_i_NT
                End Select

                If DLL_Referenzgebaeude = True Then
                    Dim AC As Single
                    AC = 0
                End If
            End With

        Catch ex As Exception

        End Try

    End Sub
End Class
