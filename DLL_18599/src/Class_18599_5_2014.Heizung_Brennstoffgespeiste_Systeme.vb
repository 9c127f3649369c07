' Computes monthly generator results for one heating plant (DLL_Anlagennummer) of the current zone
' under one usage profile, Nutz or WE, and stores them in DLL_Zone_Ergebnisse. Erzeuger_Typ picks
' a fixed coefficient row and a Bezugsgroesse category, and the category together with the energy
' carrier fixes the temperature correction factors. Combined with Q_N, these give loss values for
' three load points. A monthly load ratio k_a, derived from Q_h_outg, picks and interpolates
' between those points for the losses and the P_aux terms. Q_h_outg is summed from the same
' profile's Q_h_b_Anteil, Q_h_ce, Q_h_d, Q_h_s and Q_h_sol results, so those must be filled before
' this runs.
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_5_2014


    ''' <summary>
    ''' Nutzung selects which half of each Normal/WE result pair is read and written. A value other
    ''' than Nutz or WE matches none of the Select Case blocks, so the profile-dependent locals stay
    ''' at their defaults and nothing is stored at the end. The routine also writes back to
    ''' DLL_Zone.Heizung: types 11-12, 20-22 and 23-25 are collapsed to 11, 20 and 23, so later code
    ''' reading Erzeuger_Typ sees the collapsed number.
    ''' </summary>
    Sub Berechnung_Heizung_Brennstoffgespeiste_Systeme(Nutzung As VarNutzung)

        Try
            ' Names with a leading dot (.Q_N, .V_HK_m_g_Normal, .Q_h_outg_WE and so on) belong to
            ' DLL_Zone_Ergebnisse. Unqualified names such as d_h_rB, t_h_rL_T, t_h_rL, d_Nutz and
            ' the DLL_v_i_Erzeuger values resolve outside the With target and are only read here,
            ' never written.
            With DLL_Zone_Ergebnisse

                'Abweichend von 18599-5:2014-07 9.2 wird vereinfachend angenommen, 
                'dass sich extern angeordnete Wärmeerzeuger in demselben thermischen Zustand befinden, wie sich die der Zone entsprechen

                Dim v_i_Erzeuger As VarErgebnisse
                Dim V_m_g_Heizung As VarErgebnisse

                ' v_i_Erzeuger takes the zone's monthly values for the chosen profile. Right after
                ' this block, a plant with Erzeuger_Zone = 0 has them replaced by
                ' Tabelle_20_unbeheizt(). Only the value 0 triggers that replacement, while the
                ' later QP_h_g_aux term tests Erzeuger_Zone > 0. A negative Erzeuger_Zone
                ' therefore keeps the zone values here but still takes the Nullnummer(0) branch
                ' there.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        v_i_Erzeuger = DLL_v_i_Erzeuger_Normal
                        V_m_g_Heizung = .V_HK_m_g_Normal
                    Case VarNutzung.WE
                        v_i_Erzeuger = DLL_v_i_Erzeuger_WE
                        V_m_g_Heizung = .V_HK_m_g_WE
                End Select

                'Rücksetzung der Solltemperatur, wenn der Heizungserzeuger extern angeordnet ist
                If DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Zone = 0 Then v_i_Erzeuger = Tabelle_20_unbeheizt()

                'für alle Wärmeerzeuger Tabellen17 Werte zuordnen
                Dim eta_g As Single
                ' These locals hold one row of the generator table. eta_g/mult_eta_g and
                ' eta_gr/mult_eta_gr give efficiencies as a percent plus a multiple of log10(Q_N),
                ' fak_q_P0/exp_q_P0 a power law for q_P0, and each P_aux triple a value const +
                ' fak × Q_N^exp. The Select Case on Erzeuger_Typ fills them. VB locals start at 0
                ' or False, so any variable a Case leaves out keeps that initial value.
                Dim mult_eta_g, eta_gr, mult_eta_gr As Single
                Dim fak_q_P0, exp_q_P0 As Single
                Dim P_aux_100_const, P_aux_100_fak, P_aux_100_exp As Single
                Dim P_aux_30_const, P_aux_30_fak, P_aux_30_exp As Single
                Dim P_aux_SB_const, P_aux_SB_fak, P_aux_SB_exp As Single
                ' Bezugsgroesse takes one of four codes, "BW", "NT", "S" or "FS", and drives three
                ' later Select Case blocks: the temperature correction factors, the value used for
                ' theta_c_g and the value used for theta_g. The comparisons are exact string
                ' matches, so a new type must use one of these spellings.
                Dim Bezugsgroesse As String
                ' Solar gates the rule that zeroes P_aux_SB when Kesselregulierung is False. It is
                ' True for types 1-16 and 40-44 and False for 20-25 and 30-38.
                Dim Solar As Boolean
                Dim Zuschlag_Speicher As Boolean
                ' a_NT_WT picks the factor FV_f_W_g for theta_c_g_l: 0.5 when True (types 5, 6,
                ' 30, 31 and 32) and 0.75 otherwise.
                Dim a_NT_WT As Boolean
                ' spez_Speicher is True only for the rows collapsed to 20 and 23. It selects the
                ' branch of rho_a and the condition around the P_aux scaling below.
                Dim spez_Speicher As Boolean
                ' The FV_ values are slopes applied to a temperature difference and added to the
                ' efficiencies eta_g_m and theta_g. ref_theta_W_g and ref_theta_int_g are the
                ' values at which those corrections become zero. The Bezugsgroesse select sets
                ' them, not the generator type directly.
                Dim FV_theta_W_g, FV_theta_W_gr, ref_theta_W_g, ref_theta_int_g As Single

                ' The cases set a full coefficient row and differ only in their numbers. Adding a
                ' type means copying a whole block and setting every variable, since anything left
                ' out stays 0 or False. Types 11/12, 20-22 and 23-25 share rows, and their number
                ' is rewritten in DLL_Zone.Heizung before the values are set.
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ
                    ' Types 1-4 form the "BW" group: mult_eta_g = mult_eta_gr = 1, and the full-
                    ' and part-load auxiliary terms follow a power law. Example for type 1 with
                    ' Q_N = 20: Q_N^0.48 ≈ 4.212, so P_aux_100 = 45 × 4.212 / 1000 ≈ 0.1895 and
                    ' P_aux_30 = 15 × 4.212 / 1000 ≈ 0.0632. P_aux_SB = 15 / 1000 = 0.015, because
                    ' its fak and exp are both 0.
                    Case 1
                        eta_g = 89
                        mult_eta_g = 1
                        eta_gr = 95
                        mult_eta_gr = 1
                        fak_q_P0 = 7
                        exp_q_P0 = -0.37
                        P_aux_100_const = 0
                        P_aux_100_fak = 45
                        P_aux_100_exp = 0.48
                        P_aux_30_const = 0
                        P_aux_30_fak = 15
                        P_aux_30_exp = 0.48
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "BW"
                        a_NT_WT = False
                        Solar = True
                        spez_Speicher = False
                    Case 2
                        eta_g = 91
                        mult_eta_g = 1
                        eta_gr = 97.5
                        mult_eta_gr = 1
                        fak_q_P0 = 7
                        exp_q_P0 = -0.37
                        P_aux_100_const = 0
                        P_aux_100_fak = 45
                        P_aux_100_exp = 0.48
                        P_aux_30_const = 0
                        P_aux_30_fak = 15
                        P_aux_30_exp = 0.48
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "BW"
                        a_NT_WT = False
                        Solar = True
                        spez_Speicher = False

                    Case 3
                        eta_g = 92
                        mult_eta_g = 1
                        eta_gr = 98
                        mult_eta_gr = 1
                        fak_q_P0 = 7
                        exp_q_P0 = -0.37
                        P_aux_100_const = 0
                        P_aux_100_fak = 45
                        P_aux_100_exp = 0.48
                        P_aux_30_const = 0
                        P_aux_30_fak = 15
                        P_aux_30_exp = 0.48
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "BW"
                        a_NT_WT = False
                        Solar = True
                        spez_Speicher = False

                    ' Type 4 has eta_gr = 103, so eta_gr_m_0 rises above 1: with Q_N = 20 it is
                    ' (103 + log10 20) / 100 ≈ 1.0430. Its standby law is also smaller: fak_q_P0 =
                    ' 4 with exp_q_P0 = -0.4 gives q_P0 = 4 × 20^-0.4 / 100 ≈ 0.0121.
                    Case 4
                        eta_g = 94
                        mult_eta_g = 1
                        eta_gr = 103
                        mult_eta_gr = 1
                        fak_q_P0 = 4
                        exp_q_P0 = -0.4
                        P_aux_100_const = 0
                        P_aux_100_fak = 45
                        P_aux_100_exp = 0.48
                        P_aux_30_const = 0
                        P_aux_30_fak = 15
                        P_aux_30_exp = 0.48
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "BW"
                        a_NT_WT = False
                        Solar = True
                        spez_Speicher = False

                    ' Types 5 and 6 are "NT" with a_NT_WT set, and their auxiliary terms are
                    ' linear in Q_N (exp = 1) with an offset of 40. For Q_N = 20, P_aux_100 =
                    ' P_aux_30 = (40 + 0.15 × 20) / 1000 = 0.043. theta_rL_m therefore stays flat
                    ' between k_a = rho_a and k_a = 1 for these types.
                    Case 5
                        eta_g = 85.5
                        mult_eta_g = 1.5
                        eta_gr = 86
                        mult_eta_gr = 1.5
                        fak_q_P0 = 6
                        exp_q_P0 = -0.32
                        P_aux_100_const = 40
                        P_aux_100_fak = 0.15
                        P_aux_100_exp = 1
                        P_aux_30_const = 40
                        P_aux_30_fak = 0.15
                        P_aux_30_exp = 1
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "NT"
                        a_NT_WT = True
                        Solar = True
                        spez_Speicher = False

                    Case 6
                        eta_g = 88.5
                        mult_eta_g = 1.5
                        eta_gr = 89
                        mult_eta_gr = 1.5
                        fak_q_P0 = 4.5
                        exp_q_P0 = -0.4
                        P_aux_100_const = 40
                        P_aux_100_fak = 0.15
                        P_aux_100_exp = 1
                        P_aux_30_const = 40
                        P_aux_30_fak = 0.15
                        P_aux_30_exp = 1
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "NT"
                        a_NT_WT = True
                        Solar = True
                        spez_Speicher = False
                    ' Types 7 to 16 are "NT" without a_NT_WT and reuse the power-law auxiliary row
                    ' of types 1-4. They differ only in the efficiencies and the q_P0 law.
                    Case 7
                        eta_g = 84
                        mult_eta_g = 1.5
                        eta_gr = 82
                        mult_eta_gr = 1.5
                        fak_q_P0 = 7
                        exp_q_P0 = -0.37
                        P_aux_100_const = 0
                        P_aux_100_fak = 45
                        P_aux_100_exp = 0.48
                        P_aux_30_const = 0
                        P_aux_30_fak = 15
                        P_aux_30_exp = 0.48
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "NT"
                        a_NT_WT = False
                        Solar = True
                        spez_Speicher = False

                    Case 8
                        eta_g = 86
                        mult_eta_g = 1.5
                        eta_gr = 86
                        mult_eta_gr = 1.5
                        fak_q_P0 = 7
                        exp_q_P0 = -0.37
                        P_aux_100_const = 0
                        P_aux_100_fak = 45
                        P_aux_100_exp = 0.48
                        P_aux_30_const = 0
                        P_aux_30_fak = 15
                        P_aux_30_exp = 0.48
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "NT"
                        a_NT_WT = False
                        Solar = True
                        spez_Speicher = False

                    Case 9
                        eta_g = 88.5
                        mult_eta_g = 1.5
                        eta_gr = 89
                        mult_eta_gr = 1.5
                        fak_q_P0 = 4.25
                        exp_q_P0 = -0.4
                        P_aux_100_const = 0
                        P_aux_100_fak = 45
                        P_aux_100_exp = 0.48
                        P_aux_30_const = 0
                        P_aux_30_fak = 15
                        P_aux_30_exp = 0.48
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "NT"
                        a_NT_WT = False
                        Solar = True
                        spez_Speicher = False
                    Case 10
                        eta_g = 86
                        mult_eta_g = 1.5
                        eta_gr = 85
                        mult_eta_gr = 1.5
                        fak_q_P0 = 7
                        exp_q_P0 = -0.37
                        P_aux_100_const = 0
                        P_aux_100_fak = 45
                        P_aux_100_exp = 0.48
                        P_aux_30_const = 0
                        P_aux_30_fak = 15
                        P_aux_30_exp = 0.48
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "NT"
                        a_NT_WT = False
                        Solar = True
                        spez_Speicher = False

                    ' Types 11 and 12 share this row. Writing 11 back into the plant record means
                    ' a plant entered as 12 reads as 11 wherever Erzeuger_Typ is consulted later,
                    ' including on a second call of this method, which then lands in the same
                    ' Case.
                    Case 11, 12
                        DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ = 11
                        eta_g = 86
                        mult_eta_g = 1.5
                        eta_gr = 86
                        mult_eta_gr = 1.5
                        fak_q_P0 = 7
                        exp_q_P0 = -0.37
                        P_aux_100_const = 0
                        P_aux_100_fak = 45
                        P_aux_100_exp = 0.48
                        P_aux_30_const = 0
                        P_aux_30_fak = 15
                        P_aux_30_exp = 0.48
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "NT"
                        a_NT_WT = False
                        Solar = True
                        spez_Speicher = False

                    ' For types 13 to 16, exp_q_P0 = 0, so Q_N^0 = 1 and q_P0 no longer depends on
                    ' size. It is 2.2 / 100 = 0.022 for types 13, 15 and 16, and 1.2 / 100 = 0.012
                    ' for type 14.
                    Case 13
                        eta_g = 86
                        mult_eta_g = 1.5
                        eta_gr = 82
                        mult_eta_gr = 1.5
                        fak_q_P0 = 2.2
                        exp_q_P0 = 0
                        P_aux_100_const = 0
                        P_aux_100_fak = 45
                        P_aux_100_exp = 0.48
                        P_aux_30_const = 0
                        P_aux_30_fak = 15
                        P_aux_30_exp = 0.48
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "NT"
                        a_NT_WT = False
                        Solar = True
                        spez_Speicher = False

                    Case 14
                        eta_g = 86
                        mult_eta_g = 1.5
                        eta_gr = 82
                        mult_eta_gr = 1.5
                        fak_q_P0 = 1.2
                        exp_q_P0 = 0
                        P_aux_100_const = 0
                        P_aux_100_fak = 45
                        P_aux_100_exp = 0.48
                        P_aux_30_const = 0
                        P_aux_30_fak = 15
                        P_aux_30_exp = 0.48
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "NT"
                        a_NT_WT = False
                        Solar = True
                        spez_Speicher = False

                    Case 15
                        eta_g = 84
                        mult_eta_g = 1.5
                        eta_gr = 82
                        mult_eta_gr = 1.5
                        fak_q_P0 = 2.2
                        exp_q_P0 = 0
                        P_aux_100_const = 0
                        P_aux_100_fak = 45
                        P_aux_100_exp = 0.48
                        P_aux_30_const = 0
                        P_aux_30_fak = 15
                        P_aux_30_exp = 0.48
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "NT"
                        a_NT_WT = False
                        Solar = True
                        spez_Speicher = False

                    Case 16
                        eta_g = 86
                        mult_eta_g = 1.5
                        eta_gr = 82
                        mult_eta_gr = 1.5
                        fak_q_P0 = 2.2
                        exp_q_P0 = 0
                        P_aux_100_const = 0
                        P_aux_100_fak = 45
                        P_aux_100_exp = 0.48
                        P_aux_30_const = 0
                        P_aux_30_fak = 15
                        P_aux_30_exp = 0.48
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "NT"
                        a_NT_WT = False
                        Solar = True
                        spez_Speicher = False

                    ' Types 20-22 collapse to 20 and are the first "FS" rows: Solar False,
                    ' spez_Speicher True, a low mult_eta_g of 0.5 and a high mult_eta_gr of 3.
                    ' With Q_N = 20 this gives eta_g_m_0 = (91.5 + 0.5 × 1.301) / 100 ≈ 0.9215 and
                    ' eta_gr_m_0 = (88 + 3 × 1.301) / 100 ≈ 0.9190, so here the second efficiency
                    ' is the smaller one.
                    Case 20, 21, 22
                        DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ = 20
                        eta_g = 91.5
                        mult_eta_g = 0.5
                        eta_gr = 88
                        mult_eta_gr = 3
                        fak_q_P0 = 14
                        exp_q_P0 = -0.28
                        P_aux_100_const = 40
                        P_aux_100_fak = 2
                        P_aux_100_exp = 1
                        P_aux_30_const = 40
                        P_aux_30_fak = 1.8
                        P_aux_30_exp = 1
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "FS"
                        a_NT_WT = False
                        Solar = False
                        spez_Speicher = True
                    ' Types 23-25 collapse to 23. Unlike the 20 group, their part-load offset (70)
                    ' is larger than the full-load one (60). For Q_N = 20, P_aux_30 = (70 + 2.2 ×
                    ' 20) / 1000 = 0.114 and P_aux_100 = (60 + 2.6 × 20) / 1000 = 0.112, so
                    ' theta_rL_m falls slightly as k_a rises above rho_a.
                    Case 23, 24, 25
                        DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ = 23
                        eta_g = 90.3
                        mult_eta_g = 0.5
                        eta_gr = 87.5
                        mult_eta_gr = 3
                        fak_q_P0 = 14
                        exp_q_P0 = -0.28
                        P_aux_100_const = 60
                        P_aux_100_fak = 2.6
                        P_aux_100_exp = 1
                        P_aux_30_const = 70
                        P_aux_30_fak = 2.2
                        P_aux_30_exp = 1
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "FS"
                        a_NT_WT = False
                        Solar = False
                        spez_Speicher = True

                    ' Types 30-32 are "S" rows with a_NT_WT set and a linear auxiliary law whose
                    ' part-load offset is half the full-load one. For Q_N = 20, P_aux_100 = (40 +
                    ' 0.35 × 20) / 1000 = 0.047 and P_aux_30 = (20 + 0.1 × 20) / 1000 = 0.022.
                    Case 30
                        eta_g = 79.5
                        mult_eta_g = 2
                        eta_gr = 76
                        mult_eta_gr = 3
                        fak_q_P0 = 8
                        exp_q_P0 = -0.27
                        P_aux_100_const = 40
                        P_aux_100_fak = 0.35
                        P_aux_100_exp = 1
                        P_aux_30_const = 20
                        P_aux_30_fak = 0.1
                        P_aux_30_exp = 1
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "S"
                        a_NT_WT = True
                        Solar = False
                        spez_Speicher = False

                    Case 31
                        eta_g = 82.5
                        mult_eta_g = 2
                        eta_gr = 78
                        mult_eta_gr = 3
                        fak_q_P0 = 7
                        exp_q_P0 = -0.3
                        P_aux_100_const = 40
                        P_aux_100_fak = 0.35
                        P_aux_100_exp = 1
                        P_aux_30_const = 20
                        P_aux_30_fak = 0.1
                        P_aux_30_exp = 1
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "S"
                        a_NT_WT = True
                        Solar = False
                        spez_Speicher = False

                    Case 32
                        eta_g = 85
                        mult_eta_g = 2
                        eta_gr = 81.5
                        mult_eta_gr = 3
                        fak_q_P0 = 8.5
                        exp_q_P0 = -0.4
                        P_aux_100_const = 40
                        P_aux_100_fak = 0.35
                        P_aux_100_exp = 1
                        P_aux_30_const = 20
                        P_aux_30_fak = 0.1
                        P_aux_30_exp = 1
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "S"
                        a_NT_WT = True
                        Solar = False
                        spez_Speicher = False

                    ' Types 33-38 are "S" rows without a_NT_WT and return to the power-law
                    ' auxiliary row used by types 1-4.
                    Case 33
                        eta_g = 80
                        mult_eta_g = 2
                        eta_gr = 75
                        mult_eta_gr = 3
                        fak_q_P0 = 9
                        exp_q_P0 = -0.28
                        P_aux_100_const = 0
                        P_aux_100_fak = 45
                        P_aux_100_exp = 0.48
                        P_aux_30_const = 0
                        P_aux_30_fak = 15
                        P_aux_30_exp = 0.48
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "S"
                        a_NT_WT = False
                        Solar = False
                        spez_Speicher = False

                    Case 34
                        eta_g = 82
                        mult_eta_g = 2
                        eta_gr = 77.5
                        mult_eta_gr = 3
                        fak_q_P0 = 7.5
                        exp_q_P0 = -0.31
                        P_aux_100_const = 0
                        P_aux_100_fak = 45
                        P_aux_100_exp = 0.48
                        P_aux_30_const = 0
                        P_aux_30_fak = 15
                        P_aux_30_exp = 0.48
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "S"
                        a_NT_WT = False
                        Solar = False
                        spez_Speicher = False

                    Case 35
                        eta_g = 84
                        mult_eta_g = 2
                        eta_gr = 80
                        mult_eta_gr = 3
                        fak_q_P0 = 7.5
                        exp_q_P0 = -0.31
                        P_aux_100_const = 0
                        P_aux_100_fak = 45
                        P_aux_100_exp = 0.48
                        P_aux_30_const = 0
                        P_aux_30_fak = 15
                        P_aux_30_exp = 0.48
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "S"
                        a_NT_WT = False
                        Solar = False
                        spez_Speicher = False

                    Case 36
                        eta_g = 85
                        mult_eta_g = 2
                        eta_gr = 81.5
                        mult_eta_gr = 3
                        fak_q_P0 = 8.5
                        exp_q_P0 = -0.4
                        P_aux_100_const = 0
                        P_aux_100_fak = 45
                        P_aux_100_exp = 0.48
                        P_aux_30_const = 0
                        P_aux_30_fak = 15
                        P_aux_30_exp = 0.48
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "S"
                        a_NT_WT = False
                        Solar = False
                        spez_Speicher = False

                    Case 37
                        eta_g = 82.5
                        mult_eta_g = 2
                        eta_gr = 78
                        mult_eta_gr = 3
                        fak_q_P0 = 9
                        exp_q_P0 = -0.28
                        P_aux_100_const = 0
                        P_aux_100_fak = 45
                        P_aux_100_exp = 0.48
                        P_aux_30_const = 0
                        P_aux_30_fak = 15
                        P_aux_30_exp = 0.48
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "S"
                        a_NT_WT = False
                        Solar = False
                        spez_Speicher = False

                    Case 38
                        eta_g = 84
                        mult_eta_g = 2
                        eta_gr = 80
                        mult_eta_gr = 3
                        fak_q_P0 = 7.5
                        exp_q_P0 = -0.31
                        P_aux_100_const = 0
                        P_aux_100_fak = 45
                        P_aux_100_exp = 0.48
                        P_aux_30_const = 0
                        P_aux_30_fak = 15
                        P_aux_30_exp = 0.48
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "S"
                        a_NT_WT = False
                        Solar = False
                        spez_Speicher = False

                    Case 39
                        'Daten aus Tabelle .. entnehmen

                    Case 40
                        ' Types 40 and 41 are "S" rows with Solar True and a standby constant of
                        ' 20. P_aux_SB is therefore 20 / 1000 = 0.02 unless the Kesselregulierung
                        ' rule sets it to 0.
                        eta_g = 77
                        mult_eta_g = 2
                        eta_gr = 70
                        mult_eta_gr = 3
                        fak_q_P0 = 12.5
                        exp_q_P0 = -0.28
                        P_aux_100_const = 0
                        P_aux_100_fak = 45
                        P_aux_100_exp = 0.48
                        P_aux_30_const = 0
                        P_aux_30_fak = 15
                        P_aux_30_exp = 0.48
                        P_aux_SB_const = 20
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "S"
                        a_NT_WT = False
                        Solar = True
                        spez_Speicher = False

                    Case 41
                        eta_g = 79
                        mult_eta_g = 2
                        eta_gr = 74
                        mult_eta_gr = 3
                        fak_q_P0 = 12.5
                        exp_q_P0 = -0.28
                        P_aux_100_const = 0
                        P_aux_100_fak = 45
                        P_aux_100_exp = 0.48
                        P_aux_30_const = 0
                        P_aux_30_fak = 15
                        P_aux_30_exp = 0.48
                        P_aux_SB_const = 20
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "S"
                        a_NT_WT = False
                        Solar = True
                        spez_Speicher = False

                    Case 42
                        eta_g = 78
                        mult_eta_g = 2
                        eta_gr = 72
                        mult_eta_gr = 3
                        fak_q_P0 = 12.5
                        exp_q_P0 = -0.28
                        ' Types 42-44 are "FS" rows with Solar True and constant auxiliary values:
                        ' fak = 0 and exp = 0 make every P_aux equal 15 / 1000 = 0.015 whatever
                        ' Q_N is. theta_rL_m thus stays at 0.015 for every k_a in [0, 1]. If
                        ' P_aux_SB is zeroed, it instead rises linearly from 0 at k_a = 0 to 0.015
                        ' at k_a = rho_a.
                        P_aux_100_const = 15
                        P_aux_100_fak = 0
                        P_aux_100_exp = 0
                        P_aux_30_const = 15
                        P_aux_30_fak = 0
                        P_aux_30_exp = 0
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "FS"
                        a_NT_WT = False
                        Solar = True
                        spez_Speicher = False

                    Case 43
                        eta_g = 80
                        mult_eta_g = 2
                        eta_gr = 75
                        mult_eta_gr = 3
                        fak_q_P0 = 10.5
                        exp_q_P0 = -0.28
                        P_aux_100_const = 15
                        P_aux_100_fak = 0
                        P_aux_100_exp = 0
                        P_aux_30_const = 15
                        P_aux_30_fak = 0
                        P_aux_30_exp = 0
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "FS"
                        a_NT_WT = False
                        Solar = True
                        spez_Speicher = False

                    Case 44
                        eta_g = 81
                        mult_eta_g = 2
                        eta_gr = 77
                        mult_eta_gr = 3
                        fak_q_P0 = 8
                        exp_q_P0 = -0.28
                        P_aux_100_const = 15
                        P_aux_100_fak = 0
                        P_aux_100_exp = 0
                        P_aux_30_const = 15
                        P_aux_30_fak = 0
                        P_aux_30_exp = 0
                        P_aux_SB_const = 15
                        P_aux_SB_fak = 0
                        P_aux_SB_exp = 0
                        Bezugsgroesse = "FS"
                        a_NT_WT = False
                        Solar = True
                        spez_Speicher = False
                End Select

                ' Maps the category to the temperature correction slopes and reference values.
                ' ref_theta_W_g is 70 in every branch, while ref_theta_int_g rises with the
                ' category: 30 for "BW", 40 for "NT", 50 for "S" and 70 for "FS".
                Select Case Bezugsgroesse
                    Case "BW"
                        ' Only "BW" depends on the energy carrier: carrier 0 gets 0.0004 and
                        ' 0.001, carriers 1 and 2 get 0.002 for both. Any other carrier matches no
                        ' Case, so both slopes stay at their initial 0. eta_g_m and theta_g then
                        ' equal the uncorrected eta_g_m_0 and eta_gr_m_0.
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger
                            Case 0
                                FV_theta_W_g = 0.0004
                                FV_theta_W_gr = 0.001
                            Case 1, 2
                                FV_theta_W_g = 0.002
                                FV_theta_W_gr = 0.002
                        End Select

                        ref_theta_W_g = 70
                        ref_theta_int_g = 30

                    ' With "NT", both slopes are 0.0004, so a V_HK_m_g value 10 below the
                    ' reference 70 adds 0.004 to eta_g_m.
                    Case "NT"
                        FV_theta_W_g = 0.0004
                        FV_theta_W_gr = 0.0004
                        ref_theta_W_g = 70
                        ref_theta_int_g = 40
                    ' "S" sets FV_theta_W_g to 0, so eta_g_m equals eta_g_m_0 in every month.
                    ' theta_g later uses the fixed value 70, giving eta_gr_m_0 + 0.0004 × (50 -
                    ' 70) = eta_gr_m_0 - 0.008 all year.
                    Case "S"
                        FV_theta_W_g = 0
                        FV_theta_W_gr = 0.0004
                        ref_theta_W_g = 70
                        ref_theta_int_g = 50
                    ' For "FS", ref_theta_int_g equals the fixed 70 used in the theta_g select, so
                    ' the correction (70 - 70) is 0 and theta_g equals eta_gr_m_0. FV_theta_W_g is
                    ' 0 here as well.
                    Case "FS"
                        FV_theta_W_g = 0
                        FV_theta_W_gr = 0.0004
                        ref_theta_W_g = 70
                        ref_theta_int_g = 70
                End Select

                '6.7.1.1 (also allgemeine Annahmen) Brennwertnutzung ABER doch nicht?---------------
                Dim rho_a As Single
                ' rho_a is 0.3 in both branches. It splits k_a into a lower range [0, rho_a) and
                ' an upper range [rho_a, 1] for the interpolation below, and it also scales
                ' Q_g_total. It must stay strictly between 0 and 1, because k_a / rho_a and / (1 -
                ' rho_a) both divide by it.
                If spez_Speicher = False Then
                    rho_a = 0.3
                Else
                    rho_a = 0.3 '18599_2 Tab. D.1 Pos. 5285
                End If
                '----------------------------------------------------------------------------
                'für alle Erzeuger Tab. 17 umrechnen----------------------------------------------
                Dim P_aux_100 As Single
                Dim P_aux_30 As Single
                Dim P_aux_SB As Single

                ' Each auxiliary value is const + fak × Q_N^exp, scaled by 1/1000. ^ binds tighter
                ' than ×, so only Q_N is raised. Rows with exp = 0.48 grow sub-linearly: doubling
                ' Q_N from 20 to 40 multiplies the fak term by 2^0.48 ≈ 1.39.
                P_aux_100 = (P_aux_100_const + P_aux_100_fak * .Q_N ^ P_aux_100_exp) / 1000
                P_aux_30 = (P_aux_30_const + P_aux_30_fak * .Q_N ^ P_aux_30_exp) / 1000
                If spez_Speicher = True Then
                    If Zuschlag_Speicher = True Then
                        P_aux_100 = P_aux_100 * 1.4
                        P_aux_30 = P_aux_30 * 1.4
                    End If
                End If
                ' P_aux_SB is computed after the optional scaling above and is not affected by it.
                ' Because P_aux_SB_fak is 0, it reduces to P_aux_SB_const / 1000, e.g. 0.015 for a
                ' constant of 15 or 0.02 for types 40 and 41.
                P_aux_SB = (P_aux_SB_const + P_aux_SB_fak * .Q_N ^ P_aux_SB_exp) / 1000

                'c)Kesseltemperaturregelung vorhanden--------------------------------
                If Solar = True Then
                    ' When Solar is True and Kesselregulierung is False, P_aux_SB becomes 0. This
                    ' removes the standby term P_aux_SB × (24 × days - t_h_rL) from QP_g_outg, and
                    ' the lower branch of theta_rL_m then starts at 0 for k_a = 0. Types with
                    ' Solar False keep P_aux_SB whatever Kesselregulierung says.
                    If DLL_Zone.Heizung(DLL_Anlagennummer).Kesselregulierung = False Then P_aux_SB = 0
                End If

                '7.2.8.2.2-----------------------------------------------------------------
                Dim q_P0 As Single = fak_q_P0 * .Q_N ^ exp_q_P0 / 100
                ' q_P0, declared just above, is fak_q_P0 × Q_N^exp_q_P0 / 100 and scales
                ' theta_c_g. The two efficiencies are the table percent plus mult × log10(Q_N),
                ' divided by 100 to a fraction. Example for type 1 with Q_N = 20: q_P0 = 7 ×
                ' 20^-0.37 / 100 ≈ 0.0231, eta_g_m_0 = (89 + 1.301) / 100 ≈ 0.9030 and eta_gr_m_0
                ' ≈ 0.9630. Q_N must be positive: log10 of 0 is negative infinity, log10 of a
                ' negative value is NaN, and 0 raised to a negative exponent is infinity.
                Dim eta_g_m_0 As Single = (eta_g + mult_eta_g * Math.Log10(.Q_N)) / 100
                Dim eta_gr_m_0 As Single = (eta_gr + mult_eta_gr * Math.Log10(.Q_N)) / 100
                ' part_Hi_Hs is the Faktor_fHS_HI field of the Primaerenergiefaktor entry indexed
                ' by the plant's energy carrier. It is the numerator in Q_g_total and
                ' QP_h_g_total, where each loss is (part_Hi_Hs - efficiency) / efficiency times a
                ' size term. A loss is therefore positive only while the efficiency stays below
                ' this factor.
                Dim part_Hi_Hs As Single = Konstante.Primaerenergiefaktor(DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Energietraeger).Faktor_fHS_HI
                '----------------------------------------------------------------------------
                'Wärmeabgabe an Verteilung
                Dim Q_h_outg As VarErgebnisse
                ' Builds the monthly output for the profile as Q_h_b_Anteil + Q_h_ce + Q_h_d +
                ' Q_h_s - Q_h_sol. The sum is written into the zone record first and then
                ' referenced as Q_h_outg, so the record field keeps this result after the call. A
                ' month where Q_h_sol exceeds the rest gives a negative value. With positive
                ' d_h_rB and t_h_rL_T - theta_w_100, that makes a_h and k_a negative and the
                ' month's loss 0.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Each month is computed independently. For example, Q_h_b_Anteil 1200,
                        ' Q_h_ce 80, Q_h_d 150, Q_h_s 40 and Q_h_sol 70 give 1200 + 80 + 150 + 40
                        ' - 70 = 1400.
                        .Q_h_outg_Normal.Januar = .Q_h_b_Anteil_Normal.Januar + .Q_h_ce_Normal.Januar + .Q_h_d_Normal.Januar + .Q_h_s_Normal.Januar - .Q_h_sol_Normal.Januar
                        .Q_h_outg_Normal.Februar = .Q_h_b_Anteil_Normal.Februar + .Q_h_ce_Normal.Februar + .Q_h_d_Normal.Februar + .Q_h_s_Normal.Februar - .Q_h_sol_Normal.Februar
                        .Q_h_outg_Normal.Maerz = .Q_h_b_Anteil_Normal.Maerz + .Q_h_ce_Normal.Maerz + .Q_h_d_Normal.Maerz + .Q_h_s_Normal.Maerz - .Q_h_sol_Normal.Maerz
                        .Q_h_outg_Normal.April = .Q_h_b_Anteil_Normal.April + .Q_h_ce_Normal.April + .Q_h_d_Normal.April + .Q_h_s_Normal.April - .Q_h_sol_Normal.April
                        .Q_h_outg_Normal.Mai = .Q_h_b_Anteil_Normal.Mai + .Q_h_ce_Normal.Mai + .Q_h_d_Normal.Mai + .Q_h_s_Normal.Mai - .Q_h_sol_Normal.Mai
                        .Q_h_outg_Normal.Juni = .Q_h_b_Anteil_Normal.Juni + .Q_h_ce_Normal.Juni + .Q_h_d_Normal.Juni + .Q_h_s_Normal.Juni - .Q_h_sol_Normal.Juni
                        .Q_h_outg_Normal.Juli = .Q_h_b_Anteil_Normal.Juli + .Q_h_ce_Normal.Juli + .Q_h_d_Normal.Juli + .Q_h_s_Normal.Juli - .Q_h_sol_Normal.Juli
                        .Q_h_outg_Normal.August = .Q_h_b_Anteil_Normal.August + .Q_h_ce_Normal.August + .Q_h_d_Normal.August + .Q_h_s_Normal.August - .Q_h_sol_Normal.August
                        .Q_h_outg_Normal.September = .Q_h_b_Anteil_Normal.September + .Q_h_ce_Normal.September + .Q_h_d_Normal.September + .Q_h_s_Normal.September - .Q_h_sol_Normal.September
                        .Q_h_outg_Normal.Oktober = .Q_h_b_Anteil_Normal.Oktober + .Q_h_ce_Normal.Oktober + .Q_h_d_Normal.Oktober + .Q_h_s_Normal.Oktober - .Q_h_sol_Normal.Oktober
                        .Q_h_outg_Normal.November = .Q_h_b_Anteil_Normal.November + .Q_h_ce_Normal.November + .Q_h_d_Normal.November + .Q_h_s_Normal.November - .Q_h_sol_Normal.November
                        .Q_h_outg_Normal.Dezember = .Q_h_b_Anteil_Normal.Dezember + .Q_h_ce_Normal.Dezember + .Q_h_d_Normal.Dezember + .Q_h_s_Normal.Dezember - .Q_h_sol_Normal.Dezember
                        ' Taken only after all twelve months are filled, so Q_h_outg carries the
                        ' values just computed.
                        Q_h_outg = .Q_h_outg_Normal

                    Case VarNutzung.WE
                        ' Same sum over the WE fields. Only the fields matching Nutzung are
                        ' rewritten, so the other profile's Q_h_outg keeps its previous content.
                        .Q_h_outg_WE.Januar = .Q_h_b_Anteil_WE.Januar + .Q_h_ce_WE.Januar + .Q_h_d_WE.Januar + .Q_h_s_WE.Januar - .Q_h_sol_WE.Januar
                        .Q_h_outg_WE.Februar = .Q_h_b_Anteil_WE.Februar + .Q_h_ce_WE.Februar + .Q_h_d_WE.Februar + .Q_h_s_WE.Februar - .Q_h_sol_WE.Februar
                        .Q_h_outg_WE.Maerz = .Q_h_b_Anteil_WE.Maerz + .Q_h_ce_WE.Maerz + .Q_h_d_WE.Maerz + .Q_h_s_WE.Maerz - .Q_h_sol_WE.Maerz
                        .Q_h_outg_WE.April = .Q_h_b_Anteil_WE.April + .Q_h_ce_WE.April + .Q_h_d_WE.April + .Q_h_s_WE.April - .Q_h_sol_WE.April
                        .Q_h_outg_WE.Mai = .Q_h_b_Anteil_WE.Mai + .Q_h_ce_WE.Mai + .Q_h_d_WE.Mai + .Q_h_s_WE.Mai - .Q_h_sol_WE.Mai
                        .Q_h_outg_WE.Juni = .Q_h_b_Anteil_WE.Juni + .Q_h_ce_WE.Juni + .Q_h_d_WE.Juni + .Q_h_s_WE.Juni - .Q_h_sol_WE.Juni
                        .Q_h_outg_WE.Juli = .Q_h_b_Anteil_WE.Juli + .Q_h_ce_WE.Juli + .Q_h_d_WE.Juli + .Q_h_s_WE.Juli - .Q_h_sol_WE.Juli
                        .Q_h_outg_WE.August = .Q_h_b_Anteil_WE.August + .Q_h_ce_WE.August + .Q_h_d_WE.August + .Q_h_s_WE.August - .Q_h_sol_WE.August
                        .Q_h_outg_WE.September = .Q_h_b_Anteil_WE.September + .Q_h_ce_WE.September + .Q_h_d_WE.September + .Q_h_s_WE.September - .Q_h_sol_WE.September
                        .Q_h_outg_WE.Oktober = .Q_h_b_Anteil_WE.Oktober + .Q_h_ce_WE.Oktober + .Q_h_d_WE.Oktober + .Q_h_s_WE.Oktober - .Q_h_sol_WE.Oktober
                        .Q_h_outg_WE.November = .Q_h_b_Anteil_WE.November + .Q_h_ce_WE.November + .Q_h_d_WE.November + .Q_h_s_WE.November - .Q_h_sol_WE.November
                        .Q_h_outg_WE.Dezember = .Q_h_b_Anteil_WE.Dezember + .Q_h_ce_WE.Dezember + .Q_h_d_WE.Dezember + .Q_h_s_WE.Dezember - .Q_h_sol_WE.Dezember
                        Q_h_outg = .Q_h_outg_WE
                End Select

                '6.6.3.2---------------------------------------------------------------
                Dim theta_w_100 As VarErgebnisse
                ' theta_w_100 is subtracted from t_h_rL_T in every loss term below and enters the
                ' hour term of QP_g_outg. When gleicher_Erzeuger_wie_Trinkwarmwasser is above 0,
                ' Addition_Anteil builds it from the five per-profile entries and DLL_Anteil.
                ' Otherwise the Nullnummer(0) result is used.
                If DLL_Zone.Heizung(DLL_Anlagennummer).gleicher_Erzeuger_wie_Trinkwarmwasser > 0 Then
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            theta_w_100 = Addition_Anteil(DLL_t_w_100_Nutz(0), DLL_t_w_100_Nutz(1), DLL_t_w_100_Nutz(2), DLL_t_w_100_Nutz(3), DLL_t_w_100_Nutz(4), DLL_Anteil)
                        Case VarNutzung.WE
                            theta_w_100 = Addition_Anteil(DLL_t_w_100_WE(0), DLL_t_w_100_WE(1), DLL_t_w_100_WE(2), DLL_t_w_100_WE(3), DLL_t_w_100_WE(4), DLL_Anteil)
                    End Select
                Else 'nicht versorgt
                    theta_w_100 = Nullnummer(0)
                End If

                'für alle Erzeuger 
                Dim V_RL_m_g As VarErgebnisse
                Dim V_HK_m_g As VarErgebnisse

                ' V_RL_m_g and V_HK_m_g are the two monthly values the category chooses between
                ' below. theta_c_g uses V_HK_m_g for "BW" and V_RL_m_g for "NT", while theta_g
                ' does the opposite: V_RL_m_g for "BW" and V_HK_m_g for "NT". eta_g_m uses
                ' V_HK_m_g for every category.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        V_RL_m_g = .V_RL_m_g_Normal
                        V_HK_m_g = .V_HK_m_g_Normal
                    Case VarNutzung.WE
                        V_RL_m_g = .V_RL_m_g_WE
                        V_HK_m_g = .V_HK_m_g_WE
                End Select

                '6.6.3.8.1/6.7.2.8.4/6.7.2.8.7-----------------------------------------
                Dim theta_c_g As VarErgebnisse
                ' theta_c_g is q_P0 scaled by a difference over 50: the category's value minus
                ' v_i_Erzeuger. A difference of exactly 50 returns q_P0 itself, smaller
                ' differences shrink it proportionally, and a v_i_Erzeuger above the other value
                ' makes it negative.
                Select Case Bezugsgroesse
                    Case "BW"
                        ' Example for "BW", type 1, Q_N = 20: q_P0 ≈ 0.0231 with V_HK_m_g = 45 and
                        ' v_i_Erzeuger = 20 gives 0.0231 × 25 / 50 ≈ 0.0116.
                        theta_c_g.Januar = q_P0 * (V_HK_m_g.Januar - v_i_Erzeuger.Januar) / 50
                        theta_c_g.Februar = q_P0 * (V_HK_m_g.Februar - v_i_Erzeuger.Februar) / 50
                        theta_c_g.Maerz = q_P0 * (V_HK_m_g.Maerz - v_i_Erzeuger.Maerz) / 50
                        theta_c_g.April = q_P0 * (V_HK_m_g.April - v_i_Erzeuger.April) / 50
                        theta_c_g.Mai = q_P0 * (V_HK_m_g.Mai - v_i_Erzeuger.Mai) / 50
                        theta_c_g.Juni = q_P0 * (V_HK_m_g.Juni - v_i_Erzeuger.Juni) / 50
                        theta_c_g.Juli = q_P0 * (V_HK_m_g.Juli - v_i_Erzeuger.Juli) / 50
                        theta_c_g.August = q_P0 * (V_HK_m_g.August - v_i_Erzeuger.August) / 50
                        theta_c_g.September = q_P0 * (V_HK_m_g.September - v_i_Erzeuger.September) / 50
                        theta_c_g.Oktober = q_P0 * (V_HK_m_g.Oktober - v_i_Erzeuger.Oktober) / 50
                        theta_c_g.November = q_P0 * (V_HK_m_g.November - v_i_Erzeuger.November) / 50
                        theta_c_g.Dezember = q_P0 * (V_HK_m_g.Dezember - v_i_Erzeuger.Dezember) / 50
                    Case "S", "FS"
                        ' For "S" and "FS" the first value is fixed at 70, so only v_i_Erzeuger
                        ' varies by month. With v_i_Erzeuger = 20 the factor is 50 / 50, and
                        ' theta_c_g equals q_P0.
                        theta_c_g.Januar = q_P0 * (70 - v_i_Erzeuger.Januar) / 50
                        theta_c_g.Februar = q_P0 * (70 - v_i_Erzeuger.Februar) / 50
                        theta_c_g.Maerz = q_P0 * (70 - v_i_Erzeuger.Maerz) / 50
                        theta_c_g.April = q_P0 * (70 - v_i_Erzeuger.April) / 50
                        theta_c_g.Mai = q_P0 * (70 - v_i_Erzeuger.Mai) / 50
                        theta_c_g.Juni = q_P0 * (70 - v_i_Erzeuger.Juni) / 50
                        theta_c_g.Juli = q_P0 * (70 - v_i_Erzeuger.Juli) / 50
                        theta_c_g.August = q_P0 * (70 - v_i_Erzeuger.August) / 50
                        theta_c_g.September = q_P0 * (70 - v_i_Erzeuger.September) / 50
                        theta_c_g.Oktober = q_P0 * (70 - v_i_Erzeuger.Oktober) / 50
                        theta_c_g.November = q_P0 * (70 - v_i_Erzeuger.November) / 50
                        theta_c_g.Dezember = q_P0 * (70 - v_i_Erzeuger.Dezember) / 50
                    Case Else
                        ' Of the four codes, only "NT" reaches this branch. It uses V_RL_m_g in
                        ' place of V_HK_m_g.
                        theta_c_g.Januar = q_P0 * (V_RL_m_g.Januar - v_i_Erzeuger.Januar) / 50 'Formel 11b)
                        theta_c_g.Februar = q_P0 * (V_RL_m_g.Februar - v_i_Erzeuger.Februar) / 50 'Formel 11b)
                        theta_c_g.Maerz = q_P0 * (V_RL_m_g.Maerz - v_i_Erzeuger.Maerz) / 50 'Formel 11b)
                        theta_c_g.April = q_P0 * (V_RL_m_g.April - v_i_Erzeuger.April) / 50 'Formel 11b)
                        theta_c_g.Mai = q_P0 * (V_RL_m_g.Mai - v_i_Erzeuger.Mai) / 50 'Formel 11b)
                        theta_c_g.Juni = q_P0 * (V_RL_m_g.Juni - v_i_Erzeuger.Juni) / 50 'Formel 11b)
                        theta_c_g.Juli = q_P0 * (V_RL_m_g.Juli - v_i_Erzeuger.Juli) / 50 'Formel 11b)
                        theta_c_g.August = q_P0 * (V_RL_m_g.August - v_i_Erzeuger.August) / 50 'Formel 11b)
                        theta_c_g.September = q_P0 * (V_RL_m_g.September - v_i_Erzeuger.September) / 50 'Formel 11b)
                        theta_c_g.Oktober = q_P0 * (V_RL_m_g.Oktober - v_i_Erzeuger.Oktober) / 50 'Formel 11b)
                        theta_c_g.November = q_P0 * (V_RL_m_g.November - v_i_Erzeuger.November) / 50 'Formel 11b)
                        theta_c_g.Dezember = q_P0 * (V_RL_m_g.Dezember - v_i_Erzeuger.Dezember) / 50 'Formel 11b)
                End Select

                '6.6.3.8.1/6.7.2.8.4/6.7.2.8.7-----------------------------------------
                Dim FV_f_W_g As Single
                ' FV_f_W_g is the share of theta_c_g carried into theta_c_g_l: 0.75 for most types
                ' and 0.5 where a_NT_WT is set.
                If a_NT_WT = False Then
                    FV_f_W_g = 0.75
                Else
                    FV_f_W_g = 0.5
                End If

                ' theta_c_g_l is used only by QP_h_g_aux further down, while the unscaled
                ' theta_c_g feeds Q_g_aux. Example: theta_c_g = 0.0116 with FV_f_W_g = 0.75 gives
                ' 0.0087.
                Dim theta_c_g_l As VarErgebnisse
                theta_c_g_l.Januar = FV_f_W_g * theta_c_g.Januar
                theta_c_g_l.Februar = FV_f_W_g * theta_c_g.Februar
                theta_c_g_l.Maerz = FV_f_W_g * theta_c_g.Maerz
                theta_c_g_l.April = FV_f_W_g * theta_c_g.April
                theta_c_g_l.Mai = FV_f_W_g * theta_c_g.Mai
                theta_c_g_l.Juni = FV_f_W_g * theta_c_g.Juni
                theta_c_g_l.Juli = FV_f_W_g * theta_c_g.Juli
                theta_c_g_l.August = FV_f_W_g * theta_c_g.August
                theta_c_g_l.September = FV_f_W_g * theta_c_g.September
                theta_c_g_l.Oktober = FV_f_W_g * theta_c_g.Oktober
                theta_c_g_l.November = FV_f_W_g * theta_c_g.November
                theta_c_g_l.Dezember = FV_f_W_g * theta_c_g.Dezember

                '6.6.3.2.3-----------------------------------------------------------
                Dim a_h As VarErgebnisse
                ' a_h divides the month's output by d_h_rB × (t_h_rL_T - theta_w_100). The guard
                ' covers only d_h_rB: a month with d_h_rB = 0 gets a_h = 0 and hence k_a = 0.
                ' Equal t_h_rL_T and theta_w_100 give a Single division by zero, which yields
                ' Infinity or NaN rather than an exception. Example: Q_h_outg 1400, d_h_rB 20,
                ' t_h_rL_T 10 and theta_w_100 0 give 1400 / 200 = 7.
                If d_h_rB.Januar > 0 Then
                    a_h.Januar = Q_h_outg.Januar / (d_h_rB.Januar * (t_h_rL_T.Januar - theta_w_100.Januar))
                Else
                    a_h.Januar = 0
                End If
                If d_h_rB.Februar > 0 Then
                    a_h.Februar = Q_h_outg.Februar / (d_h_rB.Februar * (t_h_rL_T.Februar - theta_w_100.Februar))
                Else
                    a_h.Februar = 0
                End If
                If d_h_rB.Maerz > 0 Then
                    a_h.Maerz = Q_h_outg.Maerz / (d_h_rB.Maerz * (t_h_rL_T.Maerz - theta_w_100.Maerz))
                Else
                    a_h.Maerz = 0
                End If
                If d_h_rB.April > 0 Then
                    a_h.April = Q_h_outg.April / (d_h_rB.April * (t_h_rL_T.April - theta_w_100.April))
                Else
                    a_h.April = 0
                End If
                If d_h_rB.Mai > 0 Then
                    a_h.Mai = Q_h_outg.Mai / (d_h_rB.Mai * (t_h_rL_T.Mai - theta_w_100.Mai))
                Else
                    a_h.Mai = 0
                End If
                If d_h_rB.Juni > 0 Then
                    a_h.Juni = Q_h_outg.Juni / (d_h_rB.Juni * (t_h_rL_T.Juni - theta_w_100.Juni))
                Else
                    a_h.Juni = 0
                End If
                If d_h_rB.Juli > 0 Then
                    a_h.Juli = Q_h_outg.Juli / (d_h_rB.Juli * (t_h_rL_T.Juli - theta_w_100.Juli))
                Else
                    a_h.Juli = 0
                End If
                If d_h_rB.August > 0 Then
                    a_h.August = Q_h_outg.August / (d_h_rB.August * (t_h_rL_T.August - theta_w_100.August))
                Else
                    a_h.August = 0
                End If
                If d_h_rB.September > 0 Then
                    a_h.September = Q_h_outg.September / (d_h_rB.September * (t_h_rL_T.September - theta_w_100.September))
                Else
                    a_h.September = 0
                End If
                If d_h_rB.Oktober > 0 Then
                    a_h.Oktober = Q_h_outg.Oktober / (d_h_rB.Oktober * (t_h_rL_T.Oktober - theta_w_100.Oktober))
                Else
                    a_h.Oktober = 0
                End If
                If d_h_rB.November > 0 Then
                    a_h.November = Q_h_outg.November / (d_h_rB.November * (t_h_rL_T.November - theta_w_100.November))
                Else
                    a_h.November = 0
                End If
                If d_h_rB.Dezember > 0 Then
                    a_h.Dezember = Q_h_outg.Dezember / (d_h_rB.Dezember * (t_h_rL_T.Dezember - theta_w_100.Dezember))
                Else
                    a_h.Dezember = 0
                End If

                '7.2.8.2.3/7.2.8.2.4/7.2.8.2.6-------------------------------------------------
                Dim k_a As VarErgebnisse
                ' k_a = a_h / Q_N, capped at 1. Only the upper side is capped, so a negative a_h
                ' passes through to the k_a < 0 test further down. Infinity and NaN both fail the
                ' "< 1" test and become 1. Example: a_h = 7 with Q_N = 20 gives 0.35, while a_h =
                ' 25 gives 1.
                If a_h.Januar / .Q_N < 1 Then k_a.Januar = a_h.Januar / .Q_N Else k_a.Januar = 1
                If a_h.Februar / .Q_N < 1 Then k_a.Februar = a_h.Februar / .Q_N Else k_a.Februar = 1
                If a_h.Maerz / .Q_N < 1 Then k_a.Maerz = a_h.Maerz / .Q_N Else k_a.Maerz = 1
                If a_h.April / .Q_N < 1 Then k_a.April = a_h.April / .Q_N Else k_a.April = 1
                If a_h.Mai / .Q_N < 1 Then k_a.Mai = a_h.Mai / .Q_N Else k_a.Mai = 1
                If a_h.Juni / .Q_N < 1 Then k_a.Juni = a_h.Juni / .Q_N Else k_a.Juni = 1
                If a_h.Juli / .Q_N < 1 Then k_a.Juli = a_h.Juli / .Q_N Else k_a.Juli = 1
                If a_h.August / .Q_N < 1 Then k_a.August = a_h.August / .Q_N Else k_a.August = 1
                If a_h.September / .Q_N < 1 Then k_a.September = a_h.September / .Q_N Else k_a.September = 1
                If a_h.Oktober / .Q_N < 1 Then k_a.Oktober = a_h.Oktober / .Q_N Else k_a.Oktober = 1
                If a_h.November / .Q_N < 1 Then k_a.November = a_h.November / .Q_N Else k_a.November = 1
                If a_h.Dezember / .Q_N < 1 Then k_a.Dezember = a_h.Dezember / .Q_N Else k_a.Dezember = 1

                Dim Q_g_aux As VarErgebnisse
                ' Q_g_aux is the loss at k_a = 0, the bottom of the lower interpolation range:
                ' theta_c_g × (Q_N / eta_g_m_0) × part_Hi_Hs. Example with an assumed part_Hi_Hs
                ' of 1.11: 0.0116 × (20 / 0.9030) × 1.11 ≈ 0.285.
                Q_g_aux.Januar = theta_c_g.Januar * (.Q_N / eta_g_m_0) * part_Hi_Hs
                Q_g_aux.Februar = theta_c_g.Februar * (.Q_N / eta_g_m_0) * part_Hi_Hs
                Q_g_aux.Maerz = theta_c_g.Maerz * (.Q_N / eta_g_m_0) * part_Hi_Hs
                Q_g_aux.April = theta_c_g.April * (.Q_N / eta_g_m_0) * part_Hi_Hs
                Q_g_aux.Mai = theta_c_g.Mai * (.Q_N / eta_g_m_0) * part_Hi_Hs
                Q_g_aux.Juni = theta_c_g.Juni * (.Q_N / eta_g_m_0) * part_Hi_Hs
                Q_g_aux.Juli = theta_c_g.Juli * (.Q_N / eta_g_m_0) * part_Hi_Hs
                Q_g_aux.August = theta_c_g.August * (.Q_N / eta_g_m_0) * part_Hi_Hs
                Q_g_aux.September = theta_c_g.September * (.Q_N / eta_g_m_0) * part_Hi_Hs
                Q_g_aux.Oktober = theta_c_g.Oktober * (.Q_N / eta_g_m_0) * part_Hi_Hs
                Q_g_aux.November = theta_c_g.November * (.Q_N / eta_g_m_0) * part_Hi_Hs
                Q_g_aux.Dezember = theta_c_g.Dezember * (.Q_N / eta_g_m_0) * part_Hi_Hs

                '6.6.2.8.3-------------------------------------------------------------------------------
                Dim theta_g As VarErgebnisse
                ' theta_g is the efficiency used at k_a = rho_a: eta_gr_m_0 plus FV_theta_W_gr ×
                ' (ref_theta_int_g minus a value whose source depends on the category).
                Select Case Bezugsgroesse
                    Case "BW"
                        ' Example for "BW", type 1, carrier 0, Q_N = 20, V_RL_m_g = 35: 0.9630 +
                        ' 0.001 × (30 - 35) = 0.9580. V_RL_m_g values above 30 lower theta_g and
                        ' so raise Q_g_total.
                        theta_g.Januar = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - V_RL_m_g.Januar)
                        theta_g.Februar = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - V_RL_m_g.Februar)
                        theta_g.Maerz = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - V_RL_m_g.Maerz)
                        theta_g.April = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - V_RL_m_g.April)
                        theta_g.Mai = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - V_RL_m_g.Mai)
                        theta_g.Juni = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - V_RL_m_g.Juni)
                        theta_g.Juli = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - V_RL_m_g.Juli)
                        theta_g.August = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - V_RL_m_g.August)
                        theta_g.September = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - V_RL_m_g.September)
                        theta_g.Oktober = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - V_RL_m_g.Oktober)
                        theta_g.November = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - V_RL_m_g.November)
                        theta_g.Dezember = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - V_RL_m_g.Dezember)
                    Case "S", "FS"
                        ' Constant over the year for "S" and "FS", because the compared value is
                        ' fixed at 70.
                        theta_g.Januar = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - 70)
                        theta_g.Februar = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - 70)
                        theta_g.Maerz = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - 70)
                        theta_g.April = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - 70)
                        theta_g.Mai = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - 70)
                        theta_g.Juni = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - 70)
                        theta_g.Juli = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - 70)
                        theta_g.August = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - 70)
                        theta_g.September = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - 70)
                        theta_g.Oktober = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - 70)
                        theta_g.November = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - 70)
                        theta_g.Dezember = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - 70)
                    Case Else
                        ' Reached by "NT" and uses V_HK_m_g. Example for type 7, Q_N = 20,
                        ' V_HK_m_g = 55: (82 + 1.5 × 1.301) / 100 ≈ 0.8395, plus 0.0004 × (40 -
                        ' 55) = -0.006, gives 0.8335.
                        theta_g.Januar = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - V_HK_m_g.Januar)
                        theta_g.Februar = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - V_HK_m_g.Februar)
                        theta_g.Maerz = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - V_HK_m_g.Maerz)
                        theta_g.April = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - V_HK_m_g.April)
                        theta_g.Mai = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - V_HK_m_g.Mai)
                        theta_g.Juni = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - V_HK_m_g.Juni)
                        theta_g.Juli = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - V_HK_m_g.Juli)
                        theta_g.August = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - V_HK_m_g.August)
                        theta_g.September = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - V_HK_m_g.September)
                        theta_g.Oktober = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - V_HK_m_g.Oktober)
                        theta_g.November = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - V_HK_m_g.November)
                        theta_g.Dezember = eta_gr_m_0 + FV_theta_W_gr * (ref_theta_int_g - V_HK_m_g.Dezember)
                End Select

                Dim Q_g_total As VarErgebnisse
                ' Q_g_total is the loss at k_a = rho_a: (part_Hi_Hs - theta_g) / theta_g × rho_a ×
                ' Q_N. Example with part_Hi_Hs 1.11, theta_g 0.96 and Q_N 20: 0.15 / 0.96 × 0.3 ×
                ' 20 ≈ 0.9375. A theta_g above part_Hi_Hs gives a negative value, and a theta_g of
                ' 0 divides by zero.
                Q_g_total.Januar = (part_Hi_Hs - theta_g.Januar) / theta_g.Januar * rho_a * .Q_N
                Q_g_total.Februar = (part_Hi_Hs - theta_g.Februar) / theta_g.Februar * rho_a * .Q_N
                Q_g_total.Maerz = (part_Hi_Hs - theta_g.Maerz) / theta_g.Maerz * rho_a * .Q_N
                Q_g_total.April = (part_Hi_Hs - theta_g.April) / theta_g.April * rho_a * .Q_N
                Q_g_total.Mai = (part_Hi_Hs - theta_g.Mai) / theta_g.Mai * rho_a * .Q_N
                Q_g_total.Juni = (part_Hi_Hs - theta_g.Juni) / theta_g.Juni * rho_a * .Q_N
                Q_g_total.Juli = (part_Hi_Hs - theta_g.Juli) / theta_g.Juli * rho_a * .Q_N
                Q_g_total.August = (part_Hi_Hs - theta_g.August) / theta_g.August * rho_a * .Q_N
                Q_g_total.September = (part_Hi_Hs - theta_g.September) / theta_g.September * rho_a * .Q_N
                Q_g_total.Oktober = (part_Hi_Hs - theta_g.Oktober) / theta_g.Oktober * rho_a * .Q_N
                Q_g_total.November = (part_Hi_Hs - theta_g.November) / theta_g.November * rho_a * .Q_N
                Q_g_total.Dezember = (part_Hi_Hs - theta_g.Dezember) / theta_g.Dezember * rho_a * .Q_N

                Dim eta_g_m As VarErgebnisse
                ' eta_g_m is the efficiency used at k_a = 1, corrected by FV_theta_W_g for a
                ' V_HK_m_g below or above ref_theta_W_g. Example for type 1, carrier 0, V_HK_m_g =
                ' 50: 0.9030 + 0.0004 × (70 - 50) = 0.9110.
                eta_g_m.Januar = eta_g_m_0 + FV_theta_W_g * (ref_theta_W_g - V_HK_m_g.Januar) 'Formel 17a)
                eta_g_m.Februar = eta_g_m_0 + FV_theta_W_g * (ref_theta_W_g - V_HK_m_g.Februar) 'Formel 17a)
                eta_g_m.Maerz = eta_g_m_0 + FV_theta_W_g * (ref_theta_W_g - V_HK_m_g.Maerz) 'Formel 17a)
                eta_g_m.April = eta_g_m_0 + FV_theta_W_g * (ref_theta_W_g - V_HK_m_g.April) 'Formel 17a)
                eta_g_m.Mai = eta_g_m_0 + FV_theta_W_g * (ref_theta_W_g - V_HK_m_g.Mai) 'Formel 17a)
                eta_g_m.Juni = eta_g_m_0 + FV_theta_W_g * (ref_theta_W_g - V_HK_m_g.Juni) 'Formel 17a)
                eta_g_m.Juli = eta_g_m_0 + FV_theta_W_g * (ref_theta_W_g - V_HK_m_g.Juli) 'Formel 17a)
                eta_g_m.August = eta_g_m_0 + FV_theta_W_g * (ref_theta_W_g - V_HK_m_g.August) 'Formel 17a)
                eta_g_m.September = eta_g_m_0 + FV_theta_W_g * (ref_theta_W_g - V_HK_m_g.September) 'Formel 17a)
                eta_g_m.Oktober = eta_g_m_0 + FV_theta_W_g * (ref_theta_W_g - V_HK_m_g.Oktober) 'Formel 17a)
                eta_g_m.November = eta_g_m_0 + FV_theta_W_g * (ref_theta_W_g - V_HK_m_g.November) 'Formel 17a)
                eta_g_m.Dezember = eta_g_m_0 + FV_theta_W_g * (ref_theta_W_g - V_HK_m_g.Dezember) 'Formel 17a)

                '6.7.1.3-----------------------------------------------------------------------
                Dim QP_h_g_total As VarErgebnisse
                ' QP_h_g_total, the loss at k_a = 1, uses the full Q_N without the rho_a factor.
                ' With the numbers above, (1.11 - 0.9110) / 0.9110 × 20 ≈ 4.369.
                QP_h_g_total.Januar = (part_Hi_Hs - eta_g_m.Januar) / eta_g_m.Januar * .Q_N
                QP_h_g_total.Februar = (part_Hi_Hs - eta_g_m.Februar) / eta_g_m.Februar * .Q_N
                QP_h_g_total.Maerz = (part_Hi_Hs - eta_g_m.Maerz) / eta_g_m.Maerz * .Q_N
                QP_h_g_total.April = (part_Hi_Hs - eta_g_m.April) / eta_g_m.April * .Q_N
                QP_h_g_total.Mai = (part_Hi_Hs - eta_g_m.Mai) / eta_g_m.Mai * .Q_N
                QP_h_g_total.Juni = (part_Hi_Hs - eta_g_m.Juni) / eta_g_m.Juni * .Q_N
                QP_h_g_total.Juli = (part_Hi_Hs - eta_g_m.Juli) / eta_g_m.Juli * .Q_N
                QP_h_g_total.August = (part_Hi_Hs - eta_g_m.August) / eta_g_m.August * .Q_N
                QP_h_g_total.September = (part_Hi_Hs - eta_g_m.September) / eta_g_m.September * .Q_N
                QP_h_g_total.Oktober = (part_Hi_Hs - eta_g_m.Oktober) / eta_g_m.Oktober * .Q_N
                QP_h_g_total.November = (part_Hi_Hs - eta_g_m.November) / eta_g_m.November * .Q_N
                QP_h_g_total.Dezember = (part_Hi_Hs - eta_g_m.Dezember) / eta_g_m.Dezember * .Q_N

                '6.7.1.6------------------------------------------------------------------
                Dim QP_h_g As VarErgebnisse
                Dim theta_rL_m As VarErgebnisse
                ' A month with k_a outside [0, 1], such as a negative k_a from a negative
                ' Q_h_outg, gets both results 0. Otherwise k_a picks a linear segment. Below rho_a
                ' it runs from Q_g_aux to Q_g_total, and from P_aux_SB to P_aux_30. From rho_a up
                ' it runs from Q_g_total to QP_h_g_total, and from P_aux_30 to P_aux_100. At k_a =
                ' rho_a the upper formula gives exactly Q_g_total and P_aux_30, so the two
                ' segments meet. The loss is then multiplied by (t_h_rL_T - theta_w_100).
                If k_a.Januar < 0 Or k_a.Januar > 1 Then
                    QP_h_g.Januar = 0
                    theta_rL_m.Januar = 0
                Else
                    If k_a.Januar < rho_a Then
                        ' Example with k_a = 0.15: 0.15 / 0.3 = 0.5, so QP_h_g is the midpoint of
                        ' Q_g_aux 0.285 and Q_g_total 0.9375, about 0.611. Multiplied by a
                        ' t_h_rL_T - theta_w_100 of 10, this gives 6.11.
                        QP_h_g.Januar = (k_a.Januar / rho_a * (Q_g_total.Januar - Q_g_aux.Januar) + Q_g_aux.Januar) * (t_h_rL_T.Januar - theta_w_100.Januar)
                        ' theta_rL_m interpolates the auxiliary values with the same fraction. For
                        ' k_a = 0.15, type 1, Q_N = 20: 0.5 × (0.0632 - 0.015) + 0.015 ≈ 0.0391.
                        theta_rL_m.Januar = k_a.Januar / rho_a * (P_aux_30 - P_aux_SB) + P_aux_SB
                    Else
                        ' Example with k_a = 0.65: (0.65 - 0.3) / 0.7 = 0.5, so the loss lies
                        ' halfway from Q_g_total 0.9375 to QP_h_g_total 4.369, about 2.653, before
                        ' the multiplication by (t_h_rL_T - theta_w_100). At k_a = 1 the fraction
                        ' is 1 and QP_h_g_total is used as is.
                        QP_h_g.Januar = ((k_a.Januar - rho_a) / (1 - rho_a) * (QP_h_g_total.Januar - Q_g_total.Januar) + Q_g_total.Januar) * (t_h_rL_T.Januar - theta_w_100.Januar)
                        ' Same fraction on the auxiliary side. For k_a = 0.65, type 1, Q_N = 20:
                        ' 0.5 × (0.1895 - 0.0632) + 0.0632 ≈ 0.1264.
                        theta_rL_m.Januar = (k_a.Januar - rho_a) / (1 - rho_a) * (P_aux_100 - P_aux_30) + P_aux_30
                    End If
                End If
                ' February to December repeat the January block field by field. A change to the
                ' interpolation must be made in all twelve blocks, since each month reads only its
                ' own fields.
                If k_a.Februar < 0 Or k_a.Februar > 1 Then
                    QP_h_g.Februar = 0
                    theta_rL_m.Februar = 0
                Else
                    ' A k_a exactly equal to rho_a, e.g. 0.3, fails the "<" test and takes the
                    ' upper formula with a fraction of 0. The result is then Q_g_total and
                    ' P_aux_30.
                    If k_a.Februar < rho_a Then
                        QP_h_g.Februar = (k_a.Februar / rho_a * (Q_g_total.Februar - Q_g_aux.Februar) + Q_g_aux.Februar) * (t_h_rL_T.Februar - theta_w_100.Februar)
                        theta_rL_m.Februar = k_a.Februar / rho_a * (P_aux_30 - P_aux_SB) + P_aux_SB
                    Else
                        QP_h_g.Februar = ((k_a.Februar - rho_a) / (1 - rho_a) * (QP_h_g_total.Februar - Q_g_total.Februar) + Q_g_total.Februar) * (t_h_rL_T.Februar - theta_w_100.Februar)
                        theta_rL_m.Februar = (k_a.Februar - rho_a) / (1 - rho_a) * (P_aux_100 - P_aux_30) + P_aux_30
                    End If
                End If
                If k_a.Maerz < 0 Or k_a.Maerz > 1 Then
                    QP_h_g.Maerz = 0
                    theta_rL_m.Maerz = 0
                Else
                    If k_a.Maerz < rho_a Then
                        QP_h_g.Maerz = (k_a.Maerz / rho_a * (Q_g_total.Maerz - Q_g_aux.Maerz) + Q_g_aux.Maerz) * (t_h_rL_T.Maerz - theta_w_100.Maerz)
                        theta_rL_m.Maerz = k_a.Maerz / rho_a * (P_aux_30 - P_aux_SB) + P_aux_SB
                    Else
                        QP_h_g.Maerz = ((k_a.Maerz - rho_a) / (1 - rho_a) * (QP_h_g_total.Maerz - Q_g_total.Maerz) + Q_g_total.Maerz) * (t_h_rL_T.Maerz - theta_w_100.Maerz)
                        theta_rL_m.Maerz = (k_a.Maerz - rho_a) / (1 - rho_a) * (P_aux_100 - P_aux_30) + P_aux_30
                    End If
                End If
                If k_a.April < 0 Or k_a.April > 1 Then
                    QP_h_g.April = 0
                    theta_rL_m.April = 0
                Else
                    If k_a.April < rho_a Then
                        QP_h_g.April = (k_a.April / rho_a * (Q_g_total.April - Q_g_aux.April) + Q_g_aux.April) * (t_h_rL_T.April - theta_w_100.April)
                        theta_rL_m.April = k_a.April / rho_a * (P_aux_30 - P_aux_SB) + P_aux_SB
                    Else
                        QP_h_g.April = ((k_a.April - rho_a) / (1 - rho_a) * (QP_h_g_total.April - Q_g_total.April) + Q_g_total.April) * (t_h_rL_T.April - theta_w_100.April)
                        theta_rL_m.April = (k_a.April - rho_a) / (1 - rho_a) * (P_aux_100 - P_aux_30) + P_aux_30
                    End If
                End If
                If k_a.Mai < 0 Or k_a.Mai > 1 Then
                    QP_h_g.Mai = 0
                    theta_rL_m.Mai = 0
                Else
                    If k_a.Mai < rho_a Then
                        QP_h_g.Mai = (k_a.Mai / rho_a * (Q_g_total.Mai - Q_g_aux.Mai) + Q_g_aux.Mai) * (t_h_rL_T.Mai - theta_w_100.Mai)
                        theta_rL_m.Mai = k_a.Mai / rho_a * (P_aux_30 - P_aux_SB) + P_aux_SB
                    Else
                        QP_h_g.Mai = ((k_a.Mai - rho_a) / (1 - rho_a) * (QP_h_g_total.Mai - Q_g_total.Mai) + Q_g_total.Mai) * (t_h_rL_T.Mai - theta_w_100.Mai)
                        theta_rL_m.Mai = (k_a.Mai - rho_a) / (1 - rho_a) * (P_aux_100 - P_aux_30) + P_aux_30
                    End If
                End If
                If k_a.Juni < 0 Or k_a.Juni > 1 Then
                    QP_h_g.Juni = 0
                    theta_rL_m.Juni = 0
                Else
                    If k_a.Juni < rho_a Then
                        QP_h_g.Juni = (k_a.Juni / rho_a * (Q_g_total.Juni - Q_g_aux.Juni) + Q_g_aux.Juni) * (t_h_rL_T.Juni - theta_w_100.Juni)
                        theta_rL_m.Juni = k_a.Juni / rho_a * (P_aux_30 - P_aux_SB) + P_aux_SB
                    Else
                        QP_h_g.Juni = ((k_a.Juni - rho_a) / (1 - rho_a) * (QP_h_g_total.Juni - Q_g_total.Juni) + Q_g_total.Juni) * (t_h_rL_T.Juni - theta_w_100.Juni)
                        theta_rL_m.Juni = (k_a.Juni - rho_a) / (1 - rho_a) * (P_aux_100 - P_aux_30) + P_aux_30
                    End If
                End If
                If k_a.Juli < 0 Or k_a.Juli > 1 Then
                    QP_h_g.Juli = 0
                    theta_rL_m.Juli = 0
                Else
                    If k_a.Juli < rho_a Then
                        QP_h_g.Juli = (k_a.Juli / rho_a * (Q_g_total.Juli - Q_g_aux.Juli) + Q_g_aux.Juli) * (t_h_rL_T.Juli - theta_w_100.Juli)
                        theta_rL_m.Juli = k_a.Juli / rho_a * (P_aux_30 - P_aux_SB) + P_aux_SB
                    Else
                        QP_h_g.Juli = ((k_a.Juli - rho_a) / (1 - rho_a) * (QP_h_g_total.Juli - Q_g_total.Juli) + Q_g_total.Juli) * (t_h_rL_T.Juli - theta_w_100.Juli)
                        theta_rL_m.Juli = (k_a.Juli - rho_a) / (1 - rho_a) * (P_aux_100 - P_aux_30) + P_aux_30
                    End If
                End If
                If k_a.August < 0 Or k_a.August > 1 Then
                    QP_h_g.August = 0
                    theta_rL_m.August = 0
                Else
                    If k_a.August < rho_a Then
                        QP_h_g.August = (k_a.August / rho_a * (Q_g_total.August - Q_g_aux.August) + Q_g_aux.August) * (t_h_rL_T.August - theta_w_100.August)
                        theta_rL_m.August = k_a.August / rho_a * (P_aux_30 - P_aux_SB) + P_aux_SB
                    Else
                        QP_h_g.August = ((k_a.August - rho_a) / (1 - rho_a) * (QP_h_g_total.August - Q_g_total.August) + Q_g_total.August) * (t_h_rL_T.August - theta_w_100.August)
                        theta_rL_m.August = (k_a.August - rho_a) / (1 - rho_a) * (P_aux_100 - P_aux_30) + P_aux_30
                    End If
                End If
                If k_a.September < 0 Or k_a.September > 1 Then
                    QP_h_g.September = 0
                    theta_rL_m.September = 0
                Else
                    If k_a.September < rho_a Then
                        QP_h_g.September = (k_a.September / rho_a * (Q_g_total.September - Q_g_aux.September) + Q_g_aux.September) * (t_h_rL_T.September - theta_w_100.September)
                        theta_rL_m.September = k_a.September / rho_a * (P_aux_30 - P_aux_SB) + P_aux_SB
                    Else
                        QP_h_g.September = ((k_a.September - rho_a) / (1 - rho_a) * (QP_h_g_total.September - Q_g_total.September) + Q_g_total.September) * (t_h_rL_T.September - theta_w_100.September)
                        theta_rL_m.September = (k_a.September - rho_a) / (1 - rho_a) * (P_aux_100 - P_aux_30) + P_aux_30
                    End If
                End If
                If k_a.Oktober < 0 Or k_a.Oktober > 1 Then
                    QP_h_g.Oktober = 0
                    theta_rL_m.Oktober = 0
                Else
                    If k_a.Oktober < rho_a Then
                        QP_h_g.Oktober = (k_a.Oktober / rho_a * (Q_g_total.Oktober - Q_g_aux.Oktober) + Q_g_aux.Oktober) * (t_h_rL_T.Oktober - theta_w_100.Oktober)
                        theta_rL_m.Oktober = k_a.Oktober / rho_a * (P_aux_30 - P_aux_SB) + P_aux_SB
                    Else
                        QP_h_g.Oktober = ((k_a.Oktober - rho_a) / (1 - rho_a) * (QP_h_g_total.Oktober - Q_g_total.Oktober) + Q_g_total.Oktober) * (t_h_rL_T.Oktober - theta_w_100.Oktober)
                        theta_rL_m.Oktober = (k_a.Oktober - rho_a) / (1 - rho_a) * (P_aux_100 - P_aux_30) + P_aux_30
                    End If
                End If
                If k_a.November < 0 Or k_a.November > 1 Then
                    QP_h_g.November = 0
                    theta_rL_m.November = 0
                Else
                    If k_a.November < rho_a Then
                        QP_h_g.November = (k_a.November / rho_a * (Q_g_total.November - Q_g_aux.November) + Q_g_aux.November) * (t_h_rL_T.November - theta_w_100.November)
                        theta_rL_m.November = k_a.November / rho_a * (P_aux_30 - P_aux_SB) + P_aux_SB
                    Else
                        QP_h_g.November = ((k_a.November - rho_a) / (1 - rho_a) * (QP_h_g_total.November - Q_g_total.November) + Q_g_total.November) * (t_h_rL_T.November - theta_w_100.November)
                        theta_rL_m.November = (k_a.November - rho_a) / (1 - rho_a) * (P_aux_100 - P_aux_30) + P_aux_30
                    End If
                End If
                If k_a.Dezember < 0 Or k_a.Dezember > 1 Then
                    QP_h_g.Dezember = 0
                    theta_rL_m.Dezember = 0
                Else
                    If k_a.Dezember < rho_a Then
                        QP_h_g.Dezember = (k_a.Dezember / rho_a * (Q_g_total.Dezember - Q_g_aux.Dezember) + Q_g_aux.Dezember) * (t_h_rL_T.Dezember - theta_w_100.Dezember)
                        theta_rL_m.Dezember = k_a.Dezember / rho_a * (P_aux_30 - P_aux_SB) + P_aux_SB
                    Else
                        QP_h_g.Dezember = ((k_a.Dezember - rho_a) / (1 - rho_a) * (QP_h_g_total.Dezember - Q_g_total.Dezember) + Q_g_total.Dezember) * (t_h_rL_T.Dezember - theta_w_100.Dezember)
                        theta_rL_m.Dezember = (k_a.Dezember - rho_a) / (1 - rho_a) * (P_aux_100 - P_aux_30) + P_aux_30
                    End If
                End If

                '6.7.2.8.7-----------------------------------------------------------------
                Dim QP_h_g_l As VarErgebnisse
                ' QP_h_g_l scales the loss by the month's d_h_rB. Months with d_h_rB = 0 therefore
                ' contribute 0, even though the k_a = 0 path above still yields Q_g_aux ×
                ' (t_h_rL_T - theta_w_100). Example: 6.11 × 20 = 122.2.
                QP_h_g_l.Januar = QP_h_g.Januar * d_h_rB.Januar
                QP_h_g_l.Februar = QP_h_g.Februar * d_h_rB.Februar
                QP_h_g_l.Maerz = QP_h_g.Maerz * d_h_rB.Maerz
                QP_h_g_l.April = QP_h_g.April * d_h_rB.April
                QP_h_g_l.Mai = QP_h_g.Mai * d_h_rB.Mai
                QP_h_g_l.Juni = QP_h_g.Juni * d_h_rB.Juni
                QP_h_g_l.Juli = QP_h_g.Juli * d_h_rB.Juli
                QP_h_g_l.August = QP_h_g.August * d_h_rB.August
                QP_h_g_l.September = QP_h_g.September * d_h_rB.September
                QP_h_g_l.Oktober = QP_h_g.Oktober * d_h_rB.Oktober
                QP_h_g_l.November = QP_h_g.November * d_h_rB.November
                QP_h_g_l.Dezember = QP_h_g.Dezember * d_h_rB.Dezember

                '6.7.2.8.8
                Dim QP_h_g_aux As VarErgebnisse
                ' QP_h_g_aux applies only to plants with Erzeuger_Zone > 0. It is theta_c_g_l ×
                ' Q_N / eta_g_m_0 × (t_h_rL_T - theta_w_100) × d_h_rB, does not depend on k_a, and
                ' lacks the part_Hi_Hs factor that Q_g_aux carries. Example: 0.0087 × 22.148 × 10
                ' × 20 ≈ 38.5. Plants with Erzeuger_Zone of 0 or below take the Nullnummer(0)
                ' result instead.
                If DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Zone > 0 Then
                    QP_h_g_aux.Januar = theta_c_g_l.Januar * (.Q_N / eta_g_m_0) * (t_h_rL_T.Januar - theta_w_100.Januar) * d_h_rB.Januar
                    QP_h_g_aux.Februar = theta_c_g_l.Februar * (.Q_N / eta_g_m_0) * (t_h_rL_T.Februar - theta_w_100.Februar) * d_h_rB.Februar
                    QP_h_g_aux.Maerz = theta_c_g_l.Maerz * (.Q_N / eta_g_m_0) * (t_h_rL_T.Maerz - theta_w_100.Maerz) * d_h_rB.Maerz
                    QP_h_g_aux.April = theta_c_g_l.April * (.Q_N / eta_g_m_0) * (t_h_rL_T.April - theta_w_100.April) * d_h_rB.April
                    QP_h_g_aux.Mai = theta_c_g_l.Mai * (.Q_N / eta_g_m_0) * (t_h_rL_T.Mai - theta_w_100.Mai) * d_h_rB.Mai
                    QP_h_g_aux.Juni = theta_c_g_l.Juni * (.Q_N / eta_g_m_0) * (t_h_rL_T.Juni - theta_w_100.Juni) * d_h_rB.Juni
                    QP_h_g_aux.Juli = theta_c_g_l.Juli * (.Q_N / eta_g_m_0) * (t_h_rL_T.Juli - theta_w_100.Juli) * d_h_rB.Juli
                    QP_h_g_aux.August = theta_c_g_l.August * (.Q_N / eta_g_m_0) * (t_h_rL_T.August - theta_w_100.August) * d_h_rB.August
                    QP_h_g_aux.September = theta_c_g_l.September * (.Q_N / eta_g_m_0) * (t_h_rL_T.September - theta_w_100.September) * d_h_rB.September
                    QP_h_g_aux.Oktober = theta_c_g_l.Oktober * (.Q_N / eta_g_m_0) * (t_h_rL_T.Oktober - theta_w_100.Oktober) * d_h_rB.Oktober
                    QP_h_g_aux.November = theta_c_g_l.November * (.Q_N / eta_g_m_0) * (t_h_rL_T.November - theta_w_100.November) * d_h_rB.November
                    QP_h_g_aux.Dezember = theta_c_g_l.Dezember * (.Q_N / eta_g_m_0) * (t_h_rL_T.Dezember - theta_w_100.Dezember) * d_h_rB.Dezember
                Else
                    QP_h_g_aux = Nullnummer(0)
                End If

                '6.7.2.9 (a)-----------------------------------------------------------------------
                Dim QP_g_outg As VarErgebnisse
                ' QP_g_outg has two terms. theta_rL_m runs over t_h_rL hours reduced by
                ' theta_w_100 × days × d_Nutz / 365, and that product is evaluated before the
                ' subtraction. P_aux_SB runs over the rest of the month, 24 × days - t_h_rL.
                ' Example with days 31, theta_rL_m 0.0391, t_h_rL 300, theta_w_100 2 and d_Nutz
                ' 250: 2 × 31 × 250 / 365 ≈ 42.5, so 0.0391 × 257.5 ≈ 10.07, plus 0.015 × (744 -
                ' 300) = 6.66, about 16.73 in total. A t_h_rL above 24 × days makes the standby
                ' term negative.
                QP_g_outg.Januar = theta_rL_m.Januar * (t_h_rL.Januar - theta_w_100.Januar * Konstante.Anzahl_Tage.Januar * d_Nutz / 365) + P_aux_SB * (24 * Konstante.Anzahl_Tage.Januar - t_h_rL.Januar)
                QP_g_outg.Februar = theta_rL_m.Februar * (t_h_rL.Februar - theta_w_100.Februar * Konstante.Anzahl_Tage.Februar * d_Nutz / 365) + P_aux_SB * (24 * Konstante.Anzahl_Tage.Februar - t_h_rL.Februar)
                QP_g_outg.Maerz = theta_rL_m.Maerz * (t_h_rL.Maerz - theta_w_100.Maerz * Konstante.Anzahl_Tage.Maerz * d_Nutz / 365) + P_aux_SB * (24 * Konstante.Anzahl_Tage.Maerz - t_h_rL.Maerz)
                QP_g_outg.April = theta_rL_m.April * (t_h_rL.April - theta_w_100.April * Konstante.Anzahl_Tage.April * d_Nutz / 365) + P_aux_SB * (24 * Konstante.Anzahl_Tage.April - t_h_rL.April)
                QP_g_outg.Mai = theta_rL_m.Mai * (t_h_rL.Mai - theta_w_100.Mai * Konstante.Anzahl_Tage.Mai * d_Nutz / 365) + P_aux_SB * (24 * Konstante.Anzahl_Tage.Mai - t_h_rL.Mai)
                QP_g_outg.Juni = theta_rL_m.Juni * (t_h_rL.Juni - theta_w_100.Juni * Konstante.Anzahl_Tage.Juni * d_Nutz / 365) + P_aux_SB * (24 * Konstante.Anzahl_Tage.Juni - t_h_rL.Juni)
                QP_g_outg.Juli = theta_rL_m.Juli * (t_h_rL.Juli - theta_w_100.Juli * Konstante.Anzahl_Tage.Juli * d_Nutz / 365) + P_aux_SB * (24 * Konstante.Anzahl_Tage.Juli - t_h_rL.Juli)
                QP_g_outg.August = theta_rL_m.August * (t_h_rL.August - theta_w_100.August * Konstante.Anzahl_Tage.August * d_Nutz / 365) + P_aux_SB * (24 * Konstante.Anzahl_Tage.August - t_h_rL.August)
                QP_g_outg.September = theta_rL_m.September * (t_h_rL.September - theta_w_100.September * Konstante.Anzahl_Tage.September * d_Nutz / 365) + P_aux_SB * (24 * Konstante.Anzahl_Tage.September - t_h_rL.September)
                QP_g_outg.Oktober = theta_rL_m.Oktober * (t_h_rL.Oktober - theta_w_100.Oktober * Konstante.Anzahl_Tage.Oktober * d_Nutz / 365) + P_aux_SB * (24 * Konstante.Anzahl_Tage.Oktober - t_h_rL.Oktober)
                QP_g_outg.November = theta_rL_m.November * (t_h_rL.November - theta_w_100.November * Konstante.Anzahl_Tage.November * d_Nutz / 365) + P_aux_SB * (24 * Konstante.Anzahl_Tage.November - t_h_rL.November)
                QP_g_outg.Dezember = theta_rL_m.Dezember * (t_h_rL.Dezember - theta_w_100.Dezember * Konstante.Anzahl_Tage.Dezember * d_Nutz / 365) + P_aux_SB * (24 * Konstante.Anzahl_Tage.Dezember - t_h_rL.Dezember)

                ' Results go to the fields of the chosen profile: QP_h_g_l into Q_h_g, QP_h_g_aux
                ' into Q_h_g_l and QP_g_outg into Q_h_g_aux. Each field is replaced by assignment,
                ' so its previous monthly values are overwritten.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        .Q_h_g_Normal = QP_h_g_l
                        .Q_h_g_l_Normal = QP_h_g_aux
                        .Q_h_g_aux_Normal = QP_g_outg
                    Case VarNutzung.WE
                        .Q_h_g_WE = QP_h_g_l
                        .Q_h_g_l_WE = QP_h_g_aux
                        .Q_h_g_aux_WE = QP_g_outg
                End Select

            End With
        Catch ex As Exception
            ' Throw with no operand rethrows the caught exception with its original stack trace,
            ' so callers see any failure unchanged, for example an index outside DLL_Zone.Heizung
            ' or the Primaerenergiefaktor table. Writes made earlier in the With block, such as
            ' Q_h_outg or a rewritten Erzeuger_Typ, are not undone.
            Throw
        End Try

    End Sub


End Class
