' Takes the monthly hot-water demand left after solar gain and splits it between a heat pump, a
' direct share and a backup share. From that split it derives final energy, auxiliary energy,
' running hours and an annual performance ratio, and writes them into DLL_Zone_Ergebnisse for the
' Nutz or WE profile. The method first clamps the solar-reduced demand and loads climate
' temperatures and day counts into month arrays indexed 1 to 12. It then picks a heat output and
' coefficient grid by Erzeuger_Typ (125, 126/127 or 128) and interpolates that grid to each
' month's temperature. A second monthly pass turns the interpolated values into hours and energy
' shares, and the final block copies those arrays into the result records of the chosen profile.
' The flags k, m, o and p are fixed near the top and select branches inside each populated case
' block, so changing one of them changes which formulas run in all three.
Option Strict Off
Option Explicit On

Imports DLL_Structure.Class_Structure
Partial Public Class Class_18599_8_2018



#Region "Warmwasser - Berechnung Ergebnis"


    ''' <summary>
    ''' Berechnung Warmwasser für Wärmepumpe
    ''' </summary>
    ''' <remarks>aus Excel-Sheet 3.2</remarks>
    Public Sub Berechnung_Warmwasser_Waermepumpe(ByVal Nutzung As VarNutzung)

        ' Every step sits inside one Try, so an exception anywhere only produces a message box;
        ' result fields written before the failure keep their new values, and later fields keep
        ' their old ones.
        Try

            ' Every dotted member below refers to DLL_Zone_Ergebnisse. The block both reads inputs
            ' from it (.Q_w_outg_ohne_Solarabzug_*, .Q_w_sol_*, .Q_N) and writes all results back
            ' into it.
            With DLL_Zone_Ergebnisse
            'Bezugsfläche
            Dim Bezugsflaeche As Single
            Bezugsflaeche = DLL_Zone.Nettoflaeche

            Dim D, E, F As Integer
            ' D walks the months 1 to 12, and E and F walk the rows and columns of the 3 by 3
            ' grids. Of the flags, l and n come from the zone's hot water input, while k, m, o and
            ' p are set to constants below and steer branches in each generator case.
            Dim k, l, m, n, o, p As Integer
            Dim alpha, alpha_1_Batterie, alpha_2_Batterie, alpha_3_Batterie, alpha_4_Batterie As Single
            Dim Q_N_WP, Q_N_WP_Vorlauf As Single
            Dim t_h_max, theta_w_min_WP, theta_w_max_WP, theta_e_min_h_max, theta_e_WN, theta_e_WP, C_B_WN As Single
            Dim c_d_1_1, c_d_1_2, c_d_1_3 As Single

            ' Arrays declared with (12) run from index 0 to 12; months use 1 to 12, and index 0
            ' holds the Jahr value where one is copied in.
            Dim theta_e(12) As Single
            Dim v_i_Erzeuger_Ja(12) As Single
            Dim t_we(12) As Single
            Dim Q_w_outg__mit_Solarabzug_Ja(12) As Single
            Dim Q_h_outg_j_Ja(12) As Single
            Dim t_tab9(12) As Single

            ' The (3, 3) grids are used from index 1 in both dimensions. Within each case the row
            ' selects a source temperature point and the column selects a supply level, and index
            ' 0 is never touched.
            Dim c_g_B_N_0_WN_50(3, 3), Q_G_Vorlauf_Norm_0_WN_50(3, 3), c_g_B_N_WP_Vorlauf_WN_50(3, 3), Q_G_WP_Vorlauf_WN_50_POM_WN_50(3, 3), c_g_B_WP_Vorlauf_WN_50_POM_WN_50(3, 3) As Single
            ' These per-month arrays hold, for the active generator case, the grid values
            ' interpolated to that month's source temperature: A_* holds heat output, B_* holds
            ' heat divided by the table coefficient, and C_* holds their ratio.
            Dim theta_e_W_L_WN_50_0(12), Q_G_Vorlauf_WN_50_theta_e_WL_WN_50_0(12), A_WN_theta_e_WN_Vorlauf(12), A_WN_theta_e_WN_Ruecklauf(12), c_g_B_WP_Vorlauf_WN_50_theta_e_WL_WN_50_0(12), B_WN_theta_e_WN_Vorlauf(12), B_WN_theta_e_WN_Ruecklauf(12), C_G_WP_Vorlauf_WN_50_theta_e_WL_WN_50_0(12), C_G_WN_theta_e_WN_Vorlauf(12), C_G_WN_theta_e_WN_Ruecklauf(12) As Single
            Dim delta_theta_WN, theta_w_A_WN_50 As Single
            ' These per-month arrays carry the energy split. Q_P_* is the direct share,
            ' Q_w_gen_l_WN_theta_e_WP_anteilig holds the pump hours and Q_w_gen_l_Bi_* holds the
            ' backup share, and xi_Bi_j is the fraction of demand not covered by the pump.
            Dim A_WM_theta_e_WN_Vorlauf(12), A_WM_theta_e_WN_Ruecklauf(12), C_G_WM_theta_e_WN_Vorlauf(12), delta_theta_B_WN(12), Q_w_gen_l_WN_theta_e_WP_anteilig(12), Q_w_Bi_P_WN_theta_e_WN_anteilig(12), Q_w_gen_l_WN_theta_e_WN_anteilig(12), Q_P_WN_theta_e_WN_anteilig(12), Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(12), xi_Bi_j(12) As Single
            Dim C_G_WM_theta_e_WN_Ruecklauf(12), A_WM_theta_e_WP_Vorlauf(12), A_WM_theta_e_WP_Ruecklauf(12), C_G_WM_theta_e_WN_Ruecklauf_korr(12), C_G_WN_theta_e_WN_Ruecklauf_korr(12), C_G_WM_theta_e_WP_Ruecklauf_korr(12), Q_w_gen_l_G_j_WN_theta_e_WN_anteilig(12), Q_w_gen_l_G_j_WN_theta_e_WP_modif(12) As Single
            Dim Prüftemperatur_Di, Volumenstrom_Di_lpm, rho_Nutzwasser, Volumenstrom_Di_W, t_wirk As Single
            Dim Wirkungsgrade_Di_Bi_dast(12) As Single

            'ersetzen NiN_zone => RichtwerteWW_Bezugsflaeche
            If DLL_Zone.RichtwerteWW_Bezugsflaeche_Aktiv Then Bezugsflaeche = DLL_Zone.RichtwerteWW_Bezugsflaeche

            ' The solar-reduced demand must be computed here, before the Select Case on Nutzung
            ' copies .Q_w_outg_mit_Solarabzug_Normal into the local record that the monthly arrays
            ' read.
            If Nutzung = VarNutzung.Nutz Then
                .Q_w_outg_mit_Solarabzug_Normal.Januar = .Q_w_outg_ohne_Solarabzug_Normal.Januar - .Q_w_sol_Normal.Januar
                .Q_w_outg_mit_Solarabzug_Normal.Februar = .Q_w_outg_ohne_Solarabzug_Normal.Februar - .Q_w_sol_Normal.Februar
                .Q_w_outg_mit_Solarabzug_Normal.Maerz = .Q_w_outg_ohne_Solarabzug_Normal.Maerz - .Q_w_sol_Normal.Maerz
                .Q_w_outg_mit_Solarabzug_Normal.April = .Q_w_outg_ohne_Solarabzug_Normal.April - .Q_w_sol_Normal.April
                .Q_w_outg_mit_Solarabzug_Normal.Mai = .Q_w_outg_ohne_Solarabzug_Normal.Mai - .Q_w_sol_Normal.Mai
                .Q_w_outg_mit_Solarabzug_Normal.Juni = .Q_w_outg_ohne_Solarabzug_Normal.Juni - .Q_w_sol_Normal.Juni
                .Q_w_outg_mit_Solarabzug_Normal.Juli = .Q_w_outg_ohne_Solarabzug_Normal.Juli - .Q_w_sol_Normal.Juli
                .Q_w_outg_mit_Solarabzug_Normal.August = .Q_w_outg_ohne_Solarabzug_Normal.August - .Q_w_sol_Normal.August
                .Q_w_outg_mit_Solarabzug_Normal.September = .Q_w_outg_ohne_Solarabzug_Normal.September - .Q_w_sol_Normal.September
                .Q_w_outg_mit_Solarabzug_Normal.Oktober = .Q_w_outg_ohne_Solarabzug_Normal.Oktober - .Q_w_sol_Normal.Oktober
                .Q_w_outg_mit_Solarabzug_Normal.November = .Q_w_outg_ohne_Solarabzug_Normal.November - .Q_w_sol_Normal.November
                .Q_w_outg_mit_Solarabzug_Normal.Dezember = .Q_w_outg_ohne_Solarabzug_Normal.Dezember - .Q_w_sol_Normal.Dezember

                ' Solar gain can exceed the demand of a month. For example, 800 minus 950 gives
                ' −150, which is set to 0 so that later shares and ratios never start from a
                ' negative demand.
                If .Q_w_outg_mit_Solarabzug_Normal.Januar < 0 Then .Q_w_outg_mit_Solarabzug_Normal.Januar = 0
                If .Q_w_outg_mit_Solarabzug_Normal.Februar < 0 Then .Q_w_outg_mit_Solarabzug_Normal.Februar = 0
                If .Q_w_outg_mit_Solarabzug_Normal.Maerz < 0 Then .Q_w_outg_mit_Solarabzug_Normal.Maerz = 0
                If .Q_w_outg_mit_Solarabzug_Normal.April < 0 Then .Q_w_outg_mit_Solarabzug_Normal.April = 0
                If .Q_w_outg_mit_Solarabzug_Normal.Mai < 0 Then .Q_w_outg_mit_Solarabzug_Normal.Mai = 0
                If .Q_w_outg_mit_Solarabzug_Normal.Juni < 0 Then .Q_w_outg_mit_Solarabzug_Normal.Juni = 0
                If .Q_w_outg_mit_Solarabzug_Normal.Juli < 0 Then .Q_w_outg_mit_Solarabzug_Normal.Juli = 0
                If .Q_w_outg_mit_Solarabzug_Normal.August < 0 Then .Q_w_outg_mit_Solarabzug_Normal.August = 0
                If .Q_w_outg_mit_Solarabzug_Normal.September < 0 Then .Q_w_outg_mit_Solarabzug_Normal.September = 0
                If .Q_w_outg_mit_Solarabzug_Normal.Oktober < 0 Then .Q_w_outg_mit_Solarabzug_Normal.Oktober = 0
                If .Q_w_outg_mit_Solarabzug_Normal.November < 0 Then .Q_w_outg_mit_Solarabzug_Normal.November = 0
                If .Q_w_outg_mit_Solarabzug_Normal.Dezember < 0 Then .Q_w_outg_mit_Solarabzug_Normal.Dezember = 0
                ' Jahr is refreshed by Jahressumme only after the months have been clamped, so the
                ' annual figure reflects the zeroed months rather than the negative differences.
                .Q_w_outg_mit_Solarabzug_Normal.Jahr = Jahressumme(.Q_w_outg_mit_Solarabzug_Normal)

            ElseIf Nutzung = VarNutzung.WE Then
                ' The WE profile goes through the same subtract-then-clamp sequence on its own
                ' records. Only one profile is touched per call, chosen by Nutzung.
                .Q_w_outg_mit_Solarabzug_WE.Januar = .Q_w_outg_ohne_Solarabzug_WE.Januar - .Q_w_sol_WE.Januar
                .Q_w_outg_mit_Solarabzug_WE.Februar = .Q_w_outg_ohne_Solarabzug_WE.Februar - .Q_w_sol_WE.Februar
                .Q_w_outg_mit_Solarabzug_WE.Maerz = .Q_w_outg_ohne_Solarabzug_WE.Maerz - .Q_w_sol_WE.Maerz
                .Q_w_outg_mit_Solarabzug_WE.April = .Q_w_outg_ohne_Solarabzug_WE.April - .Q_w_sol_WE.April
                .Q_w_outg_mit_Solarabzug_WE.Mai = .Q_w_outg_ohne_Solarabzug_WE.Mai - .Q_w_sol_WE.Mai
                .Q_w_outg_mit_Solarabzug_WE.Juni = .Q_w_outg_ohne_Solarabzug_WE.Juni - .Q_w_sol_WE.Juni
                .Q_w_outg_mit_Solarabzug_WE.Juli = .Q_w_outg_ohne_Solarabzug_WE.Juli - .Q_w_sol_WE.Juli
                .Q_w_outg_mit_Solarabzug_WE.August = .Q_w_outg_ohne_Solarabzug_WE.August - .Q_w_sol_WE.August
                .Q_w_outg_mit_Solarabzug_WE.September = .Q_w_outg_ohne_Solarabzug_WE.September - .Q_w_sol_WE.September
                .Q_w_outg_mit_Solarabzug_WE.Oktober = .Q_w_outg_ohne_Solarabzug_WE.Oktober - .Q_w_sol_WE.Oktober
                .Q_w_outg_mit_Solarabzug_WE.November = .Q_w_outg_ohne_Solarabzug_WE.November - .Q_w_sol_WE.November
                .Q_w_outg_mit_Solarabzug_WE.Dezember = .Q_w_outg_ohne_Solarabzug_WE.Dezember - .Q_w_sol_WE.Dezember

                If .Q_w_outg_mit_Solarabzug_WE.Januar < 0 Then .Q_w_outg_mit_Solarabzug_WE.Januar = 0
                If .Q_w_outg_mit_Solarabzug_WE.Februar < 0 Then .Q_w_outg_mit_Solarabzug_WE.Februar = 0
                If .Q_w_outg_mit_Solarabzug_WE.Maerz < 0 Then .Q_w_outg_mit_Solarabzug_WE.Maerz = 0
                If .Q_w_outg_mit_Solarabzug_WE.April < 0 Then .Q_w_outg_mit_Solarabzug_WE.April = 0
                If .Q_w_outg_mit_Solarabzug_WE.Mai < 0 Then .Q_w_outg_mit_Solarabzug_WE.Mai = 0
                If .Q_w_outg_mit_Solarabzug_WE.Juni < 0 Then .Q_w_outg_mit_Solarabzug_WE.Juni = 0
                If .Q_w_outg_mit_Solarabzug_WE.Juli < 0 Then .Q_w_outg_mit_Solarabzug_WE.Juli = 0
                If .Q_w_outg_mit_Solarabzug_WE.August < 0 Then .Q_w_outg_mit_Solarabzug_WE.August = 0
                If .Q_w_outg_mit_Solarabzug_WE.September < 0 Then .Q_w_outg_mit_Solarabzug_WE.September = 0
                If .Q_w_outg_mit_Solarabzug_WE.Oktober < 0 Then .Q_w_outg_mit_Solarabzug_WE.Oktober = 0
                If .Q_w_outg_mit_Solarabzug_WE.November < 0 Then .Q_w_outg_mit_Solarabzug_WE.November = 0
                If .Q_w_outg_mit_Solarabzug_WE.Dezember < 0 Then .Q_w_outg_mit_Solarabzug_WE.Dezember = 0
                .Q_w_outg_mit_Solarabzug_WE.Jahr = Jahressumme(.Q_w_outg_mit_Solarabzug_WE)
            End If

            '************  Eingabe - ee - ********************************************
            k = 0   'Eingabe durch Nutzer
            ' l is the operating mode of the heat pump. With 0 or 1, the direct share and the
            ' backup share are computed; only with 1 are pump hours computed. With 0, all demand
            ' beyond the direct share falls to backup. With any other value, all three shares stay
            ' 0.
            l = DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_WP_Betriebsmodus 'Eingabe durch Nutzer
            m = 1   'Eingabe durch Nutzer
            ' n drives delta_theta_WN further down. With 0 it becomes 60, which gives a 10 %
            ' direct share of the demand; with any other value it becomes 55, which gives no
            ' direct share.
            n = DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation   'Eingabe durch Nutzer
            ' o = 0 keeps the combined-operation share Q_w_Bi_P_WN_theta_e_WN_anteilig at 0 in
            ' every month, so the combined hours written to t_w_gen_op_combi_* stay 0.
            o = 0   'Eingabe durch Nutzer
            ' p = 1 makes every case take the manufacturer branch, so Q_N_WP_Vorlauf equals Q_N_WP
            ' and the alpha values do not feed the grids.
            p = 1   'Eingabe durch Nutzer
            '************  Eingabe - ee - ********************************************


            m = 1
            ' The rated output comes from the hot water input when Erzeuger_WP_Heizleistung_Aktiv
            ' is set, and otherwise from .Q_N of the zone results. It scales every heat grid and
            ' also the auxiliary-energy flow in cases 126 to 128.
            If DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_WP_Heizleistung_Aktiv = True Then
                Q_N_WP = DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_WP_Heizleistung
            Else
                Q_N_WP = .Q_N
            End If
            ' t_h_max (24) and theta_w_min_WP (4) feed only the monthly hours: delta_theta_B_WN
            ' works out to (24 − 4) times the days of the month, which is 620 for a 31-day month.
            t_h_max = 24
            theta_w_min_WP = 4
            theta_w_max_WP = 20
            ' Scales January Q_h_max by 1/1000; for example, 10000 becomes 10. The result is only
            ' used in the alpha chain.
            theta_e_min_h_max = DLL_Zone.Q_h_max.Januar / 1000
            ' theta_e_WN and theta_e_WP enter alpha_1_Batterie as the factor (20 − (−2)) / (20 −
            ' (−12)) = 22 / 32 = 0.6875, and theta_e_WP also enters the 0.035 correction in
            ' alpha_3.
            theta_e_WN = -12
            theta_e_WP = -2

            ' The climate-zone outside temperatures are read in every case but are only used by
            ' type 125. Types 126 to 128 use their own fixed monthly source temperatures instead.
            theta_e(1) = Konstante.Klimazone.Aussentemperatur.Januar
            theta_e(2) = Konstante.Klimazone.Aussentemperatur.Februar
            theta_e(3) = Konstante.Klimazone.Aussentemperatur.Maerz
            theta_e(4) = Konstante.Klimazone.Aussentemperatur.April
            theta_e(5) = Konstante.Klimazone.Aussentemperatur.Mai
            theta_e(6) = Konstante.Klimazone.Aussentemperatur.Juni
            theta_e(7) = Konstante.Klimazone.Aussentemperatur.Juli
            theta_e(8) = Konstante.Klimazone.Aussentemperatur.August
            theta_e(9) = Konstante.Klimazone.Aussentemperatur.September
            theta_e(10) = Konstante.Klimazone.Aussentemperatur.Oktober
            theta_e(11) = Konstante.Klimazone.Aussentemperatur.November
            theta_e(12) = Konstante.Klimazone.Aussentemperatur.Dezember

            ' t_we holds the day counts of the months. They become the hour budget of each month
            ' through t_tab9 and delta_theta_B_WN.
            t_we(1) = Konstante.Anzahl_Tage.Januar
            t_we(2) = Konstante.Anzahl_Tage.Februar
            t_we(3) = Konstante.Anzahl_Tage.Maerz
            t_we(4) = Konstante.Anzahl_Tage.April
            t_we(5) = Konstante.Anzahl_Tage.Mai
            t_we(6) = Konstante.Anzahl_Tage.Juni
            t_we(7) = Konstante.Anzahl_Tage.Juli
            t_we(8) = Konstante.Anzahl_Tage.August
            t_we(9) = Konstante.Anzahl_Tage.September
            t_we(10) = Konstante.Anzahl_Tage.Oktober
            t_we(11) = Konstante.Anzahl_Tage.November
            t_we(12) = Konstante.Anzahl_Tage.Dezember

            ' t_tab9 is 4 times the days of each month. For January, 4 × 31 = 124, which
            ' delta_theta_B_WN later subtracts from 24 × 31.
            For D = 1 To 12
                t_tab9(D) = theta_w_min_WP * t_we(D)
            Next

            ' The locals pick the records that belong to the requested profile. If Nutzung is
            ' neither Nutz nor WE they keep their default values.
            Dim v_i_Erzeuger, Q_w_outg__mit_Solarabzug, Q_h_outg_j As VarErgebnisse
            Select Case Nutzung
                Case VarNutzung.Nutz
                    v_i_Erzeuger = DLL_v_i_Erzeuger_Normal
                    Q_w_outg__mit_Solarabzug = .Q_w_outg_mit_Solarabzug_Normal
                    Q_h_outg_j = DLL_Q_h_outg_Normal

                Case VarNutzung.WE
                    v_i_Erzeuger = DLL_v_i_Erzeuger_WE
                    Q_w_outg__mit_Solarabzug = .Q_w_outg_mit_Solarabzug_WE
                    Q_h_outg_j = DLL_Q_h_outg_WE
            End Select


            'Tabelle 9 Unbeheizt
            If DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Zone = 0 Then
                v_i_Erzeuger = Tabelle_9_unbeheizt()
            End If

            'v_i_Erzeuger_Ja (Januar-Dezember)
            v_i_Erzeuger_Ja(1) = v_i_Erzeuger.Januar
            v_i_Erzeuger_Ja(2) = v_i_Erzeuger.Februar
            v_i_Erzeuger_Ja(3) = v_i_Erzeuger.Maerz
            v_i_Erzeuger_Ja(4) = v_i_Erzeuger.April
            v_i_Erzeuger_Ja(5) = v_i_Erzeuger.Mai
            v_i_Erzeuger_Ja(6) = v_i_Erzeuger.Juni
            v_i_Erzeuger_Ja(7) = v_i_Erzeuger.Juli
            v_i_Erzeuger_Ja(8) = v_i_Erzeuger.August
            v_i_Erzeuger_Ja(9) = v_i_Erzeuger.September
            v_i_Erzeuger_Ja(10) = v_i_Erzeuger.Oktober
            v_i_Erzeuger_Ja(11) = v_i_Erzeuger.November
            v_i_Erzeuger_Ja(12) = v_i_Erzeuger.Dezember

            'Q_w_outg__mit_Solarabzug (Jahr, Januar-Dezember)
            Q_w_outg__mit_Solarabzug_Ja(0) = Q_w_outg__mit_Solarabzug.Jahr
            ' Index 0 receives Jahr and indices 1 to 12 receive the months. The monthly loops only
            ' read indices 1 to 12, so every share below is based on the clamped monthly demand.
            Q_w_outg__mit_Solarabzug_Ja(1) = Q_w_outg__mit_Solarabzug.Januar
            Q_w_outg__mit_Solarabzug_Ja(2) = Q_w_outg__mit_Solarabzug.Februar
            Q_w_outg__mit_Solarabzug_Ja(3) = Q_w_outg__mit_Solarabzug.Maerz
            Q_w_outg__mit_Solarabzug_Ja(4) = Q_w_outg__mit_Solarabzug.April
            Q_w_outg__mit_Solarabzug_Ja(5) = Q_w_outg__mit_Solarabzug.Mai
            Q_w_outg__mit_Solarabzug_Ja(6) = Q_w_outg__mit_Solarabzug.Juni
            Q_w_outg__mit_Solarabzug_Ja(7) = Q_w_outg__mit_Solarabzug.Juli
            Q_w_outg__mit_Solarabzug_Ja(8) = Q_w_outg__mit_Solarabzug.August
            Q_w_outg__mit_Solarabzug_Ja(9) = Q_w_outg__mit_Solarabzug.September
            Q_w_outg__mit_Solarabzug_Ja(10) = Q_w_outg__mit_Solarabzug.Oktober
            Q_w_outg__mit_Solarabzug_Ja(11) = Q_w_outg__mit_Solarabzug.November
            Q_w_outg__mit_Solarabzug_Ja(12) = Q_w_outg__mit_Solarabzug.Dezember

            'Q_h_outg_j
            Q_h_outg_j_Ja(0) = Q_h_outg_j.Jahr
            Q_h_outg_j_Ja(1) = Q_h_outg_j.Januar
            Q_h_outg_j_Ja(2) = Q_h_outg_j.Februar
            Q_h_outg_j_Ja(3) = Q_h_outg_j.Maerz
            Q_h_outg_j_Ja(4) = Q_h_outg_j.April
            Q_h_outg_j_Ja(5) = Q_h_outg_j.Mai
            Q_h_outg_j_Ja(6) = Q_h_outg_j.Juni
            Q_h_outg_j_Ja(7) = Q_h_outg_j.Juli
            Q_h_outg_j_Ja(8) = Q_h_outg_j.August
            Q_h_outg_j_Ja(9) = Q_h_outg_j.September
            Q_h_outg_j_Ja(10) = Q_h_outg_j.Oktober
            Q_h_outg_j_Ja(11) = Q_h_outg_j.November
            Q_h_outg_j_Ja(12) = Q_h_outg_j.Dezember


            ' Only types 125, 126/127 and 128 fill the monthly arrays. For 129, 130 and any other
            ' type all shares stay 0, so Q_w_f_BW and Q_w_g_aux end up 0 and the annual ratio
            ' divides the demand by 0, which gives Infinity (or NaN when the demand is also 0) for
            ' Single values.
            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ
                Case 125
                    ' Worked example: with theta_e_min_h_max = 10, alpha_1_Batterie = 0.6875 × 10
                    ' = 6.875.
                    alpha_1_Batterie = (20 - theta_e_WP) / (20 - theta_e_WN) * theta_e_min_h_max
                    alpha_2_Batterie = Math_Max(0, alpha_1_Batterie - theta_e_min_h_max * (1 - C_B_WN))
                    ' theta_e_WP − (−7) is 5, so the divisor is 1 + 0.035 × 5 = 1.175; an alpha_2
                    ' of 4.7 would give 4.0.
                    alpha_3_Batterie = alpha_2_Batterie / (1 + 0.035 * (theta_e_WP - (-7)))
                    ' alpha_4_Batterie rescales by 1/0.69, the factor that the grid uses at its
                    ' lowest point (1, 1); 4.0 / 0.69 ≈ 5.8.
                    alpha_4_Batterie = alpha_3_Batterie / 0.69


                    ' The coefficient table depends on Erzeuger_WP_Baujahr. Cases 0 and 1 carry
                    ' identical values. Any other value leaves the table at 0, and the division
                    ' into c_g_B_N_WP_Vorlauf_WN_50 then yields Infinity or NaN.
                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_WP_Baujahr
                        Case 0
                            ' By the interpolation below, row 1 belongs to −7, row 2 to 2 and row
                            ' 3 to 7 on the climate temperature scale. Column 2 maps to 45 and
                            ' column 3 to 55 in the later supply interpolation, and column 1 is
                            ' filled but not read in this case.
                            c_g_B_N_0_WN_50(1, 1) = 2.8
                            c_g_B_N_0_WN_50(2, 1) = 3.2
                            c_g_B_N_0_WN_50(3, 1) = 3.8
                            c_g_B_N_0_WN_50(1, 2) = 2.3
                            c_g_B_N_0_WN_50(2, 2) = 2.7
                            c_g_B_N_0_WN_50(3, 2) = 3.2
                            c_g_B_N_0_WN_50(1, 3) = 1.9
                            c_g_B_N_0_WN_50(2, 3) = 2.1
                            c_g_B_N_0_WN_50(3, 3) = 2.6
                        Case 1
                            c_g_B_N_0_WN_50(1, 1) = 2.8
                            c_g_B_N_0_WN_50(2, 1) = 3.2
                            c_g_B_N_0_WN_50(3, 1) = 3.8
                            c_g_B_N_0_WN_50(1, 2) = 2.3
                            c_g_B_N_0_WN_50(2, 2) = 2.7
                            c_g_B_N_0_WN_50(3, 2) = 3.2
                            c_g_B_N_0_WN_50(1, 3) = 1.9
                            c_g_B_N_0_WN_50(2, 3) = 2.1
                            c_g_B_N_0_WN_50(3, 3) = 2.6
                        Case 2
                            c_g_B_N_0_WN_50(1, 1) = 2.4
                            c_g_B_N_0_WN_50(2, 1) = 2.8
                            c_g_B_N_0_WN_50(3, 1) = 3.3
                            c_g_B_N_0_WN_50(1, 2) = 2
                            c_g_B_N_0_WN_50(2, 2) = 2.3
                            c_g_B_N_0_WN_50(3, 2) = 2.8
                            c_g_B_N_0_WN_50(1, 3) = 1.6
                            c_g_B_N_0_WN_50(2, 3) = 1.9
                            c_g_B_N_0_WN_50(3, 3) = 2.2
                        Case 3
                            c_g_B_N_0_WN_50(1, 1) = 2.2
                            c_g_B_N_0_WN_50(2, 1) = 2.5
                            c_g_B_N_0_WN_50(3, 1) = 3
                            c_g_B_N_0_WN_50(1, 2) = 1.8
                            c_g_B_N_0_WN_50(2, 2) = 2.1
                            c_g_B_N_0_WN_50(3, 2) = 2.5
                            c_g_B_N_0_WN_50(1, 3) = 1.4
                            c_g_B_N_0_WN_50(2, 3) = 1.7
                            c_g_B_N_0_WN_50(3, 3) = 2.1
                    End Select
                    ' k is fixed to 0, so all three c_d factors are 1 and the heat grid equals
                    ' Q_N_WP_Vorlauf times the plain factors. Case 1 would scale the heat by 0.9.
                    Select Case k
                        'loop_control = 1 außerhalb der Schleife von WP_Vorlauf und Ventilator  - Pumpe läuft durch
                        Case 0
                            c_d_1_1 = 1
                            c_d_1_2 = 1
                            c_d_1_3 = 1
                            'loop_control = 0 außerhalb der Schleife von WP_Vorlauf und Ventilator  - Pumpe wird innerhalb der Schleifen von WP_Vorlauf und Ventilator gesteuert und ist aus
                        Case 1
                            c_d_1_1 = 0.9
                            c_d_1_2 = 0.66666667
                            c_d_1_3 = 1.5
                    End Select
                    ' Q_N_WP_Vorlauf is the scale of every heat value in the grid. Any change to p
                    ' or to Q_N_WP therefore shifts all monthly hours and shares.
                    If p = 0 Then
                        'Standardeinstellung
                        Q_N_WP_Vorlauf = alpha_4_Batterie
                    Else
                        'Bei Hersteller Angaben
                        Q_N_WP_Vorlauf = Q_N_WP
                    End If

                    ' Each grid cell is the rated output times a fixed factor. With Q_N_WP_Vorlauf
                    ' = 10, column 2 gives 6.6, 8.2 and 9.7 for rows 1 to 3.
                    Q_G_Vorlauf_Norm_0_WN_50(1, 1) = Q_N_WP_Vorlauf * 0.69 * c_d_1_1
                    Q_G_Vorlauf_Norm_0_WN_50(2, 1) = Q_N_WP_Vorlauf * 0.85 * c_d_1_1
                    Q_G_Vorlauf_Norm_0_WN_50(3, 1) = Q_N_WP_Vorlauf * c_d_1_1
                    Q_G_Vorlauf_Norm_0_WN_50(1, 2) = Q_N_WP_Vorlauf * 0.66 * c_d_1_1
                    Q_G_Vorlauf_Norm_0_WN_50(2, 2) = Q_N_WP_Vorlauf * 0.82 * c_d_1_1
                    Q_G_Vorlauf_Norm_0_WN_50(3, 2) = Q_N_WP_Vorlauf * 0.97 * c_d_1_1
                    Q_G_Vorlauf_Norm_0_WN_50(1, 3) = Q_N_WP_Vorlauf * 0.64 * c_d_1_1
                    Q_G_Vorlauf_Norm_0_WN_50(2, 3) = Q_N_WP_Vorlauf * 0.8 * c_d_1_1
                    Q_G_Vorlauf_Norm_0_WN_50(3, 3) = Q_N_WP_Vorlauf * 0.95 * c_d_1_1

                    ' c_g_B_N_WP_Vorlauf_WN_50 is heat divided by the table coefficient; for
                    ' example, 8.2 / 2.7 ≈ 3.04 for cell (2, 2) in Baujahr 0. Both grids are then
                    ' copied into the *_POM_* arrays, which are the ones the monthly interpolation
                    ' reads.
                    For E = 1 To 3
                        For F = 1 To 3
                            c_g_B_N_WP_Vorlauf_WN_50(E, F) = Q_G_Vorlauf_Norm_0_WN_50(E, F) / c_g_B_N_0_WN_50(E, F)
                            Q_G_WP_Vorlauf_WN_50_POM_WN_50(E, F) = Q_G_Vorlauf_Norm_0_WN_50(E, F)
                            c_g_B_WP_Vorlauf_WN_50_POM_WN_50(E, F) = c_g_B_N_WP_Vorlauf_WN_50(E, F)
                        Next
                    Next


                    ' For each month, heat (A) and heat/coefficient (B) are interpolated linearly
                    ' along the rows for columns 2 and 3, at that month's climate temperature.
                    For D = 1 To 12
                        If m = 1 Then

                            ' At or below 2, the month is placed between row 1 (−7) and row 2 (2).
                            ' Colder months extrapolate beyond row 1. At −1 with the values above,
                            ' 6.6 + (8.2 − 6.6) / 9 × 6 ≈ 7.67.
                            If theta_e(D) <= 2 Then

                                A_WN_theta_e_WN_Vorlauf(D) = Q_G_WP_Vorlauf_WN_50_POM_WN_50(1, 2) + (Q_G_WP_Vorlauf_WN_50_POM_WN_50(2, 2) - Q_G_WP_Vorlauf_WN_50_POM_WN_50(1, 2)) / 9 * (7 + theta_e(D))
                                A_WN_theta_e_WN_Ruecklauf(D) = Q_G_WP_Vorlauf_WN_50_POM_WN_50(1, 3) + (Q_G_WP_Vorlauf_WN_50_POM_WN_50(2, 3) - Q_G_WP_Vorlauf_WN_50_POM_WN_50(1, 3)) / 9 * (7 + theta_e(D))
                                B_WN_theta_e_WN_Vorlauf(D) = c_g_B_WP_Vorlauf_WN_50_POM_WN_50(1, 2) + (c_g_B_WP_Vorlauf_WN_50_POM_WN_50(2, 2) - c_g_B_WP_Vorlauf_WN_50_POM_WN_50(1, 2)) / 9 * (7 + theta_e(D))
                                B_WN_theta_e_WN_Ruecklauf(D) = c_g_B_WP_Vorlauf_WN_50_POM_WN_50(1, 3) + (c_g_B_WP_Vorlauf_WN_50_POM_WN_50(2, 3) - c_g_B_WP_Vorlauf_WN_50_POM_WN_50(1, 3)) / 9 * (7 + theta_e(D))

                            Else

                                ' Above 2, the month is placed between row 2 (2) and row 3 (7),
                                ' and months warmer than 7 extrapolate. At 5: 8.2 + (9.7 − 8.2) /
                                ' 5 × 3 = 9.1.
                                A_WN_theta_e_WN_Vorlauf(D) = Q_G_WP_Vorlauf_WN_50_POM_WN_50(2, 2) + (Q_G_WP_Vorlauf_WN_50_POM_WN_50(3, 2) - Q_G_WP_Vorlauf_WN_50_POM_WN_50(2, 2)) / 5 * (theta_e(D) - 2)
                                A_WN_theta_e_WN_Ruecklauf(D) = Q_G_WP_Vorlauf_WN_50_POM_WN_50(2, 3) + (Q_G_WP_Vorlauf_WN_50_POM_WN_50(3, 3) - Q_G_WP_Vorlauf_WN_50_POM_WN_50(2, 3)) / 5 * (theta_e(D) - 2)
                                B_WN_theta_e_WN_Vorlauf(D) = c_g_B_WP_Vorlauf_WN_50_POM_WN_50(2, 2) + (c_g_B_WP_Vorlauf_WN_50_POM_WN_50(3, 2) - c_g_B_WP_Vorlauf_WN_50_POM_WN_50(2, 2)) / 5 * (theta_e(D) - 2)
                                B_WN_theta_e_WN_Ruecklauf(D) = c_g_B_WP_Vorlauf_WN_50_POM_WN_50(2, 3) + (c_g_B_WP_Vorlauf_WN_50_POM_WN_50(3, 3) - c_g_B_WP_Vorlauf_WN_50_POM_WN_50(2, 3)) / 5 * (theta_e(D) - 2)

                            End If

                        Else
                            A_WN_theta_e_WN_Vorlauf(D) = 0
                            A_WN_theta_e_WN_Ruecklauf(D) = 0
                            B_WN_theta_e_WN_Vorlauf(D) = 0
                            B_WN_theta_e_WN_Ruecklauf(D) = 0
                        End If

                        ' The ratio of interpolated heat to interpolated heat/coefficient gives
                        ' back a coefficient for the month. At an exact grid row it equals the
                        ' table value, for example 8.2 / 3.04 ≈ 2.7.
                        C_G_WN_theta_e_WN_Vorlauf(D) = A_WN_theta_e_WN_Vorlauf(D) / B_WN_theta_e_WN_Vorlauf(D)
                        C_G_WN_theta_e_WN_Ruecklauf(D) = A_WN_theta_e_WN_Ruecklauf(D) / B_WN_theta_e_WN_Ruecklauf(D)
                    Next

                    ' delta_theta_WN is 60 or 55 while m is 1, depending on n. It sets both the
                    ' supply interpolation and the direct share below.
                    If m = 1 Then
                        If n = 0 Then
                            delta_theta_WN = 60
                        Else
                            delta_theta_WN = 55
                        End If
                    Else
                        If n = 0 Then
                            delta_theta_WN = 55
                        Else
                            delta_theta_WN = 50
                        End If

                    End If

                    ' With theta_w_A_WN_50 at 55, Math_Min(delta_theta_WN, 55) is 55 for both 60
                    ' and 55. The supply factor (55 − 45) / 10 is therefore 1 in every month.
                    theta_w_A_WN_50 = 55
                    'Eingabe theta_w_A_WM_50 = 45 Fehlt
                    'Annahme theta_w_A_WN_50 = theta_w_A_WM_50


                    For D = 1 To 12
                        If m = 1 Then
                            ' Because the factor is 1, this reduces to the column-3 heat
                            ' A_WN_theta_e_WN_Ruecklauf. A column-2 value of 7.67 and a column-3
                            ' value of 7.4 give 7.4.
                            A_WM_theta_e_WN_Vorlauf(D) = A_WN_theta_e_WN_Vorlauf(D) + (A_WN_theta_e_WN_Ruecklauf(D) - A_WN_theta_e_WN_Vorlauf(D)) / 10 * (Math_Min(delta_theta_WN, theta_w_A_WN_50) - 45)
                            ' A_WM_theta_e_WN_Ruecklauf is interpolated from the B grids, so it
                            ' holds heat divided by coefficient at the supply level, not a heat
                            ' output.
                            A_WM_theta_e_WN_Ruecklauf(D) = B_WN_theta_e_WN_Vorlauf(D) + (B_WN_theta_e_WN_Ruecklauf(D) - B_WN_theta_e_WN_Vorlauf(D)) / 10 * (Math_Min(delta_theta_WN, theta_w_A_WN_50) - 45)
                            ' C_G_WM_theta_e_WN_Vorlauf is the month's coefficient at the chosen
                            ' supply level. It later divides the pump heat to give the pump's
                            ' final energy.
                            C_G_WM_theta_e_WN_Vorlauf(D) = A_WM_theta_e_WN_Vorlauf(D) / A_WM_theta_e_WN_Ruecklauf(D)
                        Else
                            A_WM_theta_e_WN_Vorlauf(D) = 0
                            A_WM_theta_e_WN_Ruecklauf(D) = 0
                            C_G_WM_theta_e_WN_Vorlauf(D) = 0
                        End If
                        ' These copies make the *_korr and *_WP arrays equal to the WM values.
                        ' C_G_WN_theta_e_WN_Ruecklauf_korr takes the heat output
                        ' A_WM_theta_e_WP_Vorlauf, so in the formulas below it multiplies hours
                        ' just as A_WM does.
                        C_G_WM_theta_e_WN_Ruecklauf(D) = C_G_WM_theta_e_WN_Vorlauf(D)
                        A_WM_theta_e_WP_Vorlauf(D) = A_WM_theta_e_WN_Vorlauf(D)
                        A_WM_theta_e_WP_Ruecklauf(D) = A_WM_theta_e_WN_Ruecklauf(D)
                        C_G_WM_theta_e_WN_Ruecklauf_korr(D) = C_G_WM_theta_e_WN_Ruecklauf(D)
                        C_G_WN_theta_e_WN_Ruecklauf_korr(D) = A_WM_theta_e_WP_Vorlauf(D)
                        C_G_WM_theta_e_WP_Ruecklauf_korr(D) = A_WM_theta_e_WP_Ruecklauf(D)

                        Select Case l
                            Case 0, 1
                                ' The direct share is demand × (delta_theta_WN − 55) /
                                ' (delta_theta_WN − 10). With n = 0 this is 5 / 50 = 10 %, for
                                ' example 100 of 1000, and with delta 55 it is 0.
                                Q_P_WN_theta_e_WN_anteilig(D) = Q_w_outg__mit_Solarabzug_Ja(D) * (delta_theta_WN - theta_w_A_WN_50) / (delta_theta_WN - 10)
                            Case Else
                                Q_P_WN_theta_e_WN_anteilig(D) = 0
                        End Select

                        ' This simplifies to (24 − 4) × days, so January gets (1 − 124 / 31 / 24)
                        ' × 31 × 24 = 620 available hours. These hours cap the pump hours.
                        delta_theta_B_WN(D) = (1 - t_tab9(D) / t_we(D) / 24) * t_we(D) * t_h_max

                        ' o is 0, so no combined-operation share is formed. The other branch would
                        ' divide the remaining demand by the month's coefficient.
                        If o = 0 Then

                            Q_w_Bi_P_WN_theta_e_WN_anteilig(D) = 0

                        Else
                            'Abweichung C_G_WM_theta_e_WN_Ruecklauf durch C_G_WM_theta_e_WN_Ruecklauf_korr angefügt
                            Q_w_Bi_P_WN_theta_e_WN_anteilig(D) = (Q_w_outg__mit_Solarabzug_Ja(D) - Q_P_WN_theta_e_WN_anteilig(D)) / C_G_WM_theta_e_WN_Ruecklauf_korr(D)

                        End If
                        ' With the combined share at 0 and the hours positive, this comparison
                        ' always takes the first branch, so the combined hours copy the 0.
                        If delta_theta_B_WN(D) >= Q_w_Bi_P_WN_theta_e_WN_anteilig(D) Then

                            Q_w_gen_l_WN_theta_e_WN_anteilig(D) = Q_w_Bi_P_WN_theta_e_WN_anteilig(D)

                        Else
                            Q_w_gen_l_WN_theta_e_WN_anteilig(D) = Math_Max(0, (Q_w_outg__mit_Solarabzug_Ja(D) - Q_P_WN_theta_e_WN_anteilig(D) - A_WM_theta_e_WP_Vorlauf(D) * delta_theta_B_WN(D)) / (C_G_WN_theta_e_WN_Ruecklauf_korr(D) - A_WM_theta_e_WP_Vorlauf(D)))

                        End If
                        If l = 1 Then
                            ' Pump hours are the demand left after the direct and combined shares,
                            ' divided by the pump's heat output, and they cannot exceed the
                            ' month's hours. For example, 1000 − 100 = 900 divided by 3 gives 300
                            ' hours, below 620. With 2500 demand, 250 direct and an output of 2.5,
                            ' the result is 2250 / 2.5 = 900, so the 620 cap applies.
                            Q_w_gen_l_WN_theta_e_WP_anteilig(D) = Math_Min((Q_w_outg__mit_Solarabzug_Ja(D) - Q_P_WN_theta_e_WN_anteilig(D) - C_G_WN_theta_e_WN_Ruecklauf_korr(D) * Q_w_gen_l_WN_theta_e_WN_anteilig(D)) / A_WM_theta_e_WP_Vorlauf(D), delta_theta_B_WN(D))

                        Else
                            ' With an operating mode other than 1 the pump gets no hours, so none
                            ' of its heat counts and the backup takes the rest when l is 0.
                            Q_w_gen_l_WN_theta_e_WP_anteilig(D) = 0
                        End If

                        Select Case l
                            ' Backup covers whatever demand is left after the direct share, the
                            ' pump heat (output × hours) and the combined share, floored at 0. In
                            ' the capped example, 2500 − 250 − 2.5 × 620 − 0 = 700; in the
                            ' 300-hour example, 1000 − 100 − 900 = 0.
                            Case 0, 1
                                'Abweichung 81b Anl 1 zu Excel umgesetzt Q_w_gen_l_WN_anteilig_CP_P_Bi (geheilte Version)
                                Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(D) = Math_Max(0, Q_w_outg__mit_Solarabzug_Ja(D) - Q_P_WN_theta_e_WN_anteilig(D) - A_WM_theta_e_WP_Vorlauf(D) * Q_w_gen_l_WN_theta_e_WP_anteilig(D) - C_G_WN_theta_e_WN_Ruecklauf_korr(D) * Q_w_Bi_P_WN_theta_e_WN_anteilig(D))
                            Case Else
                                ' For operating modes outside 0 and 1, no backup is counted, so in
                                ' those months the final energy consists of the pump term alone,
                                ' which is 0 here as well.
                                Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(D) = 0
                        End Select
                        ' xi_Bi_j is the fraction of demand not covered by the pump. In the capped
                        ' example, (250 + 700) / 2500 = 0.38. A month with 0 demand gives 0 / 0,
                        ' which is NaN for Single rather than an exception.
                        xi_Bi_j(D) = (Q_P_WN_theta_e_WN_anteilig(D) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(D)) / Q_w_outg__mit_Solarabzug_Ja(D)
                        ' The pump-covered heat is (1 − 0.38) × 2500 = 1550 in the capped example,
                        ' which equals output × hours, 2.5 × 620.
                        Q_w_gen_l_G_j_WN_theta_e_WN_anteilig(D) = (1 - xi_Bi_j(D)) * Q_w_outg__mit_Solarabzug_Ja(D)
                        ' Heat delivered by the pump (A_WM_theta_e_WP_Vorlauf times hours) divided
                        ' by the ratio C_G_WM_theta_e_WN_Ruecklauf. With a ratio of 3 the example
                        ' gives 5580 / 3 = 1860. This value plus the direct and backup shares
                        ' becomes Q_w_f_BW.
                        Q_w_gen_l_G_j_WN_theta_e_WP_modif(D) = A_WM_theta_e_WP_Vorlauf(D) * Q_w_gen_l_WN_theta_e_WP_anteilig(D) / C_G_WM_theta_e_WN_Ruecklauf(D)
                    Next

                ' Types 126 and 127 share one block and differ only in their monthly source
                ' temperatures. Their alpha uses the factor 1.245 on alpha_3_Batterie instead of
                ' dividing by 0.69.
                Case 126, 127
                    alpha_1_Batterie = (20 - theta_e_WP) / (20 - theta_e_WN) * theta_e_min_h_max
                    alpha_2_Batterie = Math_Max(0, alpha_1_Batterie - theta_e_min_h_max * (1 - C_B_WN))
                    alpha_3_Batterie = alpha_2_Batterie / (1 + 0.035 * (theta_e_WP - (-7)))
                    alpha = 1.245 * alpha_3_Batterie

                    ' Same Baujahr rule as type 125 with larger coefficients: cases 0 and 1 are
                    ' identical, and other values leave zeros that make the later ratios Infinity
                    ' or NaN.
                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_WP_Baujahr
                        Case 0
                            c_g_B_N_0_WN_50(1, 1) = 3.7
                            c_g_B_N_0_WN_50(2, 1) = 4.3
                            c_g_B_N_0_WN_50(3, 1) = 4.9
                            c_g_B_N_0_WN_50(1, 2) = 3
                            c_g_B_N_0_WN_50(2, 2) = 3.4
                            c_g_B_N_0_WN_50(3, 2) = 3.9
                            c_g_B_N_0_WN_50(1, 3) = 2.2
                            c_g_B_N_0_WN_50(2, 3) = 2.6
                            c_g_B_N_0_WN_50(3, 3) = 2.9
                        Case 1
                            c_g_B_N_0_WN_50(1, 1) = 3.7
                            c_g_B_N_0_WN_50(2, 1) = 4.3
                            c_g_B_N_0_WN_50(3, 1) = 4.9
                            c_g_B_N_0_WN_50(1, 2) = 3
                            c_g_B_N_0_WN_50(2, 2) = 3.4
                            c_g_B_N_0_WN_50(3, 2) = 3.9
                            c_g_B_N_0_WN_50(1, 3) = 2.2
                            c_g_B_N_0_WN_50(2, 3) = 2.6
                            c_g_B_N_0_WN_50(3, 3) = 2.9
                        Case 2
                            c_g_B_N_0_WN_50(1, 1) = 3
                            c_g_B_N_0_WN_50(2, 1) = 3.5
                            c_g_B_N_0_WN_50(3, 1) = 4
                            c_g_B_N_0_WN_50(1, 2) = 2.4
                            c_g_B_N_0_WN_50(2, 2) = 2.8
                            c_g_B_N_0_WN_50(3, 2) = 3.2
                            c_g_B_N_0_WN_50(1, 3) = 1.8
                            c_g_B_N_0_WN_50(2, 3) = 2
                            c_g_B_N_0_WN_50(3, 3) = 2.4
                        Case 3
                            c_g_B_N_0_WN_50(1, 1) = 2.7
                            c_g_B_N_0_WN_50(2, 1) = 3.1
                            c_g_B_N_0_WN_50(3, 1) = 3.5
                            c_g_B_N_0_WN_50(1, 2) = 2.2
                            c_g_B_N_0_WN_50(2, 2) = 2.5
                            c_g_B_N_0_WN_50(3, 2) = 2.8
                            c_g_B_N_0_WN_50(1, 3) = 1.6
                            c_g_B_N_0_WN_50(2, 3) = 1.9
                            c_g_B_N_0_WN_50(3, 3) = 2.2
                    End Select
                    ' k is 0, so c_d_1_1 is 1. In this block the k = 1 heat factor would be 0.8
                    ' rather than the 0.9 used by types 125 and 128.
                    Select Case k

                        Case 0
                            c_d_1_1 = 1
                            c_d_1_2 = 1
                            c_d_1_3 = 1

                        Case 1
                            c_d_1_1 = 0.8
                            c_d_1_2 = 0.66666667
                            c_d_1_3 = 1.5
                    End Select
                    ' With p fixed to 1, the grid scale is Q_N_WP, just as in type 125.
                    If p = 0 Then
                        'Standardeinstellung
                        Q_N_WP_Vorlauf = alpha
                    Else
                        'Bei Hersteller Angaben
                        Q_N_WP_Vorlauf = Q_N_WP
                    End If
                    ' Row 2 of column 1 carries the rated output unchanged. With Q_N_WP_Vorlauf =
                    ' 10 the column reads 8.8, 10 and 11.2, and column 2 reads 8.6, 9.9 and 11.
                    Q_G_Vorlauf_Norm_0_WN_50(1, 1) = Q_N_WP_Vorlauf * 0.88 * c_d_1_1
                    Q_G_Vorlauf_Norm_0_WN_50(2, 1) = Q_N_WP_Vorlauf * c_d_1_1
                    Q_G_Vorlauf_Norm_0_WN_50(3, 1) = Q_N_WP_Vorlauf * 1.12 * c_d_1_1
                    Q_G_Vorlauf_Norm_0_WN_50(1, 2) = Q_N_WP_Vorlauf * 0.86 * c_d_1_1
                    Q_G_Vorlauf_Norm_0_WN_50(2, 2) = Q_N_WP_Vorlauf * 0.99 * c_d_1_1
                    Q_G_Vorlauf_Norm_0_WN_50(3, 2) = Q_N_WP_Vorlauf * 1.1 * c_d_1_1
                    Q_G_Vorlauf_Norm_0_WN_50(1, 3) = Q_N_WP_Vorlauf * 0.84 * c_d_1_1
                    Q_G_Vorlauf_Norm_0_WN_50(2, 3) = Q_N_WP_Vorlauf * 0.97 * c_d_1_1
                    Q_G_Vorlauf_Norm_0_WN_50(3, 3) = Q_N_WP_Vorlauf * 1.08 * c_d_1_1

                    ' Unlike type 125, the ratio grid is not copied into *_POM_* arrays; the
                    ' monthly interpolation reads c_g_B_N_WP_Vorlauf_WN_50 directly.
                    For E = 1 To 3
                        For F = 1 To 3
                            c_g_B_N_WP_Vorlauf_WN_50(E, F) = Q_G_Vorlauf_Norm_0_WN_50(E, F) / c_g_B_N_0_WN_50(E, F)
                        Next
                    Next


                    ' The source temperatures are fixed per month and do not depend on the climate
                    ' zone. The 127 list is the 126 list lowered by 2.0 in every month, which
                    ' moves several 127 months into the negative branch.
                    If DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ = 126 Then
                        theta_e_W_L_WN_50_0(1) = 1.7
                        theta_e_W_L_WN_50_0(2) = 1.8
                        theta_e_W_L_WN_50_0(3) = 2.2
                        theta_e_W_L_WN_50_0(4) = 2.9
                        theta_e_W_L_WN_50_0(5) = 3.6
                        theta_e_W_L_WN_50_0(6) = 4.0
                        theta_e_W_L_WN_50_0(7) = 4.4
                        theta_e_W_L_WN_50_0(8) = 4.3
                        theta_e_W_L_WN_50_0(9) = 3.6
                        theta_e_W_L_WN_50_0(10) = 2.9
                        theta_e_W_L_WN_50_0(11) = 2.1
                        theta_e_W_L_WN_50_0(12) = 1.6
                    ElseIf DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ = 127 Then
                        theta_e_W_L_WN_50_0(1) = -0.3
                        theta_e_W_L_WN_50_0(2) = -0.2
                        theta_e_W_L_WN_50_0(3) = 0.2
                        theta_e_W_L_WN_50_0(4) = 0.9
                        theta_e_W_L_WN_50_0(5) = 1.6
                        theta_e_W_L_WN_50_0(6) = 2.0
                        theta_e_W_L_WN_50_0(7) = 2.4
                        theta_e_W_L_WN_50_0(8) = 2.3
                        theta_e_W_L_WN_50_0(9) = 1.6
                        theta_e_W_L_WN_50_0(10) = 0.9
                        theta_e_W_L_WN_50_0(11) = 0.1
                        theta_e_W_L_WN_50_0(12) = -0.4
                    End If
                    For D = 1 To 12
                        ' Rows sit at −5, 0 and 5. A negative temperature extends the slope
                        ' between rows 1 and 2 from row 2. For 127 in January (−0.3): 9.9 + (9.9 −
                        ' 8.6) / 5 × (−0.3) ≈ 9.82.
                        If theta_e_W_L_WN_50_0(D) < 0 Then

                            Q_G_Vorlauf_WN_50_theta_e_WL_WN_50_0(D) = Q_G_Vorlauf_Norm_0_WN_50(2, 1) + (Q_G_Vorlauf_Norm_0_WN_50(2, 1) - Q_G_Vorlauf_Norm_0_WN_50(1, 1)) / 5 * theta_e_W_L_WN_50_0(D)
                            A_WN_theta_e_WN_Vorlauf(D) = Q_G_Vorlauf_Norm_0_WN_50(2, 2) + (Q_G_Vorlauf_Norm_0_WN_50(2, 2) - Q_G_Vorlauf_Norm_0_WN_50(1, 2)) / 5 * theta_e_W_L_WN_50_0(D)
                            A_WN_theta_e_WN_Ruecklauf(D) = Q_G_Vorlauf_Norm_0_WN_50(2, 3) + (Q_G_Vorlauf_Norm_0_WN_50(2, 3) - Q_G_Vorlauf_Norm_0_WN_50(1, 3)) / 5 * theta_e_W_L_WN_50_0(D)
                            c_g_B_WP_Vorlauf_WN_50_theta_e_WL_WN_50_0(D) = c_g_B_N_WP_Vorlauf_WN_50(2, 1) + (c_g_B_N_WP_Vorlauf_WN_50(2, 1) - c_g_B_N_WP_Vorlauf_WN_50(1, 1)) / 5 * theta_e_W_L_WN_50_0(D)
                            B_WN_theta_e_WN_Vorlauf(D) = c_g_B_N_WP_Vorlauf_WN_50(2, 2) + (c_g_B_N_WP_Vorlauf_WN_50(2, 2) - c_g_B_N_WP_Vorlauf_WN_50(1, 2)) / 5 * theta_e_W_L_WN_50_0(D)
                            B_WN_theta_e_WN_Ruecklauf(D) = c_g_B_N_WP_Vorlauf_WN_50(2, 3) + (c_g_B_N_WP_Vorlauf_WN_50(2, 3) - c_g_B_N_WP_Vorlauf_WN_50(1, 3)) / 5 * theta_e_W_L_WN_50_0(D)

                        Else

                            ' A temperature of 0 or above uses the slope between rows 2 and 3. For
                            ' 126 in January (1.7): 9.9 + (11 − 9.9) / 5 × 1.7 ≈ 10.27.
                            Q_G_Vorlauf_WN_50_theta_e_WL_WN_50_0(D) = Q_G_Vorlauf_Norm_0_WN_50(2, 1) + (Q_G_Vorlauf_Norm_0_WN_50(3, 1) - Q_G_Vorlauf_Norm_0_WN_50(2, 1)) / 5 * theta_e_W_L_WN_50_0(D)
                            A_WN_theta_e_WN_Vorlauf(D) = Q_G_Vorlauf_Norm_0_WN_50(2, 2) + (Q_G_Vorlauf_Norm_0_WN_50(3, 2) - Q_G_Vorlauf_Norm_0_WN_50(2, 2)) / 5 * theta_e_W_L_WN_50_0(D)
                            A_WN_theta_e_WN_Ruecklauf(D) = Q_G_Vorlauf_Norm_0_WN_50(2, 3) + (Q_G_Vorlauf_Norm_0_WN_50(3, 3) - Q_G_Vorlauf_Norm_0_WN_50(2, 3)) / 5 * theta_e_W_L_WN_50_0(D)
                            c_g_B_WP_Vorlauf_WN_50_theta_e_WL_WN_50_0(D) = c_g_B_N_WP_Vorlauf_WN_50(2, 1) + (c_g_B_N_WP_Vorlauf_WN_50(3, 1) - c_g_B_N_WP_Vorlauf_WN_50(2, 1)) / 5 * theta_e_W_L_WN_50_0(D)
                            B_WN_theta_e_WN_Vorlauf(D) = c_g_B_N_WP_Vorlauf_WN_50(2, 2) + (c_g_B_N_WP_Vorlauf_WN_50(3, 2) - c_g_B_N_WP_Vorlauf_WN_50(2, 2)) / 5 * theta_e_W_L_WN_50_0(D)
                            B_WN_theta_e_WN_Ruecklauf(D) = c_g_B_N_WP_Vorlauf_WN_50(2, 3) + (c_g_B_N_WP_Vorlauf_WN_50(3, 3) - c_g_B_N_WP_Vorlauf_WN_50(2, 3)) / 5 * theta_e_W_L_WN_50_0(D)

                        End If

                        C_G_WP_Vorlauf_WN_50_theta_e_WL_WN_50_0(D) = Q_G_Vorlauf_WN_50_theta_e_WL_WN_50_0(D) / c_g_B_WP_Vorlauf_WN_50_theta_e_WL_WN_50_0(D)
                        ' These ratios are computed as in type 125. The shares below read A_WM_*
                        ' and C_G_WM_* derived from the same A and B arrays, not these C_G_WN
                        ' values.
                        C_G_WN_theta_e_WN_Vorlauf(D) = A_WN_theta_e_WN_Vorlauf(D) / B_WN_theta_e_WN_Vorlauf(D)
                        C_G_WN_theta_e_WN_Ruecklauf(D) = A_WN_theta_e_WN_Ruecklauf(D) / B_WN_theta_e_WN_Ruecklauf(D)
                    Next
                    ' Same choice as type 125: 60 without circulation input (n = 0), otherwise 55.
                    If m = 1 Then
                        If n = 0 Then
                            delta_theta_WN = 60
                        Else
                            delta_theta_WN = 55
                        End If
                    Else
                        If n = 0 Then
                            delta_theta_WN = 55
                        Else
                            delta_theta_WN = 50
                        End If

                    End If

                    theta_w_A_WN_50 = 55
                    'Eingabe theta_w_A_WM_50 = 45 Fehlt
                    'Annahme theta_w_A_WN_50 = theta_w_A_WM_50


                    For D = 1 To 12
                        If m = 1 Then
                            ' The supply factor is again (55 − 45) / 10 = 1, so the heat equals
                            ' the column-3 value interpolated for the month.
                            A_WM_theta_e_WN_Vorlauf(D) = A_WN_theta_e_WN_Vorlauf(D) + (A_WN_theta_e_WN_Ruecklauf(D) - A_WN_theta_e_WN_Vorlauf(D)) / 10 * (Math_Min(delta_theta_WN, theta_w_A_WN_50) - 45)
                            A_WM_theta_e_WN_Ruecklauf(D) = B_WN_theta_e_WN_Vorlauf(D) + (B_WN_theta_e_WN_Ruecklauf(D) - B_WN_theta_e_WN_Vorlauf(D)) / 10 * (Math_Min(delta_theta_WN, theta_w_A_WN_50) - 45)
                            C_G_WM_theta_e_WN_Vorlauf(D) = A_WM_theta_e_WN_Vorlauf(D) / A_WM_theta_e_WN_Ruecklauf(D)
                        Else
                            A_WM_theta_e_WN_Vorlauf(D) = 0
                            A_WM_theta_e_WN_Ruecklauf(D) = 0
                            C_G_WM_theta_e_WN_Vorlauf(D) = 0
                        End If
                        C_G_WM_theta_e_WN_Ruecklauf(D) = C_G_WM_theta_e_WN_Vorlauf(D)
                        A_WM_theta_e_WP_Vorlauf(D) = A_WM_theta_e_WN_Vorlauf(D)
                        A_WM_theta_e_WP_Ruecklauf(D) = A_WM_theta_e_WN_Ruecklauf(D)
                        C_G_WM_theta_e_WN_Ruecklauf_korr(D) = C_G_WM_theta_e_WN_Ruecklauf(D)
                        ' As in type 125, this *_korr value holds the heat output
                        ' A_WM_theta_e_WP_Vorlauf and is used as a per-hour output in the formulas
                        ' below.
                        C_G_WN_theta_e_WN_Ruecklauf_korr(D) = A_WM_theta_e_WP_Vorlauf(D)
                        C_G_WM_theta_e_WP_Ruecklauf_korr(D) = A_WM_theta_e_WP_Ruecklauf(D)

                        Select Case l
                            Case 0, 1
                                ' Direct share rule as before: 10 % of the month's demand when
                                ' delta_theta_WN is 60, and 0 when it is 55.
                                Q_P_WN_theta_e_WN_anteilig(D) = Q_w_outg__mit_Solarabzug_Ja(D) * (delta_theta_WN - theta_w_A_WN_50) / (delta_theta_WN - 10)
                            Case Else
                                Q_P_WN_theta_e_WN_anteilig(D) = 0
                        End Select

                        ' Same 20 hours per day budget as in type 125; a 30-day month gives 600
                        ' hours.
                        delta_theta_B_WN(D) = (1 - t_tab9(D) / t_we(D) / 24) * t_we(D) * t_h_max

                        If o = 0 Then

                            Q_w_Bi_P_WN_theta_e_WN_anteilig(D) = 0

                        Else
                            'Abweichung C_G_WM_theta_e_WN_Ruecklauf durch C_G_WM_theta_e_WN_Ruecklauf_korr angefügt
                            Q_w_Bi_P_WN_theta_e_WN_anteilig(D) = (Q_w_outg__mit_Solarabzug_Ja(D) - Q_P_WN_theta_e_WN_anteilig(D)) / C_G_WM_theta_e_WN_Ruecklauf_korr(D)

                        End If
                        If delta_theta_B_WN(D) >= Q_w_Bi_P_WN_theta_e_WN_anteilig(D) Then

                            Q_w_gen_l_WN_theta_e_WN_anteilig(D) = Q_w_Bi_P_WN_theta_e_WN_anteilig(D)

                        Else
                            Q_w_gen_l_WN_theta_e_WN_anteilig(D) = Math_Max(0, (Q_w_outg__mit_Solarabzug_Ja(D) - Q_P_WN_theta_e_WN_anteilig(D) - A_WM_theta_e_WP_Vorlauf(D) * delta_theta_B_WN(D)) / (C_G_WN_theta_e_WN_Ruecklauf_korr(D) - A_WM_theta_e_WP_Vorlauf(D)))

                        End If
                        If l = 1 Then
                            ' Pump hours are the remaining demand divided by the month's heat
                            ' output, capped at the month's hours. For example, 1800 − 180 = 1620
                            ' over 10.27 gives about 158 hours.
                            Q_w_gen_l_WN_theta_e_WP_anteilig(D) = Math_Min((Q_w_outg__mit_Solarabzug_Ja(D) - Q_P_WN_theta_e_WN_anteilig(D) - C_G_WN_theta_e_WN_Ruecklauf_korr(D) * Q_w_gen_l_WN_theta_e_WN_anteilig(D)) / A_WM_theta_e_WP_Vorlauf(D), delta_theta_B_WN(D))

                        Else
                            Q_w_gen_l_WN_theta_e_WP_anteilig(D) = 0
                        End If

                        Select Case l
                            ' Backup is the demand left after the direct share and the pump heat,
                            ' floored at 0. With 158 hours at 10.27, the pump covers about 1620
                            ' and the backup is near 0.
                            Case 0, 1
                                'Abweichung 81b Anl 1 zu Excel umgesetzt Q_w_gen_l_WN_anteilig_CP_P_Bi (geheilte Version)
                                Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(D) = Math_Max(0, Q_w_outg__mit_Solarabzug_Ja(D) - Q_P_WN_theta_e_WN_anteilig(D) - A_WM_theta_e_WP_Vorlauf(D) * Q_w_gen_l_WN_theta_e_WP_anteilig(D) - C_G_WN_theta_e_WN_Ruecklauf_korr(D) * Q_w_Bi_P_WN_theta_e_WN_anteilig(D))
                            Case Else
                                Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(D) = 0
                        End Select
                        ' A month whose clamped demand is 0 makes this 0 / 0, so xi and the pump
                        ' share of that month become NaN.
                        xi_Bi_j(D) = (Q_P_WN_theta_e_WN_anteilig(D) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(D)) / Q_w_outg__mit_Solarabzug_Ja(D)
                        Q_w_gen_l_G_j_WN_theta_e_WN_anteilig(D) = (1 - xi_Bi_j(D)) * Q_w_outg__mit_Solarabzug_Ja(D)
                        ' The pump's final energy is heat delivered divided by the month's
                        ' coefficient. An output of 10.27 over 158 hours with a coefficient of 3.5
                        ' gives about 464.
                        Q_w_gen_l_G_j_WN_theta_e_WP_modif(D) = A_WM_theta_e_WP_Vorlauf(D) * Q_w_gen_l_WN_theta_e_WP_anteilig(D) / C_G_WM_theta_e_WN_Ruecklauf(D)
                    Next

                    ' The auxiliary energy is built only in this case and in 128. For type 125,
                    ' Wirkungsgrade_Di_Bi_dast stays 0, so the auxiliary result of type 125 is 0.
                    Prüftemperatur_Di = 40  'in Tabelle 13 zu entnehmen
                    ' The flow is based on Q_N_WP directly, independent of p. With Q_N_WP = 10, 10
                    ' / 3.45 ≈ 2.90.
                    Volumenstrom_Di_lpm = Q_N_WP / 3.45 '3,45 wird vom Programmablauf im Blatt 2 für A35/W18 ermittelt; hinter der 2 findet man eine tabelle mit temperaturspreizungen , die angenommen werden
                    rho_Nutzwasser = 0.3    'in Tabelle 13 zu entnehmen
                    ' The power term is 40 × 2.90 / (0.3 × 3.6) = 40 × 2.90 / 1.08 ≈ 107.4.
                    Volumenstrom_Di_W = Prüftemperatur_Di * Volumenstrom_Di_lpm / (rho_Nutzwasser * 3.6)
                    t_wirk = 0 'in Tabelle 13 zu entnehmen
                    For D = 1 To 12
                        ' Auxiliary energy per month is that power times the pump hours, divided
                        ' by 1000 and floored at 0, because t_wirk is 0. For example, 107.4 × 158
                        ' / 1000 ≈ 17.0.
                        Wirkungsgrade_Di_Bi_dast(D) = Math_Max((Volumenstrom_Di_W * Q_w_gen_l_WN_theta_e_WP_anteilig(D) + t_wirk * Q_w_gen_l_WN_theta_e_WP_anteilig(D)) * 0.001, 0)
                    Next

                ' Type 128 uses only two grid rows. Its alpha factor is 1.595 on alpha_3_Batterie,
                ' and the same k, p, supply and share rules as the other types apply.
                Case 128
                    alpha_1_Batterie = (20 - theta_e_WP) / (20 - theta_e_WN) * theta_e_min_h_max
                    alpha_2_Batterie = Math_Max(0, alpha_1_Batterie - theta_e_min_h_max * (1 - C_B_WN))
                    alpha_3_Batterie = alpha_2_Batterie / (1 + 0.035 * (theta_e_WP - (-7)))
                    alpha = 1.595 * alpha_3_Batterie

                    ' Only rows 1 and 2 are filled for each Baujahr. Row 3 stays 0 and is never
                    ' read in this case. Baujahr values outside 0 to 3 leave zeros that turn the
                    ' ratio grid into Infinity or NaN.
                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_WP_Baujahr
                        Case 0
                            c_g_B_N_0_WN_50(1, 1) = 5.5
                            c_g_B_N_0_WN_50(2, 1) = 6
                            c_g_B_N_0_WN_50(1, 2) = 4.4
                            c_g_B_N_0_WN_50(2, 2) = 4.7
                            c_g_B_N_0_WN_50(1, 3) = 3.2
                            c_g_B_N_0_WN_50(2, 3) = 3.5
                        Case 1
                            c_g_B_N_0_WN_50(1, 1) = 5.5
                            c_g_B_N_0_WN_50(2, 1) = 6
                            c_g_B_N_0_WN_50(1, 2) = 4.4
                            c_g_B_N_0_WN_50(2, 2) = 4.7
                            c_g_B_N_0_WN_50(1, 3) = 3.2
                            c_g_B_N_0_WN_50(2, 3) = 3.5
                        Case 2
                            c_g_B_N_0_WN_50(1, 1) = 4.6
                            c_g_B_N_0_WN_50(2, 1) = 5
                            c_g_B_N_0_WN_50(1, 2) = 3.7
                            c_g_B_N_0_WN_50(2, 2) = 3.9
                            c_g_B_N_0_WN_50(1, 3) = 2.7
                            c_g_B_N_0_WN_50(2, 3) = 2.9
                        Case 3
                            c_g_B_N_0_WN_50(1, 1) = 3.9
                            c_g_B_N_0_WN_50(2, 1) = 4.3
                            c_g_B_N_0_WN_50(1, 2) = 3.1
                            c_g_B_N_0_WN_50(2, 2) = 3.4
                            c_g_B_N_0_WN_50(1, 3) = 2.3
                            c_g_B_N_0_WN_50(2, 3) = 2.4
                    End Select
                    Select Case k

                        Case 0
                            c_d_1_1 = 1
                            c_d_1_2 = 1
                            c_d_1_3 = 1

                        Case 1
                            c_d_1_1 = 0.9
                            c_d_1_2 = 0.66666667
                            c_d_1_3 = 1.5
                    End Select
                    If p = 0 Then
                        'Standardeinstellung
                        Q_N_WP_Vorlauf = alpha
                    Else
                        'Bei Hersteller Angaben
                        Q_N_WP_Vorlauf = Q_N_WP
                    End If
                    ' With Q_N_WP_Vorlauf = 10, column 1 reads 10 and 11.2, column 2 reads 9.6 and
                    ' 10.8, and column 3 reads 9.1 and 10.3.
                    Q_G_Vorlauf_Norm_0_WN_50(1, 1) = Q_N_WP_Vorlauf * 1 * c_d_1_1
                    Q_G_Vorlauf_Norm_0_WN_50(2, 1) = Q_N_WP_Vorlauf * 1.12 * c_d_1_1
                    Q_G_Vorlauf_Norm_0_WN_50(1, 2) = Q_N_WP_Vorlauf * 0.96 * c_d_1_1
                    Q_G_Vorlauf_Norm_0_WN_50(2, 2) = Q_N_WP_Vorlauf * 1.08 * c_d_1_1
                    Q_G_Vorlauf_Norm_0_WN_50(1, 3) = Q_N_WP_Vorlauf * 0.91 * c_d_1_1
                    Q_G_Vorlauf_Norm_0_WN_50(2, 3) = Q_N_WP_Vorlauf * 1.03 * c_d_1_1

                    ' E only runs to 2 to match the two filled rows; row 3 of the ratio grid is
                    ' not computed.
                    For E = 1 To 2
                        For F = 1 To 3
                            c_g_B_N_WP_Vorlauf_WN_50(E, F) = Q_G_Vorlauf_Norm_0_WN_50(E, F) / c_g_B_N_0_WN_50(E, F)
                        Next
                    Next

                    ' Monthly source temperatures lie between 9.4 and 11.9 for every month. Months
                    ' below 10 extrapolate below row 1 in the interpolation that follows.
                    theta_e_W_L_WN_50_0(1) = 9.5
                    theta_e_W_L_WN_50_0(2) = 9.6
                    theta_e_W_L_WN_50_0(3) = 10.0
                    theta_e_W_L_WN_50_0(4) = 10.6
                    theta_e_W_L_WN_50_0(5) = 11.2
                    theta_e_W_L_WN_50_0(6) = 11.6
                    theta_e_W_L_WN_50_0(7) = 11.9
                    theta_e_W_L_WN_50_0(8) = 11.8
                    theta_e_W_L_WN_50_0(9) = 11.2
                    theta_e_W_L_WN_50_0(10) = 10.6
                    theta_e_W_L_WN_50_0(11) = 9.9
                    theta_e_W_L_WN_50_0(12) = 9.4

                    For D = 1 To 12

                        ' Row 1 sits at 10 and row 2 at 15, and there is no branch. January (9.5)
                        ' on column 2 gives 9.6 + (10.8 − 9.6) / 5 × (−0.5) = 9.48.
                        Q_G_Vorlauf_WN_50_theta_e_WL_WN_50_0(D) = Q_G_Vorlauf_Norm_0_WN_50(1, 1) + (Q_G_Vorlauf_Norm_0_WN_50(2, 1) - Q_G_Vorlauf_Norm_0_WN_50(1, 1)) / 5 * (theta_e_W_L_WN_50_0(D) - 10)
                        A_WN_theta_e_WN_Vorlauf(D) = Q_G_Vorlauf_Norm_0_WN_50(1, 2) + (Q_G_Vorlauf_Norm_0_WN_50(2, 2) - Q_G_Vorlauf_Norm_0_WN_50(1, 2)) / 5 * (theta_e_W_L_WN_50_0(D) - 10)
                        A_WN_theta_e_WN_Ruecklauf(D) = Q_G_Vorlauf_Norm_0_WN_50(1, 3) + (Q_G_Vorlauf_Norm_0_WN_50(2, 3) - Q_G_Vorlauf_Norm_0_WN_50(1, 3)) / 5 * (theta_e_W_L_WN_50_0(D) - 10)
                        c_g_B_WP_Vorlauf_WN_50_theta_e_WL_WN_50_0(D) = c_g_B_N_WP_Vorlauf_WN_50(1, 1) + (c_g_B_N_WP_Vorlauf_WN_50(2, 1) - c_g_B_N_WP_Vorlauf_WN_50(1, 1)) / 5 * (theta_e_W_L_WN_50_0(D) - 10)
                        B_WN_theta_e_WN_Vorlauf(D) = c_g_B_N_WP_Vorlauf_WN_50(1, 2) + (c_g_B_N_WP_Vorlauf_WN_50(2, 2) - c_g_B_N_WP_Vorlauf_WN_50(1, 2)) / 5 * (theta_e_W_L_WN_50_0(D) - 10)
                        B_WN_theta_e_WN_Ruecklauf(D) = c_g_B_N_WP_Vorlauf_WN_50(1, 3) + (c_g_B_N_WP_Vorlauf_WN_50(2, 3) - c_g_B_N_WP_Vorlauf_WN_50(1, 3)) / 5 * (theta_e_W_L_WN_50_0(D) - 10)

                        C_G_WP_Vorlauf_WN_50_theta_e_WL_WN_50_0(D) = Q_G_Vorlauf_WN_50_theta_e_WL_WN_50_0(D) / c_g_B_WP_Vorlauf_WN_50_theta_e_WL_WN_50_0(D)
                        C_G_WN_theta_e_WN_Vorlauf(D) = A_WN_theta_e_WN_Vorlauf(D) / B_WN_theta_e_WN_Vorlauf(D)
                        C_G_WN_theta_e_WN_Ruecklauf(D) = A_WN_theta_e_WN_Ruecklauf(D) / B_WN_theta_e_WN_Ruecklauf(D)
                    Next
                    ' delta_theta_WN follows the same rule as the other types, so the supply
                    ' factor below is again 1.
                    If m = 1 Then
                        If n = 0 Then
                            delta_theta_WN = 60
                        Else
                            delta_theta_WN = 55
                        End If
                    Else
                        If n = 0 Then
                            delta_theta_WN = 55
                        Else
                            delta_theta_WN = 50
                        End If

                    End If

                    theta_w_A_WN_50 = 55
                    'Eingabe theta_w_A_WM_50 = 45 Fehlt
                    'Annahme theta_w_A_WN_50 = theta_w_A_WM_50

                    For D = 1 To 12
                        If m = 1 Then
                            ' With the factor at 1, the month's heat output is the column-3 heat;
                            ' for January this is 9.1 + (10.3 − 9.1) / 5 × (−0.5) = 8.98.
                            A_WM_theta_e_WN_Vorlauf(D) = A_WN_theta_e_WN_Vorlauf(D) + (A_WN_theta_e_WN_Ruecklauf(D) - A_WN_theta_e_WN_Vorlauf(D)) / 10 * (Math_Min(delta_theta_WN, theta_w_A_WN_50) - 45)
                            A_WM_theta_e_WN_Ruecklauf(D) = B_WN_theta_e_WN_Vorlauf(D) + (B_WN_theta_e_WN_Ruecklauf(D) - B_WN_theta_e_WN_Vorlauf(D)) / 10 * (Math_Min(delta_theta_WN, theta_w_A_WN_50) - 45)
                            C_G_WM_theta_e_WN_Vorlauf(D) = A_WM_theta_e_WN_Vorlauf(D) / A_WM_theta_e_WN_Ruecklauf(D)
                        Else
                            A_WM_theta_e_WN_Vorlauf(D) = 0
                            A_WM_theta_e_WN_Ruecklauf(D) = 0
                            C_G_WM_theta_e_WN_Vorlauf(D) = 0
                        End If
                        C_G_WM_theta_e_WN_Ruecklauf(D) = C_G_WM_theta_e_WN_Vorlauf(D)
                        A_WM_theta_e_WP_Vorlauf(D) = A_WM_theta_e_WN_Vorlauf(D)
                        A_WM_theta_e_WP_Ruecklauf(D) = A_WM_theta_e_WN_Ruecklauf(D)
                        C_G_WM_theta_e_WN_Ruecklauf_korr(D) = C_G_WM_theta_e_WN_Ruecklauf(D)
                        C_G_WN_theta_e_WN_Ruecklauf_korr(D) = A_WM_theta_e_WP_Vorlauf(D)
                        C_G_WM_theta_e_WP_Ruecklauf_korr(D) = A_WM_theta_e_WP_Ruecklauf(D)

                        Select Case l
                            Case 0, 1
                                ' Direct share as before: 10 % of demand with n = 0, otherwise 0,
                                ' and 0 for operating modes other than 0 and 1.
                                Q_P_WN_theta_e_WN_anteilig(D) = Q_w_outg__mit_Solarabzug_Ja(D) * (delta_theta_WN - theta_w_A_WN_50) / (delta_theta_WN - 10)
                            Case Else
                                Q_P_WN_theta_e_WN_anteilig(D) = 0
                        End Select

                        ' Hours budget as in the other types: 20 per day, so a 28-day month gives
                        ' 560.
                        delta_theta_B_WN(D) = (1 - t_tab9(D) / t_we(D) / 24) * t_we(D) * t_h_max

                        If o = 0 Then

                            Q_w_Bi_P_WN_theta_e_WN_anteilig(D) = 0

                        Else
                            'Abweichung C_G_WM_theta_e_WN_Ruecklauf durch C_G_WM_theta_e_WN_Ruecklauf_korr angefügt
                            Q_w_Bi_P_WN_theta_e_WN_anteilig(D) = (Q_w_outg__mit_Solarabzug_Ja(D) - Q_P_WN_theta_e_WN_anteilig(D)) / C_G_WM_theta_e_WN_Ruecklauf_korr(D)

                        End If
                        If delta_theta_B_WN(D) >= Q_w_Bi_P_WN_theta_e_WN_anteilig(D) Then

                            Q_w_gen_l_WN_theta_e_WN_anteilig(D) = Q_w_Bi_P_WN_theta_e_WN_anteilig(D)

                        Else
                            Q_w_gen_l_WN_theta_e_WN_anteilig(D) = Math_Max(0, (Q_w_outg__mit_Solarabzug_Ja(D) - Q_P_WN_theta_e_WN_anteilig(D) - A_WM_theta_e_WP_Vorlauf(D) * delta_theta_B_WN(D)) / (C_G_WN_theta_e_WN_Ruecklauf_korr(D) - A_WM_theta_e_WP_Vorlauf(D)))

                        End If
                        If l = 1 Then
                            ' Pump hours are the remaining demand over the heat output, capped at
                            ' the hours budget. For example, 3000 − 300 = 2700 over 8.98 is about
                            ' 301 hours.
                            Q_w_gen_l_WN_theta_e_WP_anteilig(D) = Math_Min((Q_w_outg__mit_Solarabzug_Ja(D) - Q_P_WN_theta_e_WN_anteilig(D) - C_G_WN_theta_e_WN_Ruecklauf_korr(D) * Q_w_gen_l_WN_theta_e_WN_anteilig(D)) / A_WM_theta_e_WP_Vorlauf(D), delta_theta_B_WN(D))

                        Else
                            Q_w_gen_l_WN_theta_e_WP_anteilig(D) = 0
                        End If

                        Select Case l
                            ' Backup takes what remains after the direct share and the pump heat.
                            ' With 301 hours at 8.98 almost nothing remains, so the floor at 0
                            ' matters for rounding.
                            Case 0, 1
                                'Abweichung 81b Anl 1 zu Excel umgesetzt Q_w_gen_l_WN_anteilig_CP_P_Bi (geheilte Version)
                                Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(D) = Math_Max(0, Q_w_outg__mit_Solarabzug_Ja(D) - Q_P_WN_theta_e_WN_anteilig(D) - A_WM_theta_e_WP_Vorlauf(D) * Q_w_gen_l_WN_theta_e_WP_anteilig(D) - C_G_WN_theta_e_WN_Ruecklauf_korr(D) * Q_w_Bi_P_WN_theta_e_WN_anteilig(D))
                            Case Else
                                Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(D) = 0
                        End Select
                        ' Fraction not covered by the pump. It is NaN in a month with 0 clamped
                        ' demand, as in the other types.
                        xi_Bi_j(D) = (Q_P_WN_theta_e_WN_anteilig(D) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(D)) / Q_w_outg__mit_Solarabzug_Ja(D)
                        Q_w_gen_l_G_j_WN_theta_e_WN_anteilig(D) = (1 - xi_Bi_j(D)) * Q_w_outg__mit_Solarabzug_Ja(D)
                        ' With 2700 pump heat and a month coefficient of 3.2, the pump's final
                        ' energy is about 844.
                        Q_w_gen_l_G_j_WN_theta_e_WP_modif(D) = A_WM_theta_e_WP_Vorlauf(D) * Q_w_gen_l_WN_theta_e_WP_anteilig(D) / C_G_WM_theta_e_WN_Ruecklauf(D)
                    Next

                    ' Same auxiliary-energy rule as types 126 and 127: power from Q_N_WP times
                    ' pump hours, divided by 1000.
                    Prüftemperatur_Di = 40  'in Tabelle 13 zu entnehmen
                    Volumenstrom_Di_lpm = Q_N_WP / 3.45 '3,45 wird vom Programmablauf im Blatt 2 für A35/W18 ermittelt; hinter der 2 findet man eine tabelle mit temperaturspreizungen , die angenommen werden
                    rho_Nutzwasser = 0.3    'in Tabelle 13 zu entnehmen
                    Volumenstrom_Di_W = Prüftemperatur_Di * Volumenstrom_Di_lpm / (rho_Nutzwasser * 3.6)
                    t_wirk = 0 'in Tabelle 13 zu entnehmen
                    For D = 1 To 12
                        ' For example, 107.4 × 301 / 1000 ≈ 32.3 per month, floored at 0.
                        Wirkungsgrade_Di_Bi_dast(D) = Math_Max((Volumenstrom_Di_W * Q_w_gen_l_WN_theta_e_WP_anteilig(D) + t_wirk * Q_w_gen_l_WN_theta_e_WP_anteilig(D)) * 0.001, 0)
                    Next
                ' Types 129 and 130 compute nothing, so every monthly array stays 0 and the
                ' results written below are 0 apart from the annual ratio.
                Case 129
                Case 130
            End Select

            ' Results go to the records of the profile given by Nutzung, and only one profile is
            ' written per call.
            If Nutzung = VarNutzung.Nutz Then
                ' Generator heat and generator loss are replaced by the record returned from
                ' Nullnummer(0). In this method the generator's effect is expressed through
                ' Q_w_f_BW and Q_w_g_aux instead.
                .Q_w_g_Normal = Nullnummer(0)
                .Q_w_g_l_Normal = Nullnummer(0)
                ' Monthly auxiliary energy comes from Wirkungsgrade_Di_Bi_dast, which only types
                ' 126 to 128 fill.
                .Q_w_g_aux_Normal.Januar = Wirkungsgrade_Di_Bi_dast(1)
                .Q_w_g_aux_Normal.Februar = Wirkungsgrade_Di_Bi_dast(2)
                .Q_w_g_aux_Normal.Maerz = Wirkungsgrade_Di_Bi_dast(3)
                .Q_w_g_aux_Normal.April = Wirkungsgrade_Di_Bi_dast(4)
                .Q_w_g_aux_Normal.Mai = Wirkungsgrade_Di_Bi_dast(5)
                .Q_w_g_aux_Normal.Juni = Wirkungsgrade_Di_Bi_dast(6)
                .Q_w_g_aux_Normal.Juli = Wirkungsgrade_Di_Bi_dast(7)
                .Q_w_g_aux_Normal.August = Wirkungsgrade_Di_Bi_dast(8)
                .Q_w_g_aux_Normal.September = Wirkungsgrade_Di_Bi_dast(9)
                .Q_w_g_aux_Normal.Oktober = Wirkungsgrade_Di_Bi_dast(10)
                .Q_w_g_aux_Normal.November = Wirkungsgrade_Di_Bi_dast(11)
                .Q_w_g_aux_Normal.Dezember = Wirkungsgrade_Di_Bi_dast(12)
                ' Jahr is set by Jahressumme over the months just written, and it is set before
                ' the annual ratio reads the record.
                .Q_w_g_aux_Normal.Jahr = Jahressumme(.Q_w_g_aux_Normal)

                ' Final energy per month is the pump input Q_w_gen_l_G_j_WN_theta_e_WP_modif plus
                ' the direct share Q_P_WN_theta_e_WN_anteilig plus the backup share
                ' Q_w_gen_l_Bi_WN_theta_e_WN_anteilig.
                .Q_w_f_BW_Normal.Januar = Q_w_gen_l_G_j_WN_theta_e_WP_modif(1) + Q_P_WN_theta_e_WN_anteilig(1) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(1)
                .Q_w_f_BW_Normal.Februar = Q_w_gen_l_G_j_WN_theta_e_WP_modif(2) + Q_P_WN_theta_e_WN_anteilig(2) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(2)
                .Q_w_f_BW_Normal.Maerz = Q_w_gen_l_G_j_WN_theta_e_WP_modif(3) + Q_P_WN_theta_e_WN_anteilig(3) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(3)
                .Q_w_f_BW_Normal.April = Q_w_gen_l_G_j_WN_theta_e_WP_modif(4) + Q_P_WN_theta_e_WN_anteilig(4) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(4)
                .Q_w_f_BW_Normal.Mai = Q_w_gen_l_G_j_WN_theta_e_WP_modif(5) + Q_P_WN_theta_e_WN_anteilig(5) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(5)
                .Q_w_f_BW_Normal.Juni = Q_w_gen_l_G_j_WN_theta_e_WP_modif(6) + Q_P_WN_theta_e_WN_anteilig(6) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(6)
                .Q_w_f_BW_Normal.Juli = Q_w_gen_l_G_j_WN_theta_e_WP_modif(7) + Q_P_WN_theta_e_WN_anteilig(7) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(7)
                .Q_w_f_BW_Normal.August = Q_w_gen_l_G_j_WN_theta_e_WP_modif(8) + Q_P_WN_theta_e_WN_anteilig(8) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(8)
                .Q_w_f_BW_Normal.September = Q_w_gen_l_G_j_WN_theta_e_WP_modif(9) + Q_P_WN_theta_e_WN_anteilig(9) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(9)
                .Q_w_f_BW_Normal.Oktober = Q_w_gen_l_G_j_WN_theta_e_WP_modif(10) + Q_P_WN_theta_e_WN_anteilig(10) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(10)
                .Q_w_f_BW_Normal.November = Q_w_gen_l_G_j_WN_theta_e_WP_modif(11) + Q_P_WN_theta_e_WN_anteilig(11) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(11)
                .Q_w_f_BW_Normal.Dezember = Q_w_gen_l_G_j_WN_theta_e_WP_modif(12) + Q_P_WN_theta_e_WN_anteilig(12) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(12)
                ' Jahr of the final energy is likewise refreshed before the ratio uses it.
                .Q_w_f_BW_Normal.Jahr = Jahressumme(.Q_w_f_BW_Normal)

                ' The sng record receives the monthly pump hours from the capped pump-hours
                ' formula, for example 620 in a capped 31-day month.
                .t_w_gen_op_sng_Normal.Januar = Q_w_gen_l_WN_theta_e_WP_anteilig(1)
                .t_w_gen_op_sng_Normal.Februar = Q_w_gen_l_WN_theta_e_WP_anteilig(2)
                .t_w_gen_op_sng_Normal.Maerz = Q_w_gen_l_WN_theta_e_WP_anteilig(3)
                .t_w_gen_op_sng_Normal.April = Q_w_gen_l_WN_theta_e_WP_anteilig(4)
                .t_w_gen_op_sng_Normal.Mai = Q_w_gen_l_WN_theta_e_WP_anteilig(5)
                .t_w_gen_op_sng_Normal.Juni = Q_w_gen_l_WN_theta_e_WP_anteilig(6)
                .t_w_gen_op_sng_Normal.Juli = Q_w_gen_l_WN_theta_e_WP_anteilig(7)
                .t_w_gen_op_sng_Normal.August = Q_w_gen_l_WN_theta_e_WP_anteilig(8)
                .t_w_gen_op_sng_Normal.September = Q_w_gen_l_WN_theta_e_WP_anteilig(9)
                .t_w_gen_op_sng_Normal.Oktober = Q_w_gen_l_WN_theta_e_WP_anteilig(10)
                .t_w_gen_op_sng_Normal.November = Q_w_gen_l_WN_theta_e_WP_anteilig(11)
                .t_w_gen_op_sng_Normal.Dezember = Q_w_gen_l_WN_theta_e_WP_anteilig(12)

                ' The combi record receives the combined hours. With o fixed to 0, these are 0 in
                ' every month.
                .t_w_gen_op_combi_Normal.Januar = Q_w_gen_l_WN_theta_e_WN_anteilig(1)
                .t_w_gen_op_combi_Normal.Februar = Q_w_gen_l_WN_theta_e_WN_anteilig(2)
                .t_w_gen_op_combi_Normal.Maerz = Q_w_gen_l_WN_theta_e_WN_anteilig(3)
                .t_w_gen_op_combi_Normal.April = Q_w_gen_l_WN_theta_e_WN_anteilig(4)
                .t_w_gen_op_combi_Normal.Mai = Q_w_gen_l_WN_theta_e_WN_anteilig(5)
                .t_w_gen_op_combi_Normal.Juni = Q_w_gen_l_WN_theta_e_WN_anteilig(6)
                .t_w_gen_op_combi_Normal.Juli = Q_w_gen_l_WN_theta_e_WN_anteilig(7)
                .t_w_gen_op_combi_Normal.August = Q_w_gen_l_WN_theta_e_WN_anteilig(8)
                .t_w_gen_op_combi_Normal.September = Q_w_gen_l_WN_theta_e_WN_anteilig(9)
                .t_w_gen_op_combi_Normal.Oktober = Q_w_gen_l_WN_theta_e_WN_anteilig(10)
                .t_w_gen_op_combi_Normal.November = Q_w_gen_l_WN_theta_e_WN_anteilig(11)
                .t_w_gen_op_combi_Normal.Dezember = Q_w_gen_l_WN_theta_e_WN_anteilig(12)

                ' Annual ratio = demand / (auxiliary + final energy). For example, 30000 / (400 +
                ' 12000) ≈ 2.42. If both sums are 0, the Single division gives Infinity, or NaN
                ' when the demand is 0 too.
                .Q_w_Arbeitszahl_Normal.Jahr = Jahressumme(.Q_w_outg_mit_Solarabzug_Normal) / (Jahressumme(.Q_w_g_aux_Normal) + Jahressumme(.Q_w_f_BW_Normal))

            ElseIf Nutzung = VarNutzung.WE Then
                ' The WE branch mirrors the Nutz branch field for field and reads the same monthly
                ' arrays, so the same case rules apply.
                .Q_w_g_WE = Nullnummer(0)
                .Q_w_g_l_WE = Nullnummer(0)
                .Q_w_g_aux_WE.Januar = Wirkungsgrade_Di_Bi_dast(1)
                .Q_w_g_aux_WE.Februar = Wirkungsgrade_Di_Bi_dast(2)
                .Q_w_g_aux_WE.Maerz = Wirkungsgrade_Di_Bi_dast(3)
                .Q_w_g_aux_WE.April = Wirkungsgrade_Di_Bi_dast(4)
                .Q_w_g_aux_WE.Mai = Wirkungsgrade_Di_Bi_dast(5)
                .Q_w_g_aux_WE.Juni = Wirkungsgrade_Di_Bi_dast(6)
                .Q_w_g_aux_WE.Juli = Wirkungsgrade_Di_Bi_dast(7)
                .Q_w_g_aux_WE.August = Wirkungsgrade_Di_Bi_dast(8)
                .Q_w_g_aux_WE.September = Wirkungsgrade_Di_Bi_dast(9)
                .Q_w_g_aux_WE.Oktober = Wirkungsgrade_Di_Bi_dast(10)
                .Q_w_g_aux_WE.November = Wirkungsgrade_Di_Bi_dast(11)
                .Q_w_g_aux_WE.Dezember = Wirkungsgrade_Di_Bi_dast(12)
                .Q_w_g_aux_WE.Jahr = Jahressumme(.Q_w_g_aux_WE)

                ' Monthly final energy for WE uses the same three-term sum as the Nutz profile.
                .Q_w_f_BW_WE.Januar = Q_w_gen_l_G_j_WN_theta_e_WP_modif(1) + Q_P_WN_theta_e_WN_anteilig(1) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(1)
                .Q_w_f_BW_WE.Februar = Q_w_gen_l_G_j_WN_theta_e_WP_modif(2) + Q_P_WN_theta_e_WN_anteilig(2) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(2)
                .Q_w_f_BW_WE.Maerz = Q_w_gen_l_G_j_WN_theta_e_WP_modif(3) + Q_P_WN_theta_e_WN_anteilig(3) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(3)
                .Q_w_f_BW_WE.April = Q_w_gen_l_G_j_WN_theta_e_WP_modif(4) + Q_P_WN_theta_e_WN_anteilig(4) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(4)
                .Q_w_f_BW_WE.Mai = Q_w_gen_l_G_j_WN_theta_e_WP_modif(5) + Q_P_WN_theta_e_WN_anteilig(5) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(5)
                .Q_w_f_BW_WE.Juni = Q_w_gen_l_G_j_WN_theta_e_WP_modif(6) + Q_P_WN_theta_e_WN_anteilig(6) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(6)
                .Q_w_f_BW_WE.Juli = Q_w_gen_l_G_j_WN_theta_e_WP_modif(7) + Q_P_WN_theta_e_WN_anteilig(7) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(7)
                .Q_w_f_BW_WE.August = Q_w_gen_l_G_j_WN_theta_e_WP_modif(8) + Q_P_WN_theta_e_WN_anteilig(8) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(8)
                .Q_w_f_BW_WE.September = Q_w_gen_l_G_j_WN_theta_e_WP_modif(9) + Q_P_WN_theta_e_WN_anteilig(9) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(9)
                .Q_w_f_BW_WE.Oktober = Q_w_gen_l_G_j_WN_theta_e_WP_modif(10) + Q_P_WN_theta_e_WN_anteilig(10) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(10)
                .Q_w_f_BW_WE.November = Q_w_gen_l_G_j_WN_theta_e_WP_modif(11) + Q_P_WN_theta_e_WN_anteilig(11) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(11)
                .Q_w_f_BW_WE.Dezember = Q_w_gen_l_G_j_WN_theta_e_WP_modif(12) + Q_P_WN_theta_e_WN_anteilig(12) + Q_w_gen_l_Bi_WN_theta_e_WN_anteilig(12)
                ' Jahr is refreshed before the WE ratio reads it.
                .Q_w_f_BW_WE.Jahr = Jahressumme(.Q_w_f_BW_WE)

                ' Pump hours per month for WE, capped at the month's hours budget.
                .t_w_gen_op_sng_WE.Januar = Q_w_gen_l_WN_theta_e_WP_anteilig(1)
                .t_w_gen_op_sng_WE.Februar = Q_w_gen_l_WN_theta_e_WP_anteilig(2)
                .t_w_gen_op_sng_WE.Maerz = Q_w_gen_l_WN_theta_e_WP_anteilig(3)
                .t_w_gen_op_sng_WE.April = Q_w_gen_l_WN_theta_e_WP_anteilig(4)
                .t_w_gen_op_sng_WE.Mai = Q_w_gen_l_WN_theta_e_WP_anteilig(5)
                .t_w_gen_op_sng_WE.Juni = Q_w_gen_l_WN_theta_e_WP_anteilig(6)
                .t_w_gen_op_sng_WE.Juli = Q_w_gen_l_WN_theta_e_WP_anteilig(7)
                .t_w_gen_op_sng_WE.August = Q_w_gen_l_WN_theta_e_WP_anteilig(8)
                .t_w_gen_op_sng_WE.September = Q_w_gen_l_WN_theta_e_WP_anteilig(9)
                .t_w_gen_op_sng_WE.Oktober = Q_w_gen_l_WN_theta_e_WP_anteilig(10)
                .t_w_gen_op_sng_WE.November = Q_w_gen_l_WN_theta_e_WP_anteilig(11)
                .t_w_gen_op_sng_WE.Dezember = Q_w_gen_l_WN_theta_e_WP_anteilig(12)

                ' Combined hours for WE, which stay 0 while o is 0.
                .t_w_gen_op_combi_WE.Januar = Q_w_gen_l_WN_theta_e_WN_anteilig(1)
                .t_w_gen_op_combi_WE.Februar = Q_w_gen_l_WN_theta_e_WN_anteilig(2)
                .t_w_gen_op_combi_WE.Maerz = Q_w_gen_l_WN_theta_e_WN_anteilig(3)
                .t_w_gen_op_combi_WE.April = Q_w_gen_l_WN_theta_e_WN_anteilig(4)
                .t_w_gen_op_combi_WE.Mai = Q_w_gen_l_WN_theta_e_WN_anteilig(5)
                .t_w_gen_op_combi_WE.Juni = Q_w_gen_l_WN_theta_e_WN_anteilig(6)
                .t_w_gen_op_combi_WE.Juli = Q_w_gen_l_WN_theta_e_WN_anteilig(7)
                .t_w_gen_op_combi_WE.August = Q_w_gen_l_WN_theta_e_WN_anteilig(8)
                .t_w_gen_op_combi_WE.September = Q_w_gen_l_WN_theta_e_WN_anteilig(9)
                .t_w_gen_op_combi_WE.Oktober = Q_w_gen_l_WN_theta_e_WN_anteilig(10)
                .t_w_gen_op_combi_WE.November = Q_w_gen_l_WN_theta_e_WN_anteilig(11)
                .t_w_gen_op_combi_WE.Dezember = Q_w_gen_l_WN_theta_e_WN_anteilig(12)

                ' Same ratio as for Nutz, built from the WE records. It gives Infinity or NaN when
                ' no final or auxiliary energy was computed.
                .Q_w_Arbeitszahl_WE.Jahr = Jahressumme(.Q_w_outg_mit_Solarabzug_WE) / (Jahressumme(.Q_w_g_aux_WE) + Jahressumme(.Q_w_f_BW_WE))
            End If
            End With

        Catch ex As Exception
            ' The message shows the exception text and stack trace. The method then returns
            ' normally, so the caller cannot tell from the return that the results are incomplete.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

#End Region

End Class
