Imports System.Math, DLL_Structure.Class_Structure

Partial Public Class Class_18599_5_2014

#Region "Neue Berechnung (U-Datum)"

#Region "Berechnung Heizung Waermepumpen"

    ''' <summary>
    ''' Neu (U-Datum)
    ''' </summary>
    ''' <remarks></remarks>
    Sub Berechnung_Heizung_Waermepumpe(ByVal Nutzung As VarNutzung)

        ' Computes the heat-pump generator for one zone and one use, Nutz or WE. It splits each
        ' month's generator heat into bands and assigns hours and power to the heat pump and the
        ' backup heater. It then writes monthly delivered energy, monthly auxiliary energy and the
        ' annual performance factor into DLL_Zone_Ergebnisse. Everything runs inside one Try, so a
        ' failure at any step ends the whole calculation.
        Try

            'Ergebnisse
            With DLL_Zone_Ergebnisse

#Region "Übergabe Daten"


                ' Month arrays are declared with bound 12, giving indexes 0 to 12. Months use 1 to
                ' 12, and index 0 is either unused or holds the annual value.
                Dim Normal_f_b_Anteil(12) As Single
                ' Filled from t_w_100 for months 1 to 12. Only heating type 1 reads it, as that
                ' month's Q_w_m, which is then split over the bands with the same shares as the
                ' heating heat.
                Dim t_w_100_m(12) As Single
                ' Receives the generator-space temperature of each month from v_i_Erzeuger. That
                ' is either the use-specific series or the unheated-space series, depending on
                ' where the generator stands.
                Dim Nm_Ta(12) As Single
                ' Filled from the radiator series V_HK_m_g for months 1 to 12. Index 0 is never
                ' written here and stays 0.
                Dim Nm_t_v_Mon_Nm(12) As Single
                ' The "r" array is filled from the Vorlauf series V_VL_m_g, so it holds the
                ' monthly flow temperature. Every interpolation over the points 35, 45 and 55
                ' reads it, and f_theta_VL compares it with the 55 cap.
                Dim Nm_t_r_Mon_Nm(12) As Single
                ' The "s" array is filled from the Rücklauf series V_RL_m_g and holds the monthly
                ' return temperature. It enters only the flow-return spread in the denominator of
                ' f_theta_VL, so a change here affects only that factor.
                Dim Nm_t_s_Mon_Nm(12) As Single

                'Nominelle Wärmeleistung
                Dim Eingabe_q_H_max As Single = DLL_Zone.Q_h_max.Januar / 1000

                'Innentemperatur und Außentemperatur
                Dim Eingabe_theta_i As Single = 20
                ' With theta_i at 20, this gives the 32-degree span used when theta_HG is derived
                ' from beta.
                Dim Eingabe_theta_e_min As Single = -12

                ' Generator heat per month sits at indexes 1 to 12 and the annual total at index
                ' 0. The bands split the monthly values, and the same array is the numerator of
                ' both the monthly and the annual factor. Changing its contents therefore changes
                ' band heat and factors together.
                Dim Monatsausgabe_HW(12) As Single

                'Wärmepumpencharakteristika
                Dim Eingabe_WP_Art_der_Beheizung As Integer = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Art_Beheizung
                ' Read as a code, not as a temperature. Types 125, 126 and 127 match it against 0,
                ' 10, 12 and 15, while type 128 matches 0, 1, 2 and 3. The same stored number can
                ' therefore give a different heating limit depending on the generator type.
                Dim Eingabe_WP_Heizgrenztemperatur As Integer = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Heizgrenztemperatur
                ' Only the beta-based heating-limit code sets this. Every other code leaves it at
                ' its initial 0, and it is then not read.
                Dim Normal_f_Beta_h As Single
                ' This heating limit goes to every degree-hour and hour-count call below. It must
                ' be set before the band loops start, because each month of those loops reads it.
                Dim Eingabe_WP_theta_HG As Single
                ' These four distribution settings are passed unchanged to Function_f_Pint,
                ' together with each band's run-time share. They influence the result only through
                ' the part-load factor that scales the COP.
                Dim Eingabe_WP_Warmeverteilsystem As Integer = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Warmeverteilsystem
                Dim Eingabe_WP_Wassergehalt As Integer = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Wassergehalt
                Dim Eingabe_WP_Eigenschaften_Flaechenheizung As Integer = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Eigenschaften_Flaechenheizung
                Dim Eingabe_WP_Verlegeabstand As Integer = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Verlegeabstand

                ' Monthly total degree hours from Function_WP_HDH_t. It divides the band shares
                ' and h_hp_1, which is why both are guarded against a month whose total is 0.
                Dim Normal_E_H_Soll_m(12) As Single
                Dim Normal_E_H_Soll_m_gt(12) As Single
                Dim Normal_E_H_Soll_m_gF(12) As Single
                Dim Normal_E_H_Soll_m_gttr(12) As Single
                Dim Normal_E_H_Soll_m_lt(12) As Single
                Dim Normal_E_H_Soll_m_lF(12) As Single
                Dim Normal_E_H_Soll_m_ltr(12) As Single
                ' Band shares of the month total for bands 1, 2 and 3. The same shares later split
                ' the hot-water and backup values, so a change here moves heating heat, hot water
                ' and backup demand together.
                Dim Normal_zeta_e_t(12) As Single
                Dim Normal_zeta_e_F(12) As Single
                Dim Normal_zeta_e_tr(12) As Single
                ' Sum of the three band heats. It multiplies h_hp_1 in the band-1 reduction, so
                ' band 1 is cut by a share of the whole month's heat rather than of its own heat.
                Dim Normal_Q_h_g_m(12) As Single
                Dim Normal_Q_h_gt(12) As Single
                Dim Normal_Q_h_gF(12) As Single
                Dim Normal_Q_h_gtr(12) As Single
                ' Degree-hour value at the bivalence temperature. It is the numerator of h_hp_1 in
                ' modes 1 to 3.
                Dim Normal_E_120_h(12) As Single
                ' Hours counted at the bivalence temperature (HO) and at the shutoff temperature
                ' (A). Modes 2 and 3 use them inside h_hp_1. In mode 1, band 1's hour count loses
                ' the HO hours in the main loop.
                Dim Normal_n_hours_HO(12) As Single
                Dim Normal_n_hours_A(12) As Single
                ' Monthly share of heat taken away from the heat pump in band 1. The same share
                ' also sets band 1's floor for remaining heat near the end of the main loop.
                Dim Normal_h_hp_1(12) As Single
                ' Heat handed to the heat pump per band. Only band 1 can differ from its band's
                ' generator heat; bands 2 and 3 are plain copies.
                Dim Normal_Q_hp_Tr(12) As Single
                Dim Normal_Q_hp_gF(12) As Single
                Dim Normal_Q_hp_gtr(12) As Single
                Dim Normal_Q_hp_m(12) As Single

                'Bivalenzpunkt
                Dim Eingabe_WP_Bivalenztemperatur As Single = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Bivalenztemperatur

                'Abschaltzeiten EVU
                Dim Eingabe_WP_Abschalttemperatur As Single = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Abschalttemperatur
                ' Read as hours per day. Each month's shutoff hours are this value times the
                ' month's days, so 2 in a 30-day month gives 60.
                Dim Eingabe_WP_EVU_Abschaltzeit As Single = DLL_Zone.Heizung(DLL_Anlagennummer).WP_EVU_Abschaltzeit

                ' This acts as the backup heater's power: t_HS_max divides band heat by it and
                ' Q_HS multiplies backup hours by it. It must not be 0.
                Dim Eingabe_WP_t_uebertemperatur As Single = 4
                ' Backup electricity is backup heat divided by this ratio. At 0 the guards below
                ' set W_HS to 0 instead of dividing.
                Dim Eingabe_WP_epsilon_HS As Single = 3.5

                'Wärmepumpen-Betriebsmodus
                Dim Eingabe_WP_Betriebsmodus As Integer = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Betriebsmodus

                'Wärmepumpenbaujahr
                Dim Eingabe_WP_Baujahr As Integer = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Baujahr

                ' Source temperature per month. Only types 126, 127 and 128 set it; type 125
                ' leaves it at 0 and never reads it, because its factors depend on flow
                ' temperature alone.
                Dim WP_theta_Quelle_m(12) As Single
                ' Arrays with bound 3 hold the three interpolation points at indexes 1 to 3; index
                ' 0 is not used.
                Dim Normal_f_N_BB(3) As Single
                ' Power-factor rows. Type 125 reads each row over the flow temperature, one row
                ' per band. Types 126 to 128 first read all three rows at the source temperature
                ' and then use the three results as the 35, 45 and 55 flow points.
                Dim WE_f_N_BB(3) As Single
                Dim WE_f_N_BB_2(3) As Single
                Dim Normal_f_N_BB_theta(3) As Single
                Dim WE_f_N_BB_theta(3) As Single
                Dim WE_f_N_BB_theta_2(3) As Single
                ' Scratch values of the first interpolation stage in types 126 to 128. Each month
                ' overwrites them before the second stage reads them, so no month carries values
                ' into the next.
                Dim f_N_BB_Quelle(3) As Single
                Dim f_N_BB_theta_Quelle(3) As Single
                ' Interpolated power factors per month. Multiplied by Q_N, they give the Phi
                ' arrays that bound the heat-pump power.
                Dim Normal_f_N_BB_m(12) As Single
                Dim WE_f_N_BB_m(12) As Single
                Dim WE_f_N_BB_m_2(12) As Single
                Dim Normal_f_N_BB_theta_m(12) As Single
                Dim WE_f_N_BB_theta_m(12) As Single
                Dim WE_f_N_BB_theta_m_2(12) As Single
                ' COP counterparts of the scratch arrays above. They are filled and consumed
                ' within the same month.
                Dim f_N_K_Quelle(3) As Single
                Dim f_N_BT_Quelle(3) As Single
                ' COP rows. In type 125, f_N_BB serves band 1, the _90 row band 2 and the _55 row
                ' band 3. In types 126 to 128 they are the three rows of the first stage, read at
                ' the source temperature.
                Dim f_N_BB(3) As Single
                Dim WE_f_N_BB_90(3) As Single
                Dim WE_f_N_BB_55(3) As Single
                Dim f_N_BB_theta(3) As Single
                Dim WE_f_N_BB_theta_90(3) As Single
                Dim WE_f_N_BB_theta_55(3) As Single
                ' Switch-on value passed to Function_Interpolieren_Tabelle_34. The year-class COP
                ' switch sets it to 10, or to 5 for class 3, and an unlisted class leaves it at 0.
                Dim Normal_t_WPB_zuschaltung As Single
                ' Interpolated COP factors per month, before the heating-surface factor is
                ' applied.
                Dim Normal_f_N_K_m(12) As Single
                Dim WE_f_N_K_m_90(12) As Single
                Dim WE_f_N_K_m_55(12) As Single
                Dim Normal_f_N_BT_m(12) As Single
                Dim WE_f_N_BT_m_90(12) As Single
                Dim WE_f_N_BT_m_55(12) As Single
                ' WP_Q_VA_ges and WP_f_K_hz_70_110 are inputs to
                ' Function_Interpolieren_Tabelle_34. Its result, Normal_f_K_hz_70_110_mon, is a
                ' single number that scales the COP of every month.
                Dim WP_Q_VA_ges, WP_f_K_hz_70_110, Normal_f_K_hz_70_110_mon As Single
                ' COP per month and band after scaling by the heating-surface factor. For each
                ' band, the K value and the BT value are the two ends of the linear COP line over
                ' power.
                Dim Normal_epsilon_K_m(12) As Single
                Dim WE_epsilon_K_m_90(12) As Single
                Dim WE_epsilon_K_m_55(12) As Single
                Dim Normal_epsilon_BT_m(12) As Single
                Dim WE_epsilon_BT_m_90(12) As Single
                Dim WE_epsilon_BT_m_55(12) As Single
                ' Heat-pump power per month and band. The K value is the lower bound and the BT
                ' value the upper bound when Phi_WP is chosen.
                Dim Normal_Phi_K_m(12) As Single
                Dim WE_Phi_K_m(12) As Single
                Dim WE_Phi_K_m_2(12) As Single
                Dim Normal_Phi_BT_m(12) As Single
                Dim WE_Phi_BT_m(12) As Single
                Dim WE_Phi_BT_m_2(12) As Single
                ' Flow-temperature cap for the heat pump. Each type sets it to 55 before its
                ' monthly loop.
                Dim WP_theta_VL_max As Single
                ' Share of band heat the heat pump can carry under the flow cap. It scales every
                ' band heat before any hours or power are derived from it, so Q_WP and the hour
                ' limits all shrink with it.
                Dim f_theta_VL_m(12) As Single
                ' Hours each limit would need for the band's heat. BT and K divide by their
                ' powers; HS divides by the fixed backup power.
                Dim t_BT_max_1(12) As Single
                Dim t_BT_max_2(12) As Single
                Dim t_BT_max_3(12) As Single
                Dim t_K_max_1(12) As Single
                Dim t_K_max_2(12) As Single
                Dim t_K_max_3(12) As Single
                Dim t_HS_max_1(12) As Single
                Dim t_HS_max_2(12) As Single
                Dim t_HS_max_3(12) As Single
                ' Hour counts from Function_WP_n_hours. Index 0 is the month's base and indexes 1
                ' to 3 belong to the three bands.
                Dim n_hours_0(12) As Single
                Dim n_hours_1(12) As Single
                Dim n_hours_2(12) As Single
                Dim n_hours_3(12) As Single
                ' Calendar hours (days × 24) and shutoff hours (days × daily shutoff) per month.
                Dim t_Monat(12) As Single
                Dim t_EVU(12) As Single
                ' Hours available per band after the shutoff hours are removed. Every hour limit
                ' is capped by them, and they decide which branch picks the heat-pump hours.
                Dim t_verf_1(12) As Single
                Dim t_verf_2(12) As Single
                Dim t_verf_3(12) As Single
                ' Hour limits after capping by the available hours.
                Dim t_BT_1(12) As Single
                Dim t_BT_2(12) As Single
                Dim t_BT_3(12) As Single
                Dim t_K_1(12) As Single
                Dim t_K_2(12) As Single
                Dim t_K_3(12) As Single
                Dim t_HS_1(12) As Single
                Dim t_HS_2(12) As Single
                Dim t_HS_3(12) As Single
                ' Hot-water term per month and band. It is added to and subtracted from hour
                ' values, so it enters the hour balance as hours.
                Dim Q_w_m(12) As Single
                Dim Q_w_1(12) As Single
                Dim Q_w_2(12) As Single
                Dim Q_w_3(12) As Single
                Dim Q_zus_m(12) As Single
                Dim Q_zus_1(12) As Single
                Dim Q_zus_2(12) As Single
                Dim Q_zus_3(12) As Single
                ' Backup hours per band. t_ges, Q_HS and f_zus all build on them, so they reach
                ' power, backup heat and the backup share.
                Dim t_zus_1(12) As Single
                Dim t_zus_2(12) As Single
                Dim t_zus_3(12) As Single
                ' Hour limits and hot-water terms after backup hours are taken out. With t_zus at
                ' 0 they equal the unreduced values.
                Dim t_K_red_1(12) As Single
                Dim t_K_red_2(12) As Single
                Dim t_K_red_3(12) As Single
                Dim t_BT_red_1(12) As Single
                Dim t_BT_red_2(12) As Single
                Dim t_BT_red_3(12) As Single
                Dim Q_w_red_1(12) As Single
                Dim Q_w_red_2(12) As Single
                Dim Q_w_red_3(12) As Single
                ' Heat-pump hours per band, chosen from the available hours, the reduced limits
                ' and the hot-water term.
                Dim t_WP_1(12) As Single
                Dim t_WP_2(12) As Single
                Dim t_WP_3(12) As Single
                ' Total band hours, heat pump plus backup. They spread the band heat into a power
                ' and split Q_VS.
                Dim t_ges_1(12) As Single
                Dim t_ges_2(12) As Single
                Dim t_ges_3(12) As Single
                ' Backup heat and heat-pump heat per band. Both are subtracted from the band heat
                ' to find what stays uncovered.
                Dim Q_HS_1(12) As Single
                Dim Q_HS_2(12) As Single
                Dim Q_HS_3(12) As Single
                Dim Q_WP_1(12) As Single
                Dim Q_WP_2(12) As Single
                Dim Q_WP_3(12) As Single
                ' Heat-pump power actually used per band, kept between Phi_K and Phi_BT.
                Dim Phi_WP_1(12) As Single
                Dim Phi_WP_2(12) As Single
                Dim Phi_WP_3(12) As Single
                ' Run-time share per band. It is the only band-specific input to Function_f_Pint.
                Dim f_Laufzeit_1(12) As Single
                Dim f_Laufzeit_2(12) As Single
                Dim f_Laufzeit_3(12) As Single
                ' Part-load factor per band from Function_f_Pint. It multiplies the band's COP.
                Dim f_Pint_1(12) As Single
                Dim f_Pint_2(12) As Single
                Dim f_Pint_3(12) As Single
                ' COP per band from the linear line over power, then again after the part-load
                ' factor.
                Dim epsilon_WP_1(12) As Single
                Dim epsilon_WP_2(12) As Single
                Dim epsilon_WP_3(12) As Single
                Dim epsilon_Pint_1(12) As Single
                Dim epsilon_Pint_2(12) As Single
                Dim epsilon_Pint_3(12) As Single
                ' Backup share of a band's hours, including the reduced hot-water term in the
                ' denominator.
                Dim f_zus_1(12) As Single
                Dim f_zus_2(12) As Single
                Dim f_zus_3(12) As Single
                ' Extra loss terms. Every type sets them to 0.
                Dim Q_V_1(12) As Single
                Dim Q_V_2(12) As Single
                Dim Q_V_3(12) As Single
                Dim Q_S_1(12) As Single
                Dim Q_S_2(12) As Single
                Dim Q_S_3(12) As Single
                Dim Q_VS_1(12) As Single
                Dim Q_VS_2(12) As Single
                Dim Q_VS_3(12) As Single
                ' Auxiliary powers. Type 125 sets both to 0. Types 126 to 128 set P_aux_WP from
                ' the source-pump formula and keep P_aux_zus at 0.
                Dim P_aux_WP, P_aux_zus As Single
                ' Auxiliary energy per month and band.
                Dim W_aux_m(12) As Single
                Dim W_aux_1(12) As Single
                Dim W_aux_2(12) As Single
                Dim W_aux_3(12) As Single
                ' Heat-pump electricity, backup electricity and their sum per band.
                Dim W_WP_1(12) As Single
                Dim W_WP_2(12) As Single
                Dim W_WP_3(12) As Single
                Dim W_HS_1(12) As Single
                Dim W_HS_2(12) As Single
                Dim W_HS_3(12) As Single
                Dim W_1(12) As Single
                Dim W_2(12) As Single
                Dim W_3(12) As Single
                ' Monthly electricity over all bands.
                Dim W_m(12) As Single
                ' Generator heat left uncovered per band. It is counted one to one as delivered
                ' energy.
                Dim Q_Rest_1(12) As Single
                Dim Q_Rest_2(12) As Single
                Dim Q_Rest_3(12) As Single
                Dim Q_Rest_m(12) As Single
                ' Delivered energy per month at indexes 1 to 12, with the annual sum at index 0.
                Dim Q_h_f_BW_m(12) As Single
                ' Auxiliary energy per month at indexes 1 to 12, with the annual sum at index 0.
                ' The monthly values are copied into the aux results at the end.
                Dim aux_W_tot_h_hpg_m(12) As Single
                Dim Q_h_g_n_m(12) As Single
                ' Monthly factor: generator heat over delivered plus auxiliary energy.
                Dim Eta_H_g_m(12) As Single
                ' Annual factor. It is the only factor written to the results.
                Dim Eta_H_g_Jahr As Single
                ' Flow-temperature points 35, 45 and 55, and the type-specific source-temperature
                ' points.
                Dim Normal_theta_BB_bp(3) As Single
                Dim Normal_theta_BB_bp_theta(3) As Single
                ' Loop variable reused by every monthly loop. Each loop restarts it at 1, so no
                ' loop depends on where the previous one stopped.
                Dim Monat As Integer

                ' These hold the use-specific input series chosen below. Q_h_outg takes the
                ' generator heat that is written to the zone results just before it is read.
                Dim v_i_Erzeuger, V_HK_m_g, V_VL_m_g, V_RL_m_g, t_w_100, Q_h_outg As VarErgebnisse

#End Region

                ' Only Nutz and WE fill these inputs, and the results at the end are written for
                ' the same two cases.
                Select Case Nutzung
                    ' Nutz reads the _Normal fields of the zone results and the Nutz hot-water
                    ' series.
                    Case VarNutzung.Nutz
                        v_i_Erzeuger = DLL_v_i_Erzeuger_Normal
                        V_HK_m_g = .V_HK_m_g_Normal
                        V_VL_m_g = .V_VL_m_g_Normal
                        V_RL_m_g = .V_RL_m_g_Normal
                        ' Addition_Anteil combines the five entries of DLL_t_w_100_Nutz with
                        ' DLL_Anteil into one monthly series.
                        t_w_100 = Addition_Anteil(DLL_t_w_100_Nutz(0), DLL_t_w_100_Nutz(1), DLL_t_w_100_Nutz(2), DLL_t_w_100_Nutz(3), DLL_t_w_100_Nutz(4), DLL_Anteil)

                    ' WE reads the _WE fields and the WE hot-water series. Apart from these inputs
                    ' and the result fields at the end, the calculation is the same for both uses.
                    Case VarNutzung.WE
                        v_i_Erzeuger = DLL_v_i_Erzeuger_WE
                        V_HK_m_g = .V_HK_m_g_WE
                        V_VL_m_g = .V_VL_m_g_WE
                        V_RL_m_g = .V_RL_m_g_WE
                        ' Same combination as for Nutz, built from the WE entries.
                        t_w_100 = Addition_Anteil(DLL_t_w_100_WE(0), DLL_t_w_100_WE(1), DLL_t_w_100_WE(2), DLL_t_w_100_WE(3), DLL_t_w_100_WE(4), DLL_Anteil)

                End Select

                ' A generator outside the heated zone takes the unheated-space temperatures
                ' instead of the use-specific ones.
                If DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Zone = 0 Then
                    ' Only v_i_Erzeuger is replaced. The radiator, flow, return and hot-water
                    ' series keep their use-specific values.
                    v_i_Erzeuger = Tabelle_20_unbeheizt()
                End If

                ' The twelve months are copied to indexes 1 to 12; index 0 is left untouched.
                Nm_Ta(1) = v_i_Erzeuger.Januar
                Nm_Ta(2) = v_i_Erzeuger.Februar
                Nm_Ta(3) = v_i_Erzeuger.Maerz
                Nm_Ta(4) = v_i_Erzeuger.April
                Nm_Ta(5) = v_i_Erzeuger.Mai
                Nm_Ta(6) = v_i_Erzeuger.Juni
                Nm_Ta(7) = v_i_Erzeuger.Juli
                Nm_Ta(8) = v_i_Erzeuger.August
                Nm_Ta(9) = v_i_Erzeuger.September
                Nm_Ta(10) = v_i_Erzeuger.Oktober
                Nm_Ta(11) = v_i_Erzeuger.November
                Nm_Ta(12) = v_i_Erzeuger.Dezember

                'Heizkörper
                Nm_t_v_Mon_Nm(1) = V_HK_m_g.Januar
                ' The radiator values fill the v array month by month.
                Nm_t_v_Mon_Nm(2) = V_HK_m_g.Februar
                Nm_t_v_Mon_Nm(3) = V_HK_m_g.Maerz
                Nm_t_v_Mon_Nm(4) = V_HK_m_g.April
                Nm_t_v_Mon_Nm(5) = V_HK_m_g.Mai
                Nm_t_v_Mon_Nm(6) = V_HK_m_g.Juni
                Nm_t_v_Mon_Nm(7) = V_HK_m_g.Juli
                Nm_t_v_Mon_Nm(8) = V_HK_m_g.August
                Nm_t_v_Mon_Nm(9) = V_HK_m_g.September
                Nm_t_v_Mon_Nm(10) = V_HK_m_g.Oktober
                Nm_t_v_Mon_Nm(11) = V_HK_m_g.November
                Nm_t_v_Mon_Nm(12) = V_HK_m_g.Dezember

                'Vorlauf
                Nm_t_r_Mon_Nm(1) = V_VL_m_g.Januar
                ' The flow values go into the r array. The interpolations and the flow cap read
                ' that array as the month's flow temperature.
                Nm_t_r_Mon_Nm(2) = V_VL_m_g.Februar
                Nm_t_r_Mon_Nm(3) = V_VL_m_g.Maerz
                Nm_t_r_Mon_Nm(4) = V_VL_m_g.April
                Nm_t_r_Mon_Nm(5) = V_VL_m_g.Mai
                Nm_t_r_Mon_Nm(6) = V_VL_m_g.Juni
                Nm_t_r_Mon_Nm(7) = V_VL_m_g.Juli
                Nm_t_r_Mon_Nm(8) = V_VL_m_g.August
                Nm_t_r_Mon_Nm(9) = V_VL_m_g.September
                Nm_t_r_Mon_Nm(10) = V_VL_m_g.Oktober
                Nm_t_r_Mon_Nm(11) = V_VL_m_g.November
                Nm_t_r_Mon_Nm(12) = V_VL_m_g.Dezember

                'Rücklauf
                Nm_t_s_Mon_Nm(1) = V_RL_m_g.Januar
                ' The return values go into the s array, which serves only the flow-return spread.
                Nm_t_s_Mon_Nm(2) = V_RL_m_g.Februar
                Nm_t_s_Mon_Nm(3) = V_RL_m_g.Maerz
                Nm_t_s_Mon_Nm(4) = V_RL_m_g.April
                Nm_t_s_Mon_Nm(5) = V_RL_m_g.Mai
                Nm_t_s_Mon_Nm(6) = V_RL_m_g.Juni
                Nm_t_s_Mon_Nm(7) = V_RL_m_g.Juli
                Nm_t_s_Mon_Nm(8) = V_RL_m_g.August
                Nm_t_s_Mon_Nm(9) = V_RL_m_g.September
                Nm_t_s_Mon_Nm(10) = V_RL_m_g.Oktober
                Nm_t_s_Mon_Nm(11) = V_RL_m_g.November
                Nm_t_s_Mon_Nm(12) = V_RL_m_g.Dezember

                'Anzahl der Tage
                Normal_f_b_Anteil(1) = Konstante.Anzahl_Tage.Januar
                ' Days per month. t_Monat turns them into calendar hours and t_EVU into shutoff
                ' hours.
                Normal_f_b_Anteil(2) = Konstante.Anzahl_Tage.Februar
                Normal_f_b_Anteil(3) = Konstante.Anzahl_Tage.Maerz
                Normal_f_b_Anteil(4) = Konstante.Anzahl_Tage.April
                Normal_f_b_Anteil(5) = Konstante.Anzahl_Tage.Mai
                Normal_f_b_Anteil(6) = Konstante.Anzahl_Tage.Juni
                Normal_f_b_Anteil(7) = Konstante.Anzahl_Tage.Juli
                Normal_f_b_Anteil(8) = Konstante.Anzahl_Tage.August
                Normal_f_b_Anteil(9) = Konstante.Anzahl_Tage.September
                Normal_f_b_Anteil(10) = Konstante.Anzahl_Tage.Oktober
                Normal_f_b_Anteil(11) = Konstante.Anzahl_Tage.November
                Normal_f_b_Anteil(12) = Konstante.Anzahl_Tage.Dezember

                ' Monthly hot-water values. They are read later only when the heating type is 1.
                t_w_100_m(1) = t_w_100.Januar
                t_w_100_m(2) = t_w_100.Februar
                t_w_100_m(3) = t_w_100.Maerz
                t_w_100_m(4) = t_w_100.April
                t_w_100_m(5) = t_w_100.Mai
                t_w_100_m(6) = t_w_100.Juni
                t_w_100_m(7) = t_w_100.Juli
                t_w_100_m(8) = t_w_100.August
                t_w_100_m(9) = t_w_100.September
                t_w_100_m(10) = t_w_100.Oktober
                t_w_100_m(11) = t_w_100.November
                t_w_100_m(12) = t_w_100.Dezember

                ' Generator heat is the use's share plus emission, distribution and storage, minus
                ' the solar term. It is stored on the zone results before it is read back for this
                ' calculation.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' The zone-result field is written here and then read back through
                        ' Q_h_outg. Later readers of Q_h_outg_Normal therefore see the same values
                        ' this routine used for its bands.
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
                        ' The annual total must be taken after all twelve months are set, because
                        ' Jahressumme reads them from the same structure.
                        .Q_h_outg_Normal.Jahr = Jahressumme(.Q_h_outg_Normal)

                        ' From here on only Q_h_outg is read, so the remaining steps do not depend
                        ' on which use supplied it.
                        Q_h_outg = .Q_h_outg_Normal

                    Case VarNutzung.WE
                        ' Same order as for Nutz: twelve months first, then the annual sum from
                        ' them.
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
                        .Q_h_outg_WE.Jahr = Jahressumme(.Q_h_outg_WE)

                        ' As for Nutz, the local copy carries the WE generator heat into the band
                        ' calculation.
                        Q_h_outg = .Q_h_outg_WE

                End Select

                'Wichtig...Monatsausgabe 
                Monatsausgabe_HW(0) = Q_h_outg.Jahr
                ' Index 0, set just above, carries the annual heat that the beta derivation reads.
                ' Months 1 to 12 are what the band steps split.
                Monatsausgabe_HW(1) = Q_h_outg.Januar
                Monatsausgabe_HW(2) = Q_h_outg.Februar
                Monatsausgabe_HW(3) = Q_h_outg.Maerz
                Monatsausgabe_HW(4) = Q_h_outg.April
                Monatsausgabe_HW(5) = Q_h_outg.Mai
                Monatsausgabe_HW(6) = Q_h_outg.Juni
                Monatsausgabe_HW(7) = Q_h_outg.Juli
                Monatsausgabe_HW(8) = Q_h_outg.August
                Monatsausgabe_HW(9) = Q_h_outg.September
                Monatsausgabe_HW(10) = Q_h_outg.Oktober
                Monatsausgabe_HW(11) = Q_h_outg.November
                Monatsausgabe_HW(12) = Q_h_outg.Dezember

                ' Type 125 models three bands per month. Types 126, 127 and 128 model one band
                ' driven by monthly source temperatures. Types 129 and 130 compute nothing.
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ

                    ' Each of the three bands has its own power row, COP row and hour count, and
                    ' every per-band step runs three times. A change to one band's formula usually
                    ' needs the same change in the other two.
                    Case 125

                        'Heizgrenztemperatur theta_HG
                        Select Case Eingabe_WP_Heizgrenztemperatur
                            ' Code 0 derives the limit from beta and the annual heat; the three
                            ' fixed codes set it directly.
                            Case 0
                                Normal_f_Beta_h = Function_beta_h_hp_a(Eingabe_q_H_max, Eingabe_theta_i, Eingabe_theta_e_min, Monatsausgabe_HW(0))
                                ' The heating limit comes from beta: theta_i − (1 − beta) ×
                                ' (theta_i − theta_e_min). Example: beta 0.4 gives 20 − 0.6 × 32 =
                                ' 0.8, which rounds to 1. Math.Round rounds halves to even, so 4.5
                                ' becomes 4. Codes other than 0, 10, 12 and 15 leave theta_HG at
                                ' 0.
                                Eingabe_WP_theta_HG = Round(Eingabe_theta_i - (1 - Normal_f_Beta_h) * (Eingabe_theta_i - Eingabe_theta_e_min), 0)
                            Case 10
                                ' theta_HG is a Single, so these codes are stored as the
                                ' temperatures 10, 12 and 15.
                                Eingabe_WP_theta_HG = 10
                            Case 12
                                Eingabe_WP_theta_HG = 12
                            Case 15
                                Eingabe_WP_theta_HG = 15
                        End Select

                        ' First loop: month total, band values, band shares and band heat for each
                        ' month.
                        For Monat = 1 To 12
                            ' Total degree hours for theta_i and the heating limit. Every band
                            ' share below is measured against it, so a heating limit of 0 from an
                            ' unlisted code flows into all shares.
                            Normal_E_H_Soll_m(Monat) = Function_WP_HDH_t(Monat, Eingabe_theta_i, Eingabe_WP_theta_HG)

                            ' All band limits start at −15. The upper values are taken at −2, 4
                            ' and 15 and the lower values at −15, −2 and 4, so each band's lower
                            ' argument is the previous band's upper one.
                            Normal_E_H_Soll_m_gt(Monat) = Function_WP_HDH_upper(Monat, -15, -2, Eingabe_theta_i, Eingabe_WP_theta_HG)
                            Normal_E_H_Soll_m_gF(Monat) = Function_WP_HDH_upper(Monat, -15, 4, Eingabe_theta_i, Eingabe_WP_theta_HG)
                            Normal_E_H_Soll_m_gttr(Monat) = Function_WP_HDH_upper(Monat, -15, 15, Eingabe_theta_i, Eingabe_WP_theta_HG)

                            Normal_E_H_Soll_m_lt(Monat) = Function_WP_HDH_lower(Monat, -15, -15, Eingabe_theta_i, Eingabe_WP_theta_HG)
                            Normal_E_H_Soll_m_lF(Monat) = Function_WP_HDH_lower(Monat, -15, -2, Eingabe_theta_i, Eingabe_WP_theta_HG)
                            Normal_E_H_Soll_m_ltr(Monat) = Function_WP_HDH_lower(Monat, -15, 4, Eingabe_theta_i, Eingabe_WP_theta_HG)

                            ' A month whose total is 0 gets all three shares set to 0, so no
                            ' generator heat is assigned to it in any band.
                            If Not Normal_E_H_Soll_m(Monat) = 0 Then
                                ' Each share is the band's upper value minus its lower value, over
                                ' the month total. Example: upper 1200, lower 200 and total 4000
                                ' give 0.25. The shares split Monatsausgabe_HW into Q_h_gt, Q_h_gF
                                ' and Q_h_gtr.
                                Normal_zeta_e_t(Monat) = (Normal_E_H_Soll_m_gt(Monat) - Normal_E_H_Soll_m_lt(Monat)) / Normal_E_H_Soll_m(Monat)
                                Normal_zeta_e_F(Monat) = (Normal_E_H_Soll_m_gF(Monat) - Normal_E_H_Soll_m_lF(Monat)) / Normal_E_H_Soll_m(Monat)
                                Normal_zeta_e_tr(Monat) = (Normal_E_H_Soll_m_gttr(Monat) - Normal_E_H_Soll_m_ltr(Monat)) / Normal_E_H_Soll_m(Monat)
                            Else
                                Normal_zeta_e_t(Monat) = 0
                                Normal_zeta_e_F(Monat) = 0
                                Normal_zeta_e_tr(Monat) = 0
                            End If

                            ' Band heat is the month's generator heat times the band share.
                            ' Q_h_g_m equals the month's heat only when the three shares add up to
                            ' 1.
                            Normal_Q_h_gt(Monat) = Monatsausgabe_HW(Monat) * Normal_zeta_e_t(Monat)
                            Normal_Q_h_gF(Monat) = Monatsausgabe_HW(Monat) * Normal_zeta_e_F(Monat)
                            Normal_Q_h_gtr(Monat) = Monatsausgabe_HW(Monat) * Normal_zeta_e_tr(Monat)

                            Normal_Q_h_g_m(Monat) = Normal_Q_h_gt(Monat) + Normal_Q_h_gF(Monat) + Normal_Q_h_gtr(Monat)
                        Next

                        ' Second loop: bivalence data, h_hp_1 and the heat handed to the heat pump
                        ' per band.
                        For Monat = 1 To 12
                            ' E_120 is taken at the bivalence temperature, with the same theta_i
                            ' and heating limit as the month total it is later divided by.
                            Normal_E_120_h(Monat) = Function_WP_HDH_theta_bp(Monat, Eingabe_theta_i, Eingabe_WP_theta_HG, Eingabe_WP_Bivalenztemperatur)
                            ' These two counts are only read inside modes 2 and 3. In mode 1,
                            ' n_hours_HO also shortens band 1's hour count in the main loop.
                            Normal_n_hours_HO(Monat) = Function_WP_n_hours_theta(Monat, Eingabe_WP_Bivalenztemperatur)
                            Normal_n_hours_A(Monat) = Function_WP_n_hours_theta(Monat, Eingabe_WP_Abschalttemperatur)

                            ' h_hp_1 scales the band-1 reduction below. Mode 0 and any unlisted
                            ' mode give 0, so the full band stays with the heat pump. Modes 1 to 3
                            ' divide by Normal_E_H_Soll_m; a month whose total is 0 is handled
                            ' as mode 0.
                            Select Case If(Normal_E_H_Soll_m(Monat) = 0, 0, Eingabe_WP_Betriebsmodus)
                                Case 0
                                    Normal_h_hp_1(Monat) = 0
                                Case 1
                                    Normal_h_hp_1(Monat) = Normal_E_120_h(Monat) / Normal_E_H_Soll_m(Monat)
                                Case 2
                                    ' Mode 2 first removes (theta_i − bivalence) × n_hours_HO from
                                    ' E_120. Example: theta_i 20, bivalence −5 and 100 hours
                                    ' remove 25 × 100 = 2500.
                                    Normal_h_hp_1(Monat) = (Normal_E_120_h(Monat) - (Eingabe_theta_i - Eingabe_WP_Bivalenztemperatur) * Normal_n_hours_HO(Monat)) / Normal_E_H_Soll_m(Monat)
                                Case 3
                                    ' Mode 3 removes the same term only for n_hours_HO − n_hours_A
                                    ' hours. Example: 100 − 40 = 60 hours remove 25 × 60 = 1500.
                                    Normal_h_hp_1(Monat) = (Normal_E_120_h(Monat) - (Eingabe_theta_i - Eingabe_WP_Bivalenztemperatur) * (Normal_n_hours_HO(Monat) - Normal_n_hours_A(Monat))) / Normal_E_H_Soll_m(Monat)
                            End Select

                            ' Band 1 is reduced by h_hp_1 times the whole monthly generator heat,
                            ' not just band 1's heat, and the result is clamped to 0 … Q_h_gt.
                            ' Example: Q_h_gt 1000, h_hp_1 0.3 and Q_h_g_m 2000 give 1000 − 600 =
                            ' 400. With h_hp_1 at 0.6 the result is 0.
                            Normal_Q_hp_Tr(Monat) = Math.Min(Math.Max(Normal_Q_h_gt(Monat) - Normal_h_hp_1(Monat) * Normal_Q_h_g_m(Monat), 0), Normal_Q_h_gt(Monat))

                            ' Bands 2 and 3 pass to the heat pump unchanged; only band 1 carries
                            ' the h_hp_1 reduction.
                            Normal_Q_hp_gF(Monat) = Normal_Q_h_gF(Monat)
                            Normal_Q_hp_gtr(Monat) = Normal_Q_h_gtr(Monat)
                            Normal_Q_hp_m(Monat) = Normal_Q_hp_Tr(Monat) + Normal_Q_hp_gF(Monat) + Normal_Q_hp_gtr(Monat)
                        Next

                        ' Flow-temperature points for every interpolation in this type.
                        Normal_theta_BB_bp(1) = 35
                        Normal_theta_BB_bp(2) = 45
                        Normal_theta_BB_bp(3) = 55

                        Normal_theta_BB_bp_theta(1) = -7
                        Normal_theta_BB_bp_theta(2) = 2
                        Normal_theta_BB_bp_theta(3) = 7

                        ' Year classes 0 to 3 share one power table. Any other value leaves every
                        ' power factor, and with it every power, at 0.
                        Select Case Eingabe_WP_Baujahr
                            ' Only the power rows are set here. The COP rows and the switch-on
                            ' value come from a second switch on the same year class.
                            Case 0, 1, 2, 3
                                ' Band 1 power row at flow 35, 45 and 55. The values fall slightly
                                ' as the flow temperature rises.
                                Normal_f_N_BB(1) = 0.69
                                Normal_f_N_BB(2) = 0.66
                                Normal_f_N_BB(3) = 0.64
                                ' Band 2 power row.
                                WE_f_N_BB(1) = 0.85
                                WE_f_N_BB(2) = 0.82
                                WE_f_N_BB(3) = 0.8
                                ' Band 3 power row. Its first value, 1, is also the factor that
                                ' turns Q_N into Q_VA further down.
                                WE_f_N_BB_2(1) = 1
                                WE_f_N_BB_2(2) = 0.97
                                WE_f_N_BB_2(3) = 0.95
                                ' The _theta rows repeat the plain rows, so Phi_BT equals Phi_K in
                                ' every band and month.
                                Normal_f_N_BB_theta(1) = 0.69
                                Normal_f_N_BB_theta(2) = 0.66
                                Normal_f_N_BB_theta(3) = 0.64
                                WE_f_N_BB_theta(1) = 0.85
                                WE_f_N_BB_theta(2) = 0.82
                                WE_f_N_BB_theta(3) = 0.8
                                WE_f_N_BB_theta_2(1) = 1
                                WE_f_N_BB_theta_2(2) = 0.97
                                WE_f_N_BB_theta_2(3) = 0.95
                        End Select

                        For Monat = 1 To 12
                            ' Power factors are interpolated over the month's flow temperature at
                            ' 35, 45 and 55. The three rows serve bands 1, 2 and 3 in that order.
                            Normal_f_N_BB_m(Monat) = Function_Interpolieren_3(Normal_theta_BB_bp(1), Normal_theta_BB_bp(2), Normal_theta_BB_bp(3), Normal_f_N_BB(1), Normal_f_N_BB(2), Normal_f_N_BB(3), Nm_t_r_Mon_Nm(Monat))
                            ' Band 2 factor; multiplied by Q_N it becomes WE_Phi_K_m.
                            WE_f_N_BB_m(Monat) = Function_Interpolieren_3(Normal_theta_BB_bp(1), Normal_theta_BB_bp(2), Normal_theta_BB_bp(3), WE_f_N_BB(1), WE_f_N_BB(2), WE_f_N_BB(3), Nm_t_r_Mon_Nm(Monat))
                            WE_f_N_BB_m_2(Monat) = Function_Interpolieren_3(Normal_theta_BB_bp(1), Normal_theta_BB_bp(2), Normal_theta_BB_bp(3), WE_f_N_BB_2(1), WE_f_N_BB_2(2), WE_f_N_BB_2(3), Nm_t_r_Mon_Nm(Monat))
                            Normal_f_N_BB_theta_m(Monat) = Function_Interpolieren_3(Normal_theta_BB_bp(1), Normal_theta_BB_bp(2), Normal_theta_BB_bp(3), Normal_f_N_BB_theta(1), Normal_f_N_BB_theta(2), Normal_f_N_BB_theta(3), Nm_t_r_Mon_Nm(Monat))
                            WE_f_N_BB_theta_m(Monat) = Function_Interpolieren_3(Normal_theta_BB_bp(1), Normal_theta_BB_bp(2), Normal_theta_BB_bp(3), WE_f_N_BB_theta(1), WE_f_N_BB_theta(2), WE_f_N_BB_theta(3), Nm_t_r_Mon_Nm(Monat))
                            WE_f_N_BB_theta_m_2(Monat) = Function_Interpolieren_3(Normal_theta_BB_bp(1), Normal_theta_BB_bp(2), Normal_theta_BB_bp(3), WE_f_N_BB_theta_2(1), WE_f_N_BB_theta_2(2), WE_f_N_BB_theta_2(3), Nm_t_r_Mon_Nm(Monat))
                        Next

                        ' There is a COP table per year class, and class 3 also lowers the
                        ' switch-on value to 5. Any other value leaves the COP factors and the
                        ' switch-on value at 0.
                        Select Case Eingabe_WP_Baujahr
                            Case 0
                                ' Band 1 COP row for class 0 at flow 35, 45 and 55. COP falls as
                                ' the flow temperature rises, from 2.2 to 1.4.
                                f_N_BB(1) = 2.2
                                f_N_BB(2) = 1.8
                                f_N_BB(3) = 1.4
                                ' Band 2 (_90) and band 3 (_55) rows for class 0. They start
                                ' higher than band 1, at 2.5 and 3.
                                WE_f_N_BB_90(1) = 2.5
                                WE_f_N_BB_90(2) = 2.1
                                WE_f_N_BB_90(3) = 1.7
                                WE_f_N_BB_55(1) = 3
                                WE_f_N_BB_55(2) = 2.5
                                WE_f_N_BB_55(3) = 2.1

                                ' The _theta COP rows repeat the plain rows, so epsilon_BT equals
                                ' epsilon_K for every band.
                                f_N_BB_theta(1) = 2.2
                                f_N_BB_theta(2) = 1.8
                                f_N_BB_theta(3) = 1.4
                                WE_f_N_BB_theta_90(1) = 2.5
                                WE_f_N_BB_theta_90(2) = 2.1
                                WE_f_N_BB_theta_90(3) = 1.7
                                WE_f_N_BB_theta_55(1) = 3
                                WE_f_N_BB_theta_55(2) = 2.5
                                WE_f_N_BB_theta_55(3) = 2.1

                                ' Classes 0, 1 and 2 use 10; only class 3 uses 5.
                                Normal_t_WPB_zuschaltung = 10

                            Case 1
                                ' Class 1 raises the class-0 values, for example band 1 at flow 35
                                ' goes from 2.2 to 2.4.
                                f_N_BB(1) = 2.4
                                f_N_BB(2) = 2
                                f_N_BB(3) = 1.6
                                WE_f_N_BB_90(1) = 2.8
                                WE_f_N_BB_90(2) = 2.3
                                WE_f_N_BB_90(3) = 1.9
                                WE_f_N_BB_55(1) = 3.3
                                WE_f_N_BB_55(2) = 2.8
                                WE_f_N_BB_55(3) = 2.2

                                f_N_BB_theta(1) = 2.4
                                f_N_BB_theta(2) = 2
                                f_N_BB_theta(3) = 1.6
                                WE_f_N_BB_theta_90(1) = 2.8
                                WE_f_N_BB_theta_90(2) = 2.3
                                WE_f_N_BB_theta_90(3) = 1.9
                                WE_f_N_BB_theta_55(1) = 3.3
                                WE_f_N_BB_theta_55(2) = 2.8
                                WE_f_N_BB_theta_55(3) = 2.2

                                Normal_t_WPB_zuschaltung = 10

                            Case 2
                                ' Class 2 values, higher again; band 1 at 35 is 2.7.
                                f_N_BB(1) = 2.7
                                f_N_BB(2) = 2.2
                                f_N_BB(3) = 1.8
                                WE_f_N_BB_90(1) = 3.1
                                WE_f_N_BB_90(2) = 2.6
                                WE_f_N_BB_90(3) = 2
                                WE_f_N_BB_55(1) = 3.7
                                WE_f_N_BB_55(2) = 3.1
                                WE_f_N_BB_55(3) = 2.5

                                f_N_BB_theta(1) = 2.7
                                f_N_BB_theta(2) = 2.2
                                f_N_BB_theta(3) = 1.8
                                WE_f_N_BB_theta_90(1) = 3.1
                                WE_f_N_BB_theta_90(2) = 2.6
                                WE_f_N_BB_theta_90(3) = 2
                                WE_f_N_BB_theta_55(1) = 3.7
                                WE_f_N_BB_theta_55(2) = 3.1
                                WE_f_N_BB_theta_55(3) = 2.5

                                Normal_t_WPB_zuschaltung = 10

                            Case 3
                                ' Class 3 has the highest COP values and the lower switch-on value
                                ' of 5.
                                f_N_BB(1) = 2.8
                                f_N_BB(2) = 2.3
                                f_N_BB(3) = 1.9
                                WE_f_N_BB_90(1) = 3.2
                                WE_f_N_BB_90(2) = 2.7
                                WE_f_N_BB_90(3) = 2.1
                                WE_f_N_BB_55(1) = 3.8
                                WE_f_N_BB_55(2) = 3.2
                                WE_f_N_BB_55(3) = 2.6

                                f_N_BB_theta(1) = 2.8
                                f_N_BB_theta(2) = 2.3
                                f_N_BB_theta(3) = 1.9
                                WE_f_N_BB_theta_90(1) = 3.2
                                WE_f_N_BB_theta_90(2) = 2.7
                                WE_f_N_BB_theta_90(3) = 2.1
                                WE_f_N_BB_theta_55(1) = 3.8
                                WE_f_N_BB_theta_55(2) = 3.2
                                WE_f_N_BB_theta_55(3) = 2.6

                                Normal_t_WPB_zuschaltung = 5

                        End Select

                        ' Each COP row is interpolated at the month's flow temperature, the same
                        ' way as the power rows. For class 0 band 1 at flow 40, halfway between
                        ' 2.2 and 1.8 gives 2.0.
                        For Monat = 1 To 12
                            Normal_f_N_K_m(Monat) = Function_Interpolieren_3(Normal_theta_BB_bp(1), Normal_theta_BB_bp(2), Normal_theta_BB_bp(3), f_N_BB(1), f_N_BB(2), f_N_BB(3), Nm_t_r_Mon_Nm(Monat))
                            WE_f_N_K_m_90(Monat) = Function_Interpolieren_3(Normal_theta_BB_bp(1), Normal_theta_BB_bp(2), Normal_theta_BB_bp(3), WE_f_N_BB_90(1), WE_f_N_BB_90(2), WE_f_N_BB_90(3), Nm_t_r_Mon_Nm(Monat))
                            WE_f_N_K_m_55(Monat) = Function_Interpolieren_3(Normal_theta_BB_bp(1), Normal_theta_BB_bp(2), Normal_theta_BB_bp(3), WE_f_N_BB_55(1), WE_f_N_BB_55(2), WE_f_N_BB_55(3), Nm_t_r_Mon_Nm(Monat))
                            Normal_f_N_BT_m(Monat) = Function_Interpolieren_3(Normal_theta_BB_bp(1), Normal_theta_BB_bp(2), Normal_theta_BB_bp(3), f_N_BB_theta(1), f_N_BB_theta(2), f_N_BB_theta(3), Nm_t_r_Mon_Nm(Monat))
                            WE_f_N_BT_m_90(Monat) = Function_Interpolieren_3(Normal_theta_BB_bp(1), Normal_theta_BB_bp(2), Normal_theta_BB_bp(3), WE_f_N_BB_theta_90(1), WE_f_N_BB_theta_90(2), WE_f_N_BB_theta_90(3), Nm_t_r_Mon_Nm(Monat))
                            WE_f_N_BT_m_55(Monat) = Function_Interpolieren_3(Normal_theta_BB_bp(1), Normal_theta_BB_bp(2), Normal_theta_BB_bp(3), WE_f_N_BB_theta_55(1), WE_f_N_BB_theta_55(2), WE_f_N_BB_theta_55(3), Nm_t_r_Mon_Nm(Monat))
                        Next

                        'Bewertung der Heizflächenbelastung
                        WP_Q_VA_ges = .Q_N * WE_f_N_BB_2(1)
                        ' The flow-return spread comes from the system settings and is weighted by
                        ' Q_VA over q_H_max. The Q_VA line above uses WE_f_N_BB_2(1), which is 1
                        ' for year classes 0 to 3, so Q_VA equals Q_N. Example: Q_N 10, q_H_max
                        ' 12, flow 70 and return 55 give 10 / 12 × 15 = 12.5. This one value
                        ' scales the COP of every month and band.
                        WP_f_K_hz_70_110 = WP_Q_VA_ges / Eingabe_q_H_max * (DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur - DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur)
                        ' The table lookup takes that value and the switch-on value set by year
                        ' class: 10, or 5 for class 3, and 0 for an unlisted class.
                        Normal_f_K_hz_70_110_mon = Function_Interpolieren_Tabelle_34(WP_f_K_hz_70_110, Normal_t_WPB_zuschaltung)

                        For Monat = 1 To 12
                            ' Band 1 uses the Normal COP row, band 2 the _90 row and band 3 the
                            ' _55 row. Each is scaled by the single annual heating-surface factor.
                            Normal_epsilon_K_m(Monat) = Normal_f_N_K_m(Monat) * Normal_f_K_hz_70_110_mon
                            WE_epsilon_K_m_90(Monat) = WE_f_N_K_m_90(Monat) * Normal_f_K_hz_70_110_mon
                            WE_epsilon_K_m_55(Monat) = WE_f_N_K_m_55(Monat) * Normal_f_K_hz_70_110_mon
                            Normal_epsilon_BT_m(Monat) = Normal_f_N_BT_m(Monat) * Normal_f_K_hz_70_110_mon
                            WE_epsilon_BT_m_90(Monat) = WE_f_N_BT_m_90(Monat) * Normal_f_K_hz_70_110_mon
                            WE_epsilon_BT_m_55(Monat) = WE_f_N_BT_m_55(Monat) * Normal_f_K_hz_70_110_mon
                        Next

                        For Monat = 1 To 12
                            ' Power per band is the interpolated factor times Q_N. Example: factor
                            ' 0.69 and Q_N 10 give 6.9.
                            Normal_Phi_K_m(Monat) = Normal_f_N_BB_m(Monat) * .Q_N
                            WE_Phi_K_m(Monat) = WE_f_N_BB_m(Monat) * .Q_N
                            WE_Phi_K_m_2(Monat) = WE_f_N_BB_m_2(Monat) * .Q_N
                            Normal_Phi_BT_m(Monat) = Normal_f_N_BB_theta_m(Monat) * .Q_N
                            WE_Phi_BT_m(Monat) = WE_f_N_BB_theta_m(Monat) * .Q_N
                            WE_Phi_BT_m_2(Monat) = WE_f_N_BB_theta_m_2(Monat) * .Q_N
                        Next

                        ' The cap must be set before the monthly loop, because f_theta_VL reads it
                        ' in every month.
                        WP_theta_VL_max = 55

                        ' Main monthly loop. For all three bands it works out, in order, the
                        ' available hours, hour limits, heat-pump hours, power, COP, electricity
                        ' and the monthly factor. Later steps read arrays filled earlier in the
                        ' same month, so the order of these blocks matters.
                        For Monat = 1 To 12
                            ' Equal flow and return would divide by zero, so the factor is then 1.
                            If Nm_t_r_Mon_Nm(Monat) - Nm_t_s_Mon_Nm(Monat) = 0 Then
                                ' With equal flow and return the heat pump keeps the whole band
                                ' heat.
                                f_theta_VL_m(Monat) = 1
                            Else
                                ' This is the share of the band's heat the heat pump can carry
                                ' when the flow is capped at 55. It is linear in the flow-return
                                ' spread. Flow 60 and return 50 give 1 − 5 / 10 = 0.5; flow 70 and
                                ' return 55 give 0; any flow up to 55 gives 1. A return above the
                                ' flow makes the denominator negative and the factor larger than
                                ' 1.
                                f_theta_VL_m(Monat) = 1 - (Math.Max(Nm_t_r_Mon_Nm(Monat), WP_theta_VL_max) - WP_theta_VL_max) / (Nm_t_r_Mon_Nm(Monat) - Nm_t_s_Mon_Nm(Monat))
                            End If

                            ' These are the hours each limit would need to deliver the band's
                            ' heat: heat over power for BT and K, or over the backup power for HS.
                            ' Negative results are floored at 0. The powers divide here, so a zero
                            ' power table gives no usable hours.
                            t_BT_max_1(Monat) = Math.Max(Normal_Q_hp_Tr(Monat) * f_theta_VL_m(Monat) / Normal_Phi_BT_m(Monat), 0)
                            ' Band 2 divides by the WE powers and band 3 by the WE _2 powers,
                            ' matching the rows each band was given.
                            t_BT_max_2(Monat) = Math.Max(Normal_Q_hp_gF(Monat) * f_theta_VL_m(Monat) / WE_Phi_BT_m(Monat), 0)
                            t_BT_max_3(Monat) = Math.Max(Normal_Q_hp_gtr(Monat) * f_theta_VL_m(Monat) / WE_Phi_BT_m_2(Monat), 0)
                            t_K_max_1(Monat) = Math.Max(Normal_Q_hp_Tr(Monat) * f_theta_VL_m(Monat) / Normal_Phi_K_m(Monat), 0)
                            t_K_max_2(Monat) = Math.Max(Normal_Q_hp_gF(Monat) * f_theta_VL_m(Monat) / WE_Phi_K_m(Monat), 0)
                            t_K_max_3(Monat) = Math.Max(Normal_Q_hp_gtr(Monat) * f_theta_VL_m(Monat) / WE_Phi_K_m_2(Monat), 0)
                            ' The backup limits divide the same capped band heat by the fixed
                            ' backup power of 4. Example: 800 gives 200 hours.
                            t_HS_max_1(Monat) = Math.Max(Normal_Q_hp_Tr(Monat) * f_theta_VL_m(Monat) / Eingabe_WP_t_uebertemperatur, 0)
                            t_HS_max_2(Monat) = Math.Max(Normal_Q_hp_gF(Monat) * f_theta_VL_m(Monat) / Eingabe_WP_t_uebertemperatur, 0)
                            t_HS_max_3(Monat) = Math.Max(Normal_Q_hp_gtr(Monat) * f_theta_VL_m(Monat) / Eingabe_WP_t_uebertemperatur, 0)

                            ' n_hours_0 is the divisor for the band counts in t_verf below and
                            ' must not be 0.
                            n_hours_0(Monat) = Function_WP_n_hours(Monat, 0)
                            ' Only mode 1 is tested here, and the test does not look at whether
                            ' the month total is 0.
                            If Eingabe_WP_Betriebsmodus = 1 Then
                                ' Only in mode 1 does band 1 lose the hours counted at the
                                ' bivalence temperature, floored at 0; other modes keep the full
                                ' count.
                                n_hours_1(Monat) = Math.Max(Function_WP_n_hours(Monat, 1) - Normal_n_hours_HO(Monat), 0)
                            Else
                                ' Modes 0, 2 and 3, and any other value, keep the band-1 count
                                ' unchanged.
                                n_hours_1(Monat) = Function_WP_n_hours(Monat, 1)
                            End If
                            ' Bands 2 and 3 never lose bivalence hours in any mode.
                            n_hours_2(Monat) = Function_WP_n_hours(Monat, 2)
                            n_hours_3(Monat) = Function_WP_n_hours(Monat, 3)

                            ' Normal_f_b_Anteil holds days, so 31 days give 744 hours. t_EVU is
                            ' days times the daily shutoff, e.g. 31 × 2 = 62.
                            t_Monat(Monat) = Normal_f_b_Anteil(Monat) * 24
                            ' Shutoff hours come from days, not from n_hours_0. They are spread
                            ' over the bands only in the t_verf step.
                            t_EVU(Monat) = Normal_f_b_Anteil(Monat) * Eingabe_WP_EVU_Abschaltzeit

                            ' These are the available hours per band. Shutoff hours are removed in
                            ' proportion to the band's share of n_hours_0, and the result is
                            ' scaled to the calendar month. Example: n_hours_0 744, n_hours_1 300
                            ' and t_EVU 62 give (300 − 62 × 300 / 744) × 744 / 744 = 275.
                            ' n_hours_0 divides twice here and must not be 0.
                            t_verf_1(Monat) = (n_hours_1(Monat) - t_EVU(Monat) * (n_hours_1(Monat) / n_hours_0(Monat))) * (t_Monat(Monat) / n_hours_0(Monat))
                            ' Same formula with the band-2 and band-3 counts. Example: n_hours_2
                            ' 200 with n_hours_0 744 and t_EVU 62 gives (200 − 62 × 200 / 744) × 1
                            ' ≈ 183.
                            t_verf_2(Monat) = (n_hours_2(Monat) - t_EVU(Monat) * (n_hours_2(Monat) / n_hours_0(Monat))) * (t_Monat(Monat) / n_hours_0(Monat))
                            t_verf_3(Monat) = (n_hours_3(Monat) - t_EVU(Monat) * (n_hours_3(Monat) / n_hours_0(Monat))) * (t_Monat(Monat) / n_hours_0(Monat))

                            ' Each limit is capped by the hours actually available in its band.
                            t_BT_1(Monat) = Math.Min(t_verf_1(Monat), t_BT_max_1(Monat))
                            ' Bands 2 and 3 are capped by their own available hours.
                            t_BT_2(Monat) = Math.Min(t_verf_2(Monat), t_BT_max_2(Monat))
                            t_BT_3(Monat) = Math.Min(t_verf_3(Monat), t_BT_max_3(Monat))
                            ' t_K becomes the normal heat-pump hours in the decision below, and
                            ' t_HS the divisor of the backup reductions.
                            t_K_1(Monat) = Math.Min(t_verf_1(Monat), t_K_max_1(Monat))
                            t_K_2(Monat) = Math.Min(t_verf_2(Monat), t_K_max_2(Monat))
                            t_K_3(Monat) = Math.Min(t_verf_3(Monat), t_K_max_3(Monat))
                            ' Backup limits, capped the same way.
                            t_HS_1(Monat) = Math.Min(t_verf_1(Monat), t_HS_max_1(Monat))
                            t_HS_2(Monat) = Math.Min(t_verf_2(Monat), t_HS_max_2(Monat))
                            t_HS_3(Monat) = Math.Min(t_verf_3(Monat), t_HS_max_3(Monat))

                            ' Only type 1 reads t_w_100_m. Types 0 and 2 give 0, and any other
                            ' value leaves the month at its initial 0.
                            Select Case Eingabe_WP_Art_der_Beheizung
                                Case 0
                                    Q_w_m(Monat) = 0
                                Case 1
                                    ' The monthly value is taken as it stands. It is split into
                                    ' the bands only on the next lines.
                                    Q_w_m(Monat) = t_w_100_m(Monat)
                                Case 2
                                    Q_w_m(Monat) = 0
                            End Select

                            ' Q_w_1 to Q_w_3 are added to hour values (t_zus, t_K_red) and
                            ' subtracted from t_verf below, so t_w_100_m enters this balance as
                            ' hours. They are split with the same band shares as the heating heat.
                            Q_w_1(Monat) = Q_w_m(Monat) * Normal_zeta_e_t(Monat)
                            ' Bands 2 and 3 take their hot-water part with the same shares.
                            Q_w_2(Monat) = Q_w_m(Monat) * Normal_zeta_e_F(Monat)
                            Q_w_3(Monat) = Q_w_m(Monat) * Normal_zeta_e_tr(Monat)

                            ' Every type yields 0, so Q_zus_1 to Q_zus_3 are 0. The Q_w_red tests
                            ' below therefore always keep Q_w unreduced.
                            Select Case Eingabe_WP_Art_der_Beheizung
                                Case 0
                                    Q_zus_m(Monat) = 0
                                Case 1
                                    Q_zus_m(Monat) = 0
                                Case 2
                                    Q_zus_m(Monat) = 0
                            End Select

                            ' With Q_zus_m at 0, these are 0 in every band.
                            Q_zus_1(Monat) = Q_zus_m(Monat) * Normal_zeta_e_t(Monat)
                            Q_zus_2(Monat) = Q_zus_m(Monat) * Normal_zeta_e_F(Monat)
                            Q_zus_3(Monat) = Q_zus_m(Monat) * Normal_zeta_e_tr(Monat)

                            ' t_zus comes from Math_Min_3 over the backup demand, t_HS and t_verf.
                            ' The backup demand is 0 here, so the result depends on what
                            ' Math_Min_3 returns when 0 is one of its three values.
                            t_zus_1(Monat) = Math_Min_3(Q_zus_1(Monat), t_HS_1(Monat), t_verf_1(Monat))
                            t_zus_2(Monat) = Math_Min_3(Q_zus_2(Monat), t_HS_2(Monat), t_verf_2(Monat))
                            t_zus_3(Monat) = Math_Min_3(Q_zus_3(Monat), t_HS_3(Monat), t_verf_3(Monat))

                            ' The hour limits are only reduced when backup hours are positive, and
                            ' that condition also keeps t_HS out of the divisor otherwise. At
                            ' t_zus 0 the reduced values equal t_K and t_BT.
                            If t_zus_1(Monat) > 0 Then
                                t_K_red_1(Monat) = 1 - t_zus_1(Monat) / t_HS_1(Monat) * t_K_1(Monat)
                            Else
                                t_K_red_1(Monat) = t_K_1(Monat)
                            End If
                            If t_zus_2(Monat) > 0 Then
                                t_K_red_2(Monat) = 1 - t_zus_2(Monat) / t_HS_2(Monat) * t_K_2(Monat)
                            Else
                                t_K_red_2(Monat) = t_K_2(Monat)
                            End If
                            If t_zus_3(Monat) > 0 Then
                                t_K_red_3(Monat) = 1 - t_zus_3(Monat) / t_HS_3(Monat) * t_K_3(Monat)
                            Else
                                t_K_red_3(Monat) = t_K_3(Monat)
                            End If

                            If t_zus_1(Monat) > 0 Then
                                t_BT_red_1(Monat) = 1 - t_zus_1(Monat) / t_HS_1(Monat) * t_BT_1(Monat)
                            Else
                                t_BT_red_1(Monat) = t_BT_1(Monat)
                            End If
                            If t_zus_2(Monat) > 0 Then
                                t_BT_red_2(Monat) = 1 - t_zus_2(Monat) / t_HS_2(Monat) * t_BT_2(Monat)
                            Else
                                t_BT_red_2(Monat) = t_BT_2(Monat)
                            End If
                            If t_zus_3(Monat) > 0 Then
                                t_BT_red_3(Monat) = 1 - t_zus_3(Monat) / t_HS_3(Monat) * t_BT_3(Monat)
                            Else
                                t_BT_red_3(Monat) = t_BT_3(Monat)
                            End If

                            ' Unlike the two reductions above, the hot-water reduction is gated on
                            ' Q_zus rather than on t_zus.
                            If Q_zus_1(Monat) > 0 Then
                                Q_w_red_1(Monat) = 1 - t_zus_1(Monat) / t_HS_1(Monat) * Q_w_1(Monat)
                            Else
                                Q_w_red_1(Monat) = Q_w_1(Monat)
                            End If
                            If Q_zus_2(Monat) > 0 Then
                                Q_w_red_2(Monat) = 1 - t_zus_2(Monat) / t_HS_2(Monat) * Q_w_2(Monat)
                            Else
                                Q_w_red_2(Monat) = Q_w_2(Monat)
                            End If
                            If Q_zus_3(Monat) > 0 Then
                                Q_w_red_3(Monat) = 1 - t_zus_3(Monat) / t_HS_3(Monat) * Q_w_3(Monat)
                            Else
                                Q_w_red_3(Monat) = Q_w_3(Monat)
                            End If

                            ' When t_verf covers t_zus + t_K_red + Q_w, the heat pump normally
                            ' runs t_K_red hours. Otherwise it gets what is left after t_zus and
                            ' Q_w, capped at t_BT_red. If t_verf is at or below 0 and short of
                            ' that sum, the remainder is floored at 0.
                            If t_verf_1(Monat) > 0 Then
                                ' Band 1 decision. The outer test separates positive available
                                ' hours from zero or negative ones.
                                If t_verf_1(Monat) >= t_zus_1(Monat) + t_K_red_1(Monat) + Q_w_1(Monat) Then
                                    If t_verf_1(Monat) < t_K_red_1(Monat) + Q_w_1(Monat) + t_zus_1(Monat) Then
                                        t_WP_1(Monat) = Math.Max(t_verf_1(Monat) - t_zus_1(Monat) - Q_w_1(Monat), 0)
                                    Else
                                        t_WP_1(Monat) = t_K_red_1(Monat)
                                    End If
                                Else
                                    t_WP_1(Monat) = Math.Min(t_verf_1(Monat) - t_zus_1(Monat) - Q_w_1(Monat), t_BT_red_1(Monat))
                                End If
                            Else
                                ' For zero or negative available hours, t_K_red is taken when
                                ' t_verf still reaches t_zus + t_K_red + Q_w. Otherwise the
                                ' remainder after backup and hot water is taken, floored at 0.
                                If t_verf_1(Monat) < t_K_red_1(Monat) + Q_w_1(Monat) + t_zus_1(Monat) Then
                                    t_WP_1(Monat) = Math.Max(t_verf_1(Monat) - t_zus_1(Monat) - Q_w_1(Monat), 0)
                                Else
                                    t_WP_1(Monat) = t_K_red_1(Monat)
                                End If
                            End If

                            ' Band 2 makes the same decision with its own hours and limits.
                            If t_verf_2(Monat) > 0 Then
                                If t_verf_2(Monat) >= t_zus_2(Monat) + t_K_red_2(Monat) + Q_w_2(Monat) Then
                                    If t_verf_2(Monat) < t_K_red_2(Monat) + Q_w_2(Monat) + t_zus_2(Monat) Then
                                        t_WP_2(Monat) = Math.Max(t_verf_2(Monat) - t_zus_2(Monat) - Q_w_2(Monat), 0)
                                    Else
                                        t_WP_2(Monat) = t_K_red_2(Monat)
                                    End If
                                Else
                                    t_WP_2(Monat) = Math.Min(t_verf_2(Monat) - t_zus_2(Monat) - Q_w_2(Monat), t_BT_red_2(Monat))
                                End If
                            Else
                                If t_verf_2(Monat) < t_K_red_2(Monat) + Q_w_2(Monat) + t_zus_2(Monat) Then
                                    t_WP_2(Monat) = Math.Max(t_verf_2(Monat) - t_zus_2(Monat) - Q_w_2(Monat), 0)
                                Else
                                    t_WP_2(Monat) = t_K_red_2(Monat)
                                End If
                            End If

                            ' Band 3 makes the same decision with its own hours and limits.
                            If t_verf_3(Monat) > 0 Then
                                If t_verf_3(Monat) >= t_zus_3(Monat) + t_K_red_3(Monat) + Q_w_3(Monat) Then
                                    If t_verf_3(Monat) < t_K_red_3(Monat) + Q_w_3(Monat) + t_zus_3(Monat) Then
                                        t_WP_3(Monat) = Math.Max(t_verf_3(Monat) - t_zus_3(Monat) - Q_w_3(Monat), 0)
                                    Else
                                        t_WP_3(Monat) = t_K_red_3(Monat)
                                    End If
                                Else
                                    t_WP_3(Monat) = Math.Min(t_verf_3(Monat) - t_zus_3(Monat) - Q_w_3(Monat), t_BT_red_3(Monat))
                                End If
                            Else
                                If t_verf_3(Monat) < t_K_red_3(Monat) + Q_w_3(Monat) + t_zus_3(Monat) Then
                                    t_WP_3(Monat) = Math.Max(t_verf_3(Monat) - t_zus_3(Monat) - Q_w_3(Monat), 0)
                                Else
                                    t_WP_3(Monat) = t_K_red_3(Monat)
                                End If
                            End If

                            ' Total band hours are used to spread power in Phi_WP and to split
                            ' Q_VS between heat pump and backup.
                            t_ges_1(Monat) = t_zus_1(Monat) + t_WP_1(Monat)
                            ' Bands 2 and 3 add their backup and heat-pump hours the same way.
                            t_ges_2(Monat) = t_zus_2(Monat) + t_WP_2(Monat)
                            t_ges_3(Monat) = t_zus_3(Monat) + t_WP_3(Monat)

                            ' Backup heat is backup hours times the backup power of 4.
                            Q_HS_1(Monat) = t_zus_1(Monat) * Eingabe_WP_t_uebertemperatur
                            ' Bands 2 and 3 use the same backup power.
                            Q_HS_2(Monat) = t_zus_2(Monat) * Eingabe_WP_t_uebertemperatur
                            Q_HS_3(Monat) = t_zus_3(Monat) * Eingabe_WP_t_uebertemperatur

                            If t_ges_1(Monat) > 0 Then
                                ' The power needed to deliver the band's heat in t_ges hours is
                                ' first capped at Phi_BT and then raised to at least Phi_K. Max
                                ' comes last, so Phi_K wins whenever it exceeds Phi_BT. Example:
                                ' (2000 − 0) / 400 = 5, with Phi_BT 6 and Phi_K 4, gives 5. With
                                ' the tables as set above, each _theta factor row holds the same
                                ' numbers as its plain row. Phi_BT then equals Phi_K, and this
                                ' always returns Phi_K.
                                Phi_WP_1(Monat) = Math.Max(Math.Min((Normal_Q_hp_Tr(Monat) * f_theta_VL_m(Monat) - Q_HS_1(Monat)) / t_ges_1(Monat), Normal_Phi_BT_m(Monat)), Normal_Phi_K_m(Monat))
                            Else
                                ' A band without hours gets no power, which later gives it a COP
                                ' of 0 and no heat-pump electricity.
                                Phi_WP_1(Monat) = 0
                            End If
                            If t_ges_2(Monat) > 0 Then
                                ' Band 2 is bounded by the WE powers.
                                Phi_WP_2(Monat) = Math.Max(Math.Min((Normal_Q_hp_gF(Monat) * f_theta_VL_m(Monat) - Q_HS_2(Monat)) / t_ges_2(Monat), WE_Phi_BT_m(Monat)), WE_Phi_K_m(Monat))
                            Else
                                Phi_WP_2(Monat) = 0
                            End If
                            If t_ges_3(Monat) > 0 Then
                                ' Band 3 is bounded by the WE _2 powers.
                                Phi_WP_3(Monat) = Math.Max(Math.Min((Normal_Q_hp_gtr(Monat) * f_theta_VL_m(Monat) - Q_HS_3(Monat)) / t_ges_3(Monat), WE_Phi_BT_m_2(Monat)), WE_Phi_K_m_2(Monat))
                            Else
                                Phi_WP_3(Monat) = 0
                            End If

                            ' Heat-pump heat is hours times power. Example: 400 hours at 5 give
                            ' 2000.
                            Q_WP_1(Monat) = t_WP_1(Monat) * Phi_WP_1(Monat)
                            Q_WP_2(Monat) = t_WP_2(Monat) * Phi_WP_2(Monat)
                            Q_WP_3(Monat) = t_WP_3(Monat) * Phi_WP_3(Monat)

                            If t_verf_1(Monat) - Q_w_red_1(Monat) > 0 Then
                                ' Run-time share is running hours over available hours less the
                                ' hot-water part. Example: 200 / (275 − 25) = 0.8. A zero or
                                ' negative denominator gives 1.
                                f_Laufzeit_1(Monat) = t_ges_1(Monat) / (t_verf_1(Monat) - Q_w_red_1(Monat))
                            Else
                                ' This branch is also reached when the hot-water term takes all
                                ' available hours. A run-time share of 1 is then passed to
                                ' Function_f_Pint.
                                f_Laufzeit_1(Monat) = 1
                            End If
                            If t_verf_2(Monat) - Q_w_red_2(Monat) > 0 Then
                                f_Laufzeit_2(Monat) = t_ges_2(Monat) / (t_verf_2(Monat) - Q_w_red_2(Monat))
                            Else
                                f_Laufzeit_2(Monat) = 1
                            End If
                            If t_verf_3(Monat) - Q_w_red_3(Monat) > 0 Then
                                f_Laufzeit_3(Monat) = t_ges_3(Monat) / (t_verf_3(Monat) - Q_w_red_3(Monat))
                            Else
                                f_Laufzeit_3(Monat) = 1
                            End If

                            ' The part-load factor depends on the run-time share and the
                            ' distribution settings, and it multiplies the band's COP below. Bands
                            ' 2 and 3 call it with their own shares.
                            f_Pint_1(Monat) = Function_f_Pint(f_Laufzeit_1(Monat), Eingabe_WP_Warmeverteilsystem, Eingabe_WP_Wassergehalt, Eingabe_WP_Eigenschaften_Flaechenheizung, Eingabe_WP_Verlegeabstand)
                            f_Pint_2(Monat) = Function_f_Pint(f_Laufzeit_2(Monat), Eingabe_WP_Warmeverteilsystem, Eingabe_WP_Wassergehalt, Eingabe_WP_Eigenschaften_Flaechenheizung, Eingabe_WP_Verlegeabstand)
                            f_Pint_3(Monat) = Function_f_Pint(f_Laufzeit_3(Monat), Eingabe_WP_Warmeverteilsystem, Eingabe_WP_Wassergehalt, Eingabe_WP_Eigenschaften_Flaechenheizung, Eingabe_WP_Verlegeabstand)

                            ' A band with no power gets a COP of 0.
                            If Phi_WP_1(Monat) > 0 Then
                                ' Equal powers would make the slope below divide by zero, so the K
                                ' ratio is used instead. With the tables as set, Phi_K and Phi_BT
                                ' are equal, so this path is taken whenever Phi_WP is positive.
                                If Normal_Phi_K_m(Monat) - Normal_Phi_BT_m(Monat) = 0 Then
                                    epsilon_WP_1(Monat) = Normal_epsilon_K_m(Monat)
                                Else
                                    ' The COP is linear in Phi_WP. At Phi_WP = Phi_BT it gives
                                    ' epsilon_K, and at Phi_WP = Phi_K it gives epsilon_BT.
                                    ' Example: epsilon_K 3, epsilon_BT 2.5, Phi_K 4, Phi_BT 6 and
                                    ' Phi_WP 5 give (2.5 − 3) / (4 − 6) × (5 − 6) + 3 = 2.75. A
                                    ' Phi_WP of 0 yields a COP of 0, which zeroes W_WP through its
                                    ' guard.
                                    epsilon_WP_1(Monat) = (Normal_epsilon_BT_m(Monat) - Normal_epsilon_K_m(Monat)) / (Normal_Phi_K_m(Monat) - Normal_Phi_BT_m(Monat)) * (Phi_WP_1(Monat) - Normal_Phi_BT_m(Monat)) + Normal_epsilon_K_m(Monat)
                                End If
                            Else
                                epsilon_WP_1(Monat) = 0
                            End If
                            ' Band 2 uses the _90 COP values with the WE powers.
                            If Phi_WP_2(Monat) > 0 Then
                                If WE_Phi_K_m(Monat) - WE_Phi_BT_m(Monat) = 0 Then
                                    epsilon_WP_2(Monat) = WE_epsilon_K_m_90(Monat)
                                Else
                                    epsilon_WP_2(Monat) = (WE_epsilon_BT_m_90(Monat) - WE_epsilon_K_m_90(Monat)) / (WE_Phi_K_m(Monat) - WE_Phi_BT_m(Monat)) * (Phi_WP_2(Monat) - WE_Phi_BT_m(Monat)) + WE_epsilon_K_m_90(Monat)
                                End If
                            Else
                                epsilon_WP_2(Monat) = 0
                            End If
                            ' Band 3 uses the _55 COP values with the WE _2 powers.
                            If Phi_WP_3(Monat) > 0 Then
                                If WE_Phi_K_m_2(Monat) - WE_Phi_BT_m_2(Monat) = 0 Then
                                    epsilon_WP_3(Monat) = WE_epsilon_K_m_55(Monat)
                                Else
                                    epsilon_WP_3(Monat) = (WE_epsilon_BT_m_55(Monat) - WE_epsilon_K_m_55(Monat)) / (WE_Phi_K_m_2(Monat) - WE_Phi_BT_m_2(Monat)) * (Phi_WP_3(Monat) - WE_Phi_BT_m_2(Monat)) + WE_epsilon_K_m_55(Monat)
                                End If
                            Else
                                epsilon_WP_3(Monat) = 0
                            End If

                            ' The part-load factor from f_Pint scales the COP. A result of 0 sends
                            ' W_WP to 0 through its guard.
                            epsilon_Pint_1(Monat) = epsilon_WP_1(Monat) * f_Pint_1(Monat)
                            ' Bands 2 and 3 take their own part-load factors.
                            epsilon_Pint_2(Monat) = epsilon_WP_2(Monat) * f_Pint_2(Monat)
                            epsilon_Pint_3(Monat) = epsilon_WP_3(Monat) * f_Pint_3(Monat)

                            If t_zus_1(Monat) + t_WP_1(Monat) + Q_w_red_1(Monat) = 0 Then
                                f_zus_1(Monat) = 0
                            Else
                                ' This is the backup share of all hours in the band. It is 0 when
                                ' the band has no hours at all, which avoids dividing by zero.
                                f_zus_1(Monat) = t_zus_1(Monat) / (t_zus_1(Monat) + t_WP_1(Monat) + Q_w_red_1(Monat))
                            End If
                            ' Bands 2 and 3 get the same guard against a band with no hours.
                            If t_zus_2(Monat) + t_WP_2(Monat) + Q_w_red_2(Monat) = 0 Then
                                f_zus_2(Monat) = 0
                            Else
                                f_zus_2(Monat) = t_zus_2(Monat) / (t_zus_2(Monat) + t_WP_2(Monat) + Q_w_red_2(Monat))
                            End If
                            If t_zus_3(Monat) + t_WP_3(Monat) + Q_w_red_3(Monat) = 0 Then
                                f_zus_3(Monat) = 0
                            Else
                                f_zus_3(Monat) = t_zus_3(Monat) / (t_zus_3(Monat) + t_WP_3(Monat) + Q_w_red_3(Monat))
                            End If

                            ' No extra losses are carried, so Q_VS stays 0 in every band and drops
                            ' out of W_WP and W_HS.
                            Q_V_1(Monat) = 0
                            ' Losses of bands 2 and 3 are 0 as well.
                            Q_V_2(Monat) = 0
                            Q_V_3(Monat) = 0
                            Q_S_1(Monat) = 0
                            Q_S_2(Monat) = 0
                            Q_S_3(Monat) = 0
                            Q_VS_1(Monat) = Q_V_1(Monat) + Q_S_1(Monat)
                            Q_VS_2(Monat) = Q_V_2(Monat) + Q_S_2(Monat)
                            Q_VS_3(Monat) = Q_V_3(Monat) + Q_S_3(Monat)

                            'Hilfsenergie
                            P_aux_WP = 0
                            ' Both auxiliary powers are 0 for this type. W_aux is therefore 0 in
                            ' every band and month, and the aux results written at the end are 0.
                            P_aux_zus = 0
                            W_aux_1(Monat) = (P_aux_WP * t_WP_1(Monat) + P_aux_zus * t_ges_1(Monat)) * 0.001
                            W_aux_2(Monat) = (P_aux_WP * t_WP_2(Monat) + P_aux_zus * t_ges_2(Monat)) * 0.001
                            W_aux_3(Monat) = (P_aux_WP * t_WP_3(Monat) + P_aux_zus * t_ges_3(Monat)) * 0.001
                            ' The monthly sum goes into aux_W_tot, which is what the annual total
                            ' and the results read.
                            W_aux_m(Monat) = W_aux_1(Monat) + W_aux_2(Monat) + W_aux_3(Monat)
                            aux_W_tot_h_hpg_m(Monat) = W_aux_m(Monat)

                            ' Or evaluates both comparisons before the branch is chosen; the
                            ' divisions happen only in the Else branch.
                            If t_ges_1(Monat) = 0 Or epsilon_Pint_1(Monat) = 0 Then
                                W_WP_1(Monat) = 0
                            Else
                                ' With Q_VS at 0 and the W_aux term multiplied by 0, this reduces
                                ' to Q_WP / epsilon_Pint. Example: 2000 / 2.8 ≈ 714. The guard
                                ' keeps zero hours or a zero COP out of the divisors.
                                W_WP_1(Monat) = (Q_WP_1(Monat) + Q_VS_1(Monat) * t_WP_1(Monat) / t_ges_1(Monat) - (1 - f_zus_1(Monat)) * 0 * W_aux_1(Monat)) / epsilon_Pint_1(Monat)
                            End If
                            ' Band 2 follows the same formula as band 1.
                            If t_ges_2(Monat) = 0 Or epsilon_Pint_2(Monat) = 0 Then
                                W_WP_2(Monat) = 0
                            Else
                                W_WP_2(Monat) = (Q_WP_2(Monat) + Q_VS_2(Monat) * t_WP_2(Monat) / t_ges_2(Monat) - (1 - f_zus_2(Monat)) * 0 * W_aux_2(Monat)) / epsilon_Pint_2(Monat)
                            End If
                            ' Band 3 follows the same formula as band 1.
                            If t_ges_3(Monat) = 0 Or epsilon_Pint_3(Monat) = 0 Then
                                W_WP_3(Monat) = 0
                            Else
                                W_WP_3(Monat) = (Q_WP_3(Monat) + Q_VS_3(Monat) * t_WP_3(Monat) / t_ges_3(Monat) - (1 - f_zus_3(Monat)) * 0 * W_aux_3(Monat)) / epsilon_Pint_3(Monat)
                            End If

                            ' With epsilon_HS fixed at 3.5, only a band without hours triggers
                            ' this guard.
                            If t_ges_1(Monat) = 0 Or Eingabe_WP_epsilon_HS = 0 Then
                                W_HS_1(Monat) = 0
                            Else
                                ' Backup electricity is backup heat over epsilon_HS. Example: 400
                                ' / 3.5 ≈ 114.
                                W_HS_1(Monat) = (Q_HS_1(Monat) + Q_VS_1(Monat) * t_zus_1(Monat) / t_ges_1(Monat) - f_zus_1(Monat) * 0 * W_aux_1(Monat)) / Eingabe_WP_epsilon_HS
                            End If
                            ' Band 2 backup electricity, same formula.
                            If t_ges_2(Monat) = 0 Or Eingabe_WP_epsilon_HS = 0 Then
                                W_HS_2(Monat) = 0
                            Else
                                W_HS_2(Monat) = (Q_HS_2(Monat) + Q_VS_2(Monat) * t_zus_2(Monat) / t_ges_2(Monat) - f_zus_2(Monat) * 0 * W_aux_2(Monat)) / Eingabe_WP_epsilon_HS
                            End If
                            ' Band 3 backup electricity, same formula.
                            If t_ges_3(Monat) = 0 Or Eingabe_WP_epsilon_HS = 0 Then
                                W_HS_3(Monat) = 0
                            Else
                                W_HS_3(Monat) = (Q_HS_3(Monat) + Q_VS_3(Monat) * t_zus_3(Monat) / t_ges_3(Monat) - f_zus_3(Monat) * 0 * W_aux_3(Monat)) / Eingabe_WP_epsilon_HS
                            End If

                            ' Band electricity is heat pump plus backup.
                            W_1(Monat) = W_WP_1(Monat) + W_HS_1(Monat)
                            W_2(Monat) = W_WP_2(Monat) + W_HS_2(Monat)
                            W_3(Monat) = W_WP_3(Monat) + W_HS_3(Monat)
                            ' The month's electricity over all bands. Example: 714 + 114 + 0 gives
                            ' about 828.
                            W_m(Monat) = W_1(Monat) + W_2(Monat) + W_3(Monat)

                            ' Band 1's remaining heat is whatever heat pump and backup leave
                            ' uncovered, but never less than the h_hp_1 share of the band.
                            ' Example: Q_h_gt 1000, Q_WP 700, Q_HS 0 and h_hp_1 0.4 give max(300,
                            ' 400) = 400.
                            Q_Rest_1(Monat) = Math.Max(Normal_Q_h_gt(Monat) - Q_WP_1(Monat) - Q_HS_1(Monat), Normal_Q_h_gt(Monat) * Normal_h_hp_1(Monat))
                            ' Bands 2 and 3 have no h_hp_1 floor; the uncovered heat is only kept
                            ' from going below 0.
                            Q_Rest_2(Monat) = Math.Max(Normal_Q_h_gF(Monat) - Q_WP_2(Monat) - Q_HS_2(Monat), Normal_Q_h_gF(Monat) * 0)
                            ' Band 3 gets the same 0 floor.
                            Q_Rest_3(Monat) = Math.Max(Normal_Q_h_gtr(Monat) - Q_WP_3(Monat) - Q_HS_3(Monat), Normal_Q_h_gtr(Monat) * 0)
                            ' The month's uncovered heat over all bands, which the next step adds
                            ' to the electricity.
                            Q_Rest_m(Monat) = Q_Rest_1(Monat) + Q_Rest_2(Monat) + Q_Rest_3(Monat)

                            ' Remaining heat is added one to one to the heat-pump and backup
                            ' electricity, so uncovered heat counts fully as delivered energy.
                            Q_h_f_BW_m(Monat) = W_m(Monat) + Q_Rest_m(Monat)
                            Q_h_g_n_m(Monat) = Monatsausgabe_HW(Monat) - Q_h_f_BW_m(Monat) + W_aux_m(Monat)

                            If Q_h_f_BW_m(Monat) + aux_W_tot_h_hpg_m(Monat) > 0 Then
                                ' The monthly factor is generator heat over delivered plus
                                ' auxiliary energy. Example: 3000 / (900 + 100) = 3. A month with
                                ' no energy gets 0 instead of a division.
                                Eta_H_g_m(Monat) = Monatsausgabe_HW(Monat) / (Q_h_f_BW_m(Monat) + aux_W_tot_h_hpg_m(Monat))
                            Else
                                ' A month with neither energy nor auxiliary energy gets 0.
                                Eta_H_g_m(Monat) = 0
                            End If
                        Next

                    ' One band only. All monthly heat sits in the F arrays, and only the band-2
                    ' arrays, the WE powers and the _90 COP values are filled. The arrays of bands
                    ' 1 and 3 stay 0.
                    Case 126, 127

                        'Heizgrenztemperatur theta_HG
                        Select Case Eingabe_WP_Heizgrenztemperatur
                            ' Same heating-limit codes as type 125.
                            Case 0
                                Normal_f_Beta_h = Function_beta_h_hp_a(Eingabe_q_H_max, Eingabe_theta_i, Eingabe_theta_e_min, Monatsausgabe_HW(0))
                                Eingabe_WP_theta_HG = Round(Eingabe_theta_i - (1 - Normal_f_Beta_h) * (Eingabe_theta_i - Eingabe_theta_e_min), 0)
                            Case 10
                                Eingabe_WP_theta_HG = 10
                            Case 12
                                Eingabe_WP_theta_HG = 12
                            Case 15
                                Eingabe_WP_theta_HG = 15
                        End Select

                        ' The month total is still computed, because h_hp_1 divides by it and the
                        ' zero-month test reads it.
                        For Monat = 1 To 12
                            Normal_E_H_Soll_m(Monat) = Function_WP_HDH_t(Monat, Eingabe_theta_i, Eingabe_WP_theta_HG)
                            ' With a single band, all monthly generator heat falls into the F
                            ' band; the t and tr arrays stay 0.
                            Normal_zeta_e_F(Monat) = 1
                            Normal_Q_h_gF(Monat) = Monatsausgabe_HW(Monat) * Normal_zeta_e_F(Monat)
                            ' Q_h_g_m equals Q_h_gF, so the h_hp_1 reduction applies only to this
                            ' band's own heat.
                            Normal_Q_h_g_m(Monat) = Normal_Q_h_gF(Monat)
                        Next

                        ' Same bivalence and h_hp_1 steps as type 125.
                        For Monat = 1 To 12
                            Normal_E_120_h(Monat) = Function_WP_HDH_theta_bp(Monat, Eingabe_theta_i, Eingabe_WP_theta_HG, Eingabe_WP_Bivalenztemperatur)
                            Normal_n_hours_HO(Monat) = Function_WP_n_hours_theta(Monat, Eingabe_WP_Bivalenztemperatur)
                            Normal_n_hours_A(Monat) = Function_WP_n_hours_theta(Monat, Eingabe_WP_Abschalttemperatur)

                            Select Case If(Normal_E_H_Soll_m(Monat) = 0, 0, Eingabe_WP_Betriebsmodus)
                                Case 0
                                    Normal_h_hp_1(Monat) = 0
                                Case 1
                                    Normal_h_hp_1(Monat) = Normal_E_120_h(Monat) / Normal_E_H_Soll_m(Monat)
                                Case 2
                                    Normal_h_hp_1(Monat) = (Normal_E_120_h(Monat) - (Eingabe_theta_i - Eingabe_WP_Bivalenztemperatur) * Normal_n_hours_HO(Monat)) / Normal_E_H_Soll_m(Monat)
                                Case 3
                                    Normal_h_hp_1(Monat) = (Normal_E_120_h(Monat) - (Eingabe_theta_i - Eingabe_WP_Bivalenztemperatur) * (Normal_n_hours_HO(Monat) - Normal_n_hours_A(Monat))) / Normal_E_H_Soll_m(Monat)
                            End Select

                            ' Because Q_h_g_m equals Q_h_gF here, this is Q_h_gF × (1 − h_hp_1),
                            ' clamped to 0 … Q_h_gF. Example: 2000 and 0.25 give 1500.
                            Normal_Q_hp_gF(Monat) = Math.Min(Math.Max(Normal_Q_h_gF(Monat) - Normal_h_hp_1(Monat) * Normal_Q_h_g_m(Monat), 0), Normal_Q_h_gF(Monat))
                            ' Heat handed to the heat pump; no other band contributes.
                            Normal_Q_hp_m(Monat) = Normal_Q_hp_gF(Monat)
                        Next

                        ' Flow points for the second stage of the lookup.
                        Normal_theta_BB_bp(1) = 35
                        Normal_theta_BB_bp(2) = 45
                        Normal_theta_BB_bp(3) = 55

                        ' These are the source-temperature points for the first interpolation
                        ' step; the 35/45/55 points above serve the flow-temperature step.
                        Normal_theta_BB_bp_theta(1) = -5
                        Normal_theta_BB_bp_theta(2) = 0
                        Normal_theta_BB_bp_theta(3) = 5

                        ' Types 126 and 127 differ only in these monthly source temperatures. Both
                        ' series lie within the −5 to 5 source points.
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ
                            ' Type 126 source temperatures run from 1.6 in December to 4.4 in
                            ' July.
                            Case 126
                                WP_theta_Quelle_m(1) = 1.7
                                WP_theta_Quelle_m(2) = 1.8
                                WP_theta_Quelle_m(3) = 2.2
                                WP_theta_Quelle_m(4) = 2.9
                                WP_theta_Quelle_m(5) = 3.6
                                WP_theta_Quelle_m(6) = 4
                                WP_theta_Quelle_m(7) = 4.4
                                WP_theta_Quelle_m(8) = 4.3
                                WP_theta_Quelle_m(9) = 3.6
                                WP_theta_Quelle_m(10) = 2.9
                                WP_theta_Quelle_m(11) = 2.1
                                WP_theta_Quelle_m(12) = 1.6
                            ' Type 127 lies exactly 2 lower in every month, for example January
                            ' 1.7 against −0.3.
                            Case 127
                                WP_theta_Quelle_m(1) = -0.3
                                WP_theta_Quelle_m(2) = -0.2
                                WP_theta_Quelle_m(3) = 0.2
                                WP_theta_Quelle_m(4) = 0.9
                                WP_theta_Quelle_m(5) = 1.6
                                WP_theta_Quelle_m(6) = 2
                                WP_theta_Quelle_m(7) = 2.4
                                WP_theta_Quelle_m(8) = 2.3
                                WP_theta_Quelle_m(9) = 1.6
                                WP_theta_Quelle_m(10) = 0.9
                                WP_theta_Quelle_m(11) = 0.1
                                WP_theta_Quelle_m(12) = -0.4
                        End Select

                        ' All year classes share one power table. In each row the values rise with
                        ' the source temperature.
                        Select Case Eingabe_WP_Baujahr
                            Case 0, 1, 2, 3
                                ' Row for the 35 flow point, at source −5, 0 and 5. The middle
                                ' value, 1, is what turns Q_N into Q_VA.
                                Normal_f_N_BB(1) = 0.88
                                Normal_f_N_BB(2) = 1
                                Normal_f_N_BB(3) = 1.12
                                ' Row for the 45 flow point.
                                WE_f_N_BB(1) = 0.86
                                WE_f_N_BB(2) = 0.99
                                WE_f_N_BB(3) = 1.1
                                ' Row for the 55 flow point.
                                WE_f_N_BB_2(1) = 0.84
                                WE_f_N_BB_2(2) = 0.97
                                WE_f_N_BB_2(3) = 1.08
                                Normal_f_N_BB_theta(1) = 0.88
                                Normal_f_N_BB_theta(2) = 1
                                Normal_f_N_BB_theta(3) = 1.12
                                WE_f_N_BB_theta(1) = 0.86
                                WE_f_N_BB_theta(2) = 0.99
                                WE_f_N_BB_theta(3) = 1.1
                                WE_f_N_BB_theta_2(1) = 0.84
                                WE_f_N_BB_theta_2(2) = 0.97
                                WE_f_N_BB_theta_2(3) = 1.08
                        End Select

                        For Monat = 1 To 12
                            ' This is a two-stage lookup. Each of the three rows is first
                            ' interpolated over the month's source temperature at the points −5, 0
                            ' and 5. The three results then become the values at flow temperatures
                            ' 35, 45 and 55, read at the month's Nm_t_r_Mon_Nm. So Normal_f_N_BB
                            ' acts as the 35 point, WE_f_N_BB as the 45 point and WE_f_N_BB_2 as
                            ' the 55 point. Example for type 126 in January, source 1.7, first
                            ' row: 1 + 1.7 / 5 × (1.12 − 1) ≈ 1.041.
                            f_N_BB_Quelle(1) = Function_Interpolieren_3(Normal_theta_BB_bp_theta(1), Normal_theta_BB_bp_theta(2), Normal_theta_BB_bp_theta(3), Normal_f_N_BB(1), Normal_f_N_BB(2), Normal_f_N_BB(3), WP_theta_Quelle_m(Monat))
                            f_N_BB_Quelle(2) = Function_Interpolieren_3(Normal_theta_BB_bp_theta(1), Normal_theta_BB_bp_theta(2), Normal_theta_BB_bp_theta(3), WE_f_N_BB(1), WE_f_N_BB(2), WE_f_N_BB(3), WP_theta_Quelle_m(Monat))
                            f_N_BB_Quelle(3) = Function_Interpolieren_3(Normal_theta_BB_bp_theta(1), Normal_theta_BB_bp_theta(2), Normal_theta_BB_bp_theta(3), WE_f_N_BB_2(1), WE_f_N_BB_2(2), WE_f_N_BB_2(3), WP_theta_Quelle_m(Monat))
                            ' The three source-read values become the 35, 45 and 55 points and are
                            ' read at the month's flow. The result times Q_N is WE_Phi_K_m.
                            WE_f_N_BB_m(Monat) = Function_Interpolieren_3(Normal_theta_BB_bp(1), Normal_theta_BB_bp(2), Normal_theta_BB_bp(3), f_N_BB_Quelle(1), f_N_BB_Quelle(2), f_N_BB_Quelle(3), Nm_t_r_Mon_Nm(Monat))
                            f_N_BB_theta_Quelle(1) = Function_Interpolieren_3(Normal_theta_BB_bp_theta(1), Normal_theta_BB_bp_theta(2), Normal_theta_BB_bp_theta(3), Normal_f_N_BB_theta(1), Normal_f_N_BB_theta(2), Normal_f_N_BB_theta(3), WP_theta_Quelle_m(Monat))
                            f_N_BB_theta_Quelle(2) = Function_Interpolieren_3(Normal_theta_BB_bp_theta(1), Normal_theta_BB_bp_theta(2), Normal_theta_BB_bp_theta(3), WE_f_N_BB_theta(1), WE_f_N_BB_theta(2), WE_f_N_BB_theta(3), WP_theta_Quelle_m(Monat))
                            f_N_BB_theta_Quelle(3) = Function_Interpolieren_3(Normal_theta_BB_bp_theta(1), Normal_theta_BB_bp_theta(2), Normal_theta_BB_bp_theta(3), WE_f_N_BB_theta_2(1), WE_f_N_BB_theta_2(2), WE_f_N_BB_theta_2(3), WP_theta_Quelle_m(Monat))
                            ' BT counterpart. Because its rows equal the plain rows, it comes out
                            ' equal to WE_f_N_BB_m.
                            WE_f_N_BB_theta_m(Monat) = Function_Interpolieren_3(Normal_theta_BB_bp(1), Normal_theta_BB_bp(2), Normal_theta_BB_bp(3), f_N_BB_theta_Quelle(1), f_N_BB_theta_Quelle(2), f_N_BB_theta_Quelle(3), Nm_t_r_Mon_Nm(Monat))
                        Next

                        ' COP tables per year class. Classes 2 and 3 hold the same numbers and
                        ' differ only in the switch-on value.
                        Select Case Eingabe_WP_Baujahr
                            Case 0
                                ' Row for the 35 flow point at source −5, 0 and 5. COP rises with
                                ' the source temperature, from 2.7 to 3.5 for class 0.
                                f_N_BB(1) = 2.7
                                f_N_BB(2) = 3.1
                                f_N_BB(3) = 3.5
                                ' Rows for the 45 (_90) and 55 (_55) flow points. They are lower
                                ' than the 35 row at every source point.
                                WE_f_N_BB_90(1) = 2.2
                                WE_f_N_BB_90(2) = 2.5
                                WE_f_N_BB_90(3) = 2.8
                                WE_f_N_BB_55(1) = 1.6
                                WE_f_N_BB_55(2) = 1.9
                                WE_f_N_BB_55(3) = 2.2

                                f_N_BB_theta(1) = 2.7
                                f_N_BB_theta(2) = 3.1
                                f_N_BB_theta(3) = 3.5
                                WE_f_N_BB_theta_90(1) = 2.2
                                WE_f_N_BB_theta_90(2) = 2.5
                                WE_f_N_BB_theta_90(3) = 2.8
                                WE_f_N_BB_theta_55(1) = 1.6
                                WE_f_N_BB_theta_55(2) = 1.9
                                WE_f_N_BB_theta_55(3) = 2.2

                                ' Classes 0, 1 and 2 use 10; class 3 uses 5.
                                Normal_t_WPB_zuschaltung = 10

                            Case 1
                                f_N_BB(1) = 3
                                f_N_BB(2) = 3.5
                                f_N_BB(3) = 4
                                WE_f_N_BB_90(1) = 2.4
                                WE_f_N_BB_90(2) = 2.8
                                WE_f_N_BB_90(3) = 3.2
                                WE_f_N_BB_55(1) = 1.8
                                WE_f_N_BB_55(2) = 2
                                WE_f_N_BB_55(3) = 2.4

                                f_N_BB_theta(1) = 3
                                f_N_BB_theta(2) = 3.5
                                f_N_BB_theta(3) = 4
                                WE_f_N_BB_theta_90(1) = 2.4
                                WE_f_N_BB_theta_90(2) = 2.8
                                WE_f_N_BB_theta_90(3) = 3.2
                                WE_f_N_BB_theta_55(1) = 1.8
                                WE_f_N_BB_theta_55(2) = 2
                                WE_f_N_BB_theta_55(3) = 2.4

                                Normal_t_WPB_zuschaltung = 10

                            Case 2
                                f_N_BB(1) = 3.7
                                f_N_BB(2) = 4.3
                                f_N_BB(3) = 4.9
                                WE_f_N_BB_90(1) = 3
                                WE_f_N_BB_90(2) = 3.4
                                WE_f_N_BB_90(3) = 3.9
                                WE_f_N_BB_55(1) = 2.2
                                WE_f_N_BB_55(2) = 2.6
                                WE_f_N_BB_55(3) = 2.9

                                f_N_BB_theta(1) = 3.7
                                f_N_BB_theta(2) = 4.3
                                f_N_BB_theta(3) = 4.9
                                WE_f_N_BB_theta_90(1) = 3
                                WE_f_N_BB_theta_90(2) = 3.4
                                WE_f_N_BB_theta_90(3) = 3.9
                                WE_f_N_BB_theta_55(1) = 2.2
                                WE_f_N_BB_theta_55(2) = 2.6
                                WE_f_N_BB_theta_55(3) = 2.9

                                Normal_t_WPB_zuschaltung = 10

                            Case 3
                                f_N_BB(1) = 3.7
                                f_N_BB(2) = 4.3
                                f_N_BB(3) = 4.9
                                WE_f_N_BB_90(1) = 3
                                WE_f_N_BB_90(2) = 3.4
                                WE_f_N_BB_90(3) = 3.9
                                WE_f_N_BB_55(1) = 2.2
                                WE_f_N_BB_55(2) = 2.6
                                WE_f_N_BB_55(3) = 2.9

                                f_N_BB_theta(1) = 3.7
                                f_N_BB_theta(2) = 4.3
                                f_N_BB_theta(3) = 4.9
                                WE_f_N_BB_theta_90(1) = 3
                                WE_f_N_BB_theta_90(2) = 3.4
                                WE_f_N_BB_theta_90(3) = 3.9
                                WE_f_N_BB_theta_55(1) = 2.2
                                WE_f_N_BB_theta_55(2) = 2.6
                                WE_f_N_BB_theta_55(3) = 2.9

                                Normal_t_WPB_zuschaltung = 5

                        End Select

                        For Monat = 1 To 12
                            ' This is the same two-stage lookup for the COP factor. f_N_BB,
                            ' WE_f_N_BB_90 and WE_f_N_BB_55 are each read at the source
                            ' temperature, and the results become the 35, 45 and 55 flow points.
                            ' Only the _90 result arrays are filled for this type, and the single
                            ' band below reads only those.
                            f_N_K_Quelle(1) = Function_Interpolieren_3(Normal_theta_BB_bp_theta(1), Normal_theta_BB_bp_theta(2), Normal_theta_BB_bp_theta(3), f_N_BB(1), f_N_BB(2), f_N_BB(3), WP_theta_Quelle_m(Monat))
                            f_N_K_Quelle(2) = Function_Interpolieren_3(Normal_theta_BB_bp_theta(1), Normal_theta_BB_bp_theta(2), Normal_theta_BB_bp_theta(3), WE_f_N_BB_90(1), WE_f_N_BB_90(2), WE_f_N_BB_90(3), WP_theta_Quelle_m(Monat))
                            f_N_K_Quelle(3) = Function_Interpolieren_3(Normal_theta_BB_bp_theta(1), Normal_theta_BB_bp_theta(2), Normal_theta_BB_bp_theta(3), WE_f_N_BB_55(1), WE_f_N_BB_55(2), WE_f_N_BB_55(3), WP_theta_Quelle_m(Monat))
                            ' The second stage reads the three COP values at the month's flow;
                            ' only the band-2 result is stored.
                            WE_f_N_K_m_90(Monat) = Function_Interpolieren_3(Normal_theta_BB_bp(1), Normal_theta_BB_bp(2), Normal_theta_BB_bp(3), f_N_K_Quelle(1), f_N_K_Quelle(2), f_N_K_Quelle(3), Nm_t_r_Mon_Nm(Monat))
                            f_N_BT_Quelle(1) = Function_Interpolieren_3(Normal_theta_BB_bp_theta(1), Normal_theta_BB_bp_theta(2), Normal_theta_BB_bp_theta(3), f_N_BB_theta(1), f_N_BB_theta(2), f_N_BB_theta(3), WP_theta_Quelle_m(Monat))
                            f_N_BT_Quelle(2) = Function_Interpolieren_3(Normal_theta_BB_bp_theta(1), Normal_theta_BB_bp_theta(2), Normal_theta_BB_bp_theta(3), WE_f_N_BB_theta_90(1), WE_f_N_BB_theta_90(2), WE_f_N_BB_theta_90(3), WP_theta_Quelle_m(Monat))
                            f_N_BT_Quelle(3) = Function_Interpolieren_3(Normal_theta_BB_bp_theta(1), Normal_theta_BB_bp_theta(2), Normal_theta_BB_bp_theta(3), WE_f_N_BB_theta_55(1), WE_f_N_BB_theta_55(2), WE_f_N_BB_theta_55(3), WP_theta_Quelle_m(Monat))
                            WE_f_N_BT_m_90(Monat) = Function_Interpolieren_3(Normal_theta_BB_bp(1), Normal_theta_BB_bp(2), Normal_theta_BB_bp(3), f_N_BT_Quelle(1), f_N_BT_Quelle(2), f_N_BT_Quelle(3), Nm_t_r_Mon_Nm(Monat))
                        Next

                        'Bewertung der Heizflächenbelastung
                        WP_Q_VA_ges = .Q_N * Normal_f_N_BB(2)
                        ' The Q_VA line above uses Normal_f_N_BB(2), the source point 0, which is
                        ' 1 for every year class, so Q_VA equals Q_N. The flow-return weighting is
                        ' the same as for type 125.
                        WP_f_K_hz_70_110 = WP_Q_VA_ges / Eingabe_q_H_max * (DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur - DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur)
                        ' Same table lookup as type 125, using this type's switch-on value.
                        Normal_f_K_hz_70_110_mon = Function_Interpolieren_Tabelle_34(WP_f_K_hz_70_110, Normal_t_WPB_zuschaltung)

                        ' Only the _90 COP values exist for this type; the other COP arrays stay 0
                        ' and are never read.
                        For Monat = 1 To 12
                            WE_epsilon_K_m_90(Monat) = WE_f_N_K_m_90(Monat) * Normal_f_K_hz_70_110_mon
                            WE_epsilon_BT_m_90(Monat) = WE_f_N_BT_m_90(Monat) * Normal_f_K_hz_70_110_mon
                        Next

                        ' Only the WE powers are filled, and only the band-2 steps read them.
                        For Monat = 1 To 12
                            WE_Phi_K_m(Monat) = WE_f_N_BB_m(Monat) * .Q_N
                            WE_Phi_BT_m(Monat) = WE_f_N_BB_theta_m(Monat) * .Q_N
                        Next

                        ' The cap must be set before the monthly loop reads it.
                        WP_theta_VL_max = 55

                        ' Main loop for the single band. The steps follow band 2 of type 125,
                        ' except for the available-hours formula.
                        For Monat = 1 To 12
                            ' Equal flow and return give a factor of 1, as in type 125.
                            If Nm_t_r_Mon_Nm(Monat) - Nm_t_s_Mon_Nm(Monat) = 0 Then
                                f_theta_VL_m(Monat) = 1
                            Else
                                f_theta_VL_m(Monat) = 1 - (Math.Max(Nm_t_r_Mon_Nm(Monat), WP_theta_VL_max) - WP_theta_VL_max) / (Nm_t_r_Mon_Nm(Monat) - Nm_t_s_Mon_Nm(Monat))
                            End If

                            ' This type has only band 2, so only band 2's hour limits are
                            ' computed, using the WE powers.
                            t_BT_max_2(Monat) = Math.Max(Normal_Q_hp_gF(Monat) * f_theta_VL_m(Monat) / WE_Phi_BT_m(Monat), 0)
                            t_K_max_2(Monat) = Math.Max(Normal_Q_hp_gF(Monat) * f_theta_VL_m(Monat) / WE_Phi_K_m(Monat), 0)
                            t_HS_max_2(Monat) = Math.Max(Normal_Q_hp_gF(Monat) * f_theta_VL_m(Monat) / Eingabe_WP_t_uebertemperatur, 0)

                            ' All four counts are needed: index 0 is the base, and 1 to 3 weight
                            ' the shutoff hours. Mode 1 reduces no count in this type.
                            n_hours_0(Monat) = Function_WP_n_hours(Monat, 0)
                            n_hours_1(Monat) = Function_WP_n_hours(Monat, 1)
                            n_hours_2(Monat) = Function_WP_n_hours(Monat, 2)
                            n_hours_3(Monat) = Function_WP_n_hours(Monat, 3)

                            ' Calendar and shutoff hours, as in type 125.
                            t_Monat(Monat) = Normal_f_b_Anteil(Monat) * 24
                            t_EVU(Monat) = Normal_f_b_Anteil(Monat) * Eingabe_WP_EVU_Abschaltzeit

                            ' With one band, the base is all hours n_hours_0. Shutoff hours are
                            ' scaled by the share of hours counted in bands 1 to 3. Example:
                            ' n_hours_0 744, the three bands summing to 744 and t_EVU 62 give (744
                            ' − 62) × 744 / 744 = 682. n_hours_0 must not be 0.
                            t_verf_2(Monat) = (n_hours_0(Monat) - t_EVU(Monat) * ((n_hours_1(Monat) + n_hours_2(Monat) + n_hours_3(Monat)) / n_hours_0(Monat))) * (t_Monat(Monat) / n_hours_0(Monat))

                            ' Hour limits capped by the available hours.
                            t_BT_2(Monat) = Math.Min(t_verf_2(Monat), t_BT_max_2(Monat))
                            t_K_2(Monat) = Math.Min(t_verf_2(Monat), t_K_max_2(Monat))
                            t_HS_2(Monat) = Math.Min(t_verf_2(Monat), t_HS_max_2(Monat))

                            Select Case Eingabe_WP_Art_der_Beheizung
                                Case 0
                                    Q_w_m(Monat) = 0
                                Case 1
                                    ' Only heating type 1 brings in hot water.
                                    Q_w_m(Monat) = t_w_100_m(Monat)
                                Case 2
                                    Q_w_m(Monat) = 0
                            End Select

                            ' zeta_e_F is 1 here, so the whole hot-water value goes into the one
                            ' band.
                            Q_w_2(Monat) = Q_w_m(Monat) * Normal_zeta_e_F(Monat)

                            Select Case Eingabe_WP_Art_der_Beheizung
                                Case 0
                                    Q_zus_m(Monat) = 0
                                Case 1
                                    Q_zus_m(Monat) = 0
                                Case 2
                                    Q_zus_m(Monat) = 0
                            End Select

                            ' Backup demand stays 0, since every heating type sets Q_zus_m to 0.
                            Q_zus_2(Monat) = Q_zus_m(Monat) * Normal_zeta_e_F(Monat)

                            ' Backup hours for the single band.
                            t_zus_2(Monat) = Math_Min_3(Q_zus_2(Monat), t_HS_2(Monat), t_verf_2(Monat))

                            ' The reductions apply only with positive backup hours; otherwise the
                            ' unreduced limits carry through.
                            If t_zus_2(Monat) > 0 Then
                                t_K_red_2(Monat) = 1 - t_zus_2(Monat) / t_HS_2(Monat) * t_K_2(Monat)
                            Else
                                t_K_red_2(Monat) = t_K_2(Monat)
                            End If

                            If t_zus_2(Monat) > 0 Then
                                t_BT_red_2(Monat) = 1 - t_zus_2(Monat) / t_HS_2(Monat) * t_BT_2(Monat)
                            Else
                                t_BT_red_2(Monat) = t_BT_2(Monat)
                            End If

                            ' As in type 125, the hot-water reduction is gated on Q_zus.
                            If Q_zus_2(Monat) > 0 Then
                                Q_w_red_2(Monat) = 1 - t_zus_2(Monat) / t_HS_2(Monat) * Q_w_2(Monat)
                            Else
                                Q_w_red_2(Monat) = Q_w_2(Monat)
                            End If

                            ' Same decision as band 2 of type 125.
                            If t_verf_2(Monat) > 0 Then
                                If t_verf_2(Monat) >= t_zus_2(Monat) + t_K_red_2(Monat) + Q_w_2(Monat) Then
                                    If t_verf_2(Monat) < t_K_red_2(Monat) + Q_w_2(Monat) + t_zus_2(Monat) Then
                                        t_WP_2(Monat) = Math.Max(t_verf_2(Monat) - t_zus_2(Monat) - Q_w_2(Monat), 0)
                                    Else
                                        t_WP_2(Monat) = t_K_red_2(Monat)
                                    End If
                                Else
                                    t_WP_2(Monat) = Math.Min(t_verf_2(Monat) - t_zus_2(Monat) - Q_w_2(Monat), t_BT_red_2(Monat))
                                End If
                            Else
                                If t_verf_2(Monat) < t_K_red_2(Monat) + Q_w_2(Monat) + t_zus_2(Monat) Then
                                    t_WP_2(Monat) = Math.Max(t_verf_2(Monat) - t_zus_2(Monat) - Q_w_2(Monat), 0)
                                Else
                                    t_WP_2(Monat) = t_K_red_2(Monat)
                                End If
                            End If

                            ' Total hours and backup heat for the band.
                            t_ges_2(Monat) = t_zus_2(Monat) + t_WP_2(Monat)
                            Q_HS_2(Monat) = t_zus_2(Monat) * Eingabe_WP_t_uebertemperatur

                            ' Power between Phi_K and Phi_BT. Because the two are equal here, the
                            ' result is Phi_K whenever the band has hours.
                            If t_ges_2(Monat) > 0 Then
                                Phi_WP_2(Monat) = Math.Max(Math.Min((Normal_Q_hp_gF(Monat) * f_theta_VL_m(Monat) - Q_HS_2(Monat)) / t_ges_2(Monat), WE_Phi_BT_m(Monat)), WE_Phi_K_m(Monat))
                            Else
                                Phi_WP_2(Monat) = 0
                            End If

                            ' Heat-pump heat is hours times power.
                            Q_WP_2(Monat) = t_WP_2(Monat) * Phi_WP_2(Monat)

                            ' Run-time share, with 1 when hot water leaves no hours.
                            If t_verf_2(Monat) - Q_w_red_2(Monat) > 0 Then
                                f_Laufzeit_2(Monat) = t_ges_2(Monat) / (t_verf_2(Monat) - Q_w_red_2(Monat))
                            Else
                                f_Laufzeit_2(Monat) = 1
                            End If

                            ' Part-load factor for the band.
                            f_Pint_2(Monat) = Function_f_Pint(f_Laufzeit_2(Monat), Eingabe_WP_Warmeverteilsystem, Eingabe_WP_Wassergehalt, Eingabe_WP_Eigenschaften_Flaechenheizung, Eingabe_WP_Verlegeabstand)

                            ' With Phi_K equal to Phi_BT, the COP is the _90 K value whenever
                            ' there is power.
                            If Phi_WP_2(Monat) > 0 Then
                                If WE_Phi_K_m(Monat) - WE_Phi_BT_m(Monat) = 0 Then
                                    epsilon_WP_2(Monat) = WE_epsilon_K_m_90(Monat)
                                Else
                                    epsilon_WP_2(Monat) = (WE_epsilon_BT_m_90(Monat) - WE_epsilon_K_m_90(Monat)) / (WE_Phi_K_m(Monat) - WE_Phi_BT_m(Monat)) * (Phi_WP_2(Monat) - WE_Phi_BT_m(Monat)) + WE_epsilon_K_m_90(Monat)
                                End If
                            Else
                                epsilon_WP_2(Monat) = 0
                            End If

                            ' COP after the part-load factor.
                            epsilon_Pint_2(Monat) = epsilon_WP_2(Monat) * f_Pint_2(Monat)

                            ' Backup share; 0 for a band with no hours.
                            If t_zus_2(Monat) + t_WP_2(Monat) + Q_w_red_2(Monat) = 0 Then
                                f_zus_2(Monat) = 0
                            Else
                                f_zus_2(Monat) = t_zus_2(Monat) / (t_zus_2(Monat) + t_WP_2(Monat) + Q_w_red_2(Monat))
                            End If

                            ' No extra losses.
                            Q_V_2(Monat) = 0
                            Q_S_2(Monat) = 0
                            Q_VS_2(Monat) = Q_V_2(Monat) + Q_S_2(Monat)

                            'Hilfsenergie der Quellenpumpe
                            Dim dp_Pumpe_Quelle As Single = 40
                            ' Pump power is dp × V / (eta × 3.6). Example: Q_N 10 gives V ≈ 2.90
                            ' and P ≈ 40 × 2.90 / 1.08 ≈ 107. The value is the same every month
                            ' and is only recomputed inside the loop.
                            Dim V_Pumpe_Quelle As Single = .Q_N / 3.45
                            ' Pump constants, fixed in code. Q_N is the only input of the pump
                            ' power.
                            Dim eta_Pumpe_Quelle As Single = 0.3
                            P_aux_WP = dp_Pumpe_Quelle * V_Pumpe_Quelle / (eta_Pumpe_Quelle * 3.6)
                            ' The backup has no auxiliary power.
                            P_aux_zus = 0
                            ' Pump energy counts only over heat-pump hours, scaled by 0.001.
                            ' Example: P 107 over 500 hours gives about 53.7. With P_aux_zus at 0,
                            ' backup hours add nothing.
                            W_aux_2(Monat) = (P_aux_WP * t_WP_2(Monat) + P_aux_zus * t_ges_2(Monat)) * 0.001
                            ' Only the one band carries auxiliary energy, so this is the month's
                            ' total.
                            W_aux_m(Monat) = W_aux_2(Monat)
                            aux_W_tot_h_hpg_m(Monat) = W_aux_m(Monat)

                            ' With Q_VS at 0 and the aux term multiplied by 0, pump energy is not
                            ' taken off the heat-pump electricity. It enters only the factor's
                            ' denominator and the aux results.
                            If t_ges_2(Monat) = 0 Or epsilon_Pint_2(Monat) = 0 Then
                                W_WP_2(Monat) = 0
                            Else
                                W_WP_2(Monat) = (Q_WP_2(Monat) + Q_VS_2(Monat) * t_WP_2(Monat) / t_ges_2(Monat) - (1 - f_zus_2(Monat)) * 0 * W_aux_2(Monat)) / epsilon_Pint_2(Monat)
                            End If

                            ' Backup electricity, zero when the band has no hours.
                            If t_ges_2(Monat) = 0 Or Eingabe_WP_epsilon_HS = 0 Then
                                W_HS_2(Monat) = 0
                            Else
                                W_HS_2(Monat) = (Q_HS_2(Monat) + Q_VS_2(Monat) * t_zus_2(Monat) / t_ges_2(Monat) - f_zus_2(Monat) * 0 * W_aux_2(Monat)) / Eingabe_WP_epsilon_HS
                            End If

                            ' The band's electricity is the month's electricity.
                            W_2(Monat) = W_WP_2(Monat) + W_HS_2(Monat)
                            W_m(Monat) = W_2(Monat)

                            ' The floor is 0, so only heat not covered by heat pump and backup
                            ' remains. There is no h_hp_1 floor as in band 1 of type 125.
                            Q_Rest_2(Monat) = Math.Max(Normal_Q_h_gF(Monat) - Q_WP_2(Monat) - Q_HS_2(Monat), Normal_Q_h_gF(Monat) * 0)
                            Q_Rest_m(Monat) = Q_Rest_2(Monat)

                            ' Delivered energy is electricity plus uncovered heat.
                            Q_h_f_BW_m(Monat) = W_m(Monat) + Q_Rest_m(Monat)
                            Q_h_g_n_m(Monat) = Monatsausgabe_HW(Monat) - Q_h_f_BW_m(Monat) + W_aux_m(Monat)

                            ' The denominator includes the source-pump energy, so the same heat
                            ' and electricity give a lower factor than in type 125.
                            If Q_h_f_BW_m(Monat) + aux_W_tot_h_hpg_m(Monat) > 0 Then
                                Eta_H_g_m(Monat) = Monatsausgabe_HW(Monat) / (Q_h_f_BW_m(Monat) + aux_W_tot_h_hpg_m(Monat))
                            Else
                                Eta_H_g_m(Monat) = 0
                            End If
                        Next

                    ' Single band as in types 126 and 127, but with source points 10, 15 and 1000,
                    ' fixed source temperatures, and heating-limit codes 0 to 3.
                    Case 128

                        'Heizgrenztemperatur theta_HG
                        Select Case Eingabe_WP_Heizgrenztemperatur
                            ' For this type the heating-limit codes are 0 to 3, while types 125 to
                            ' 127 switch on the literal values 10, 12 and 15. The same stored
                            ' value therefore selects different limits per type. A value not
                            ' listed leaves theta_HG at 0.
                            Case 0
                                ' The beta derivation matches the other types; only the codes for
                                ' the fixed limits differ.
                                Normal_f_Beta_h = Function_beta_h_hp_a(Eingabe_q_H_max, Eingabe_theta_i, Eingabe_theta_e_min, Monatsausgabe_HW(0))
                                Eingabe_WP_theta_HG = Round(Eingabe_theta_i - (1 - Normal_f_Beta_h) * (Eingabe_theta_i - Eingabe_theta_e_min), 0)
                            Case 1
                                Eingabe_WP_theta_HG = 10
                            Case 2
                                Eingabe_WP_theta_HG = 12
                            Case 3
                                Eingabe_WP_theta_HG = 15
                        End Select

                        ' Same single-band setup as types 126 and 127.
                        For Monat = 1 To 12
                            Normal_E_H_Soll_m(Monat) = Function_WP_HDH_t(Monat, Eingabe_theta_i, Eingabe_WP_theta_HG)
                            Normal_zeta_e_F(Monat) = 1
                            Normal_Q_h_gF(Monat) = Monatsausgabe_HW(Monat) * Normal_zeta_e_F(Monat)
                            Normal_Q_h_g_m(Monat) = Normal_Q_h_gF(Monat)
                        Next

                        ' Same bivalence and h_hp_1 steps.
                        For Monat = 1 To 12
                            Normal_E_120_h(Monat) = Function_WP_HDH_theta_bp(Monat, Eingabe_theta_i, Eingabe_WP_theta_HG, Eingabe_WP_Bivalenztemperatur)
                            Normal_n_hours_HO(Monat) = Function_WP_n_hours_theta(Monat, Eingabe_WP_Bivalenztemperatur)
                            Normal_n_hours_A(Monat) = Function_WP_n_hours_theta(Monat, Eingabe_WP_Abschalttemperatur)

                            Select Case If(Normal_E_H_Soll_m(Monat) = 0, 0, Eingabe_WP_Betriebsmodus)
                                Case 0
                                    Normal_h_hp_1(Monat) = 0
                                Case 1
                                    Normal_h_hp_1(Monat) = Normal_E_120_h(Monat) / Normal_E_H_Soll_m(Monat)
                                Case 2
                                    Normal_h_hp_1(Monat) = (Normal_E_120_h(Monat) - (Eingabe_theta_i - Eingabe_WP_Bivalenztemperatur) * Normal_n_hours_HO(Monat)) / Normal_E_H_Soll_m(Monat)
                                Case 3
                                    Normal_h_hp_1(Monat) = (Normal_E_120_h(Monat) - (Eingabe_theta_i - Eingabe_WP_Bivalenztemperatur) * (Normal_n_hours_HO(Monat) - Normal_n_hours_A(Monat))) / Normal_E_H_Soll_m(Monat)
                            End Select

                            ' Heat for the heat pump, clamped to 0 up to the band heat.
                            Normal_Q_hp_gF(Monat) = Math.Min(Math.Max(Normal_Q_h_gF(Monat) - Normal_h_hp_1(Monat) * Normal_Q_h_g_m(Monat), 0), Normal_Q_h_gF(Monat))
                            Normal_Q_hp_m(Monat) = Normal_Q_hp_gF(Monat)
                        Next

                        ' Flow points for the second stage.
                        Normal_theta_BB_bp(1) = 35
                        Normal_theta_BB_bp(2) = 45
                        Normal_theta_BB_bp(3) = 55

                        ' The third source point lies far above every monthly source temperature
                        ' set below, and its row values are 0. Above 15 the factors therefore fall
                        ' linearly toward 0. Between 10 and 15 only the first two points matter:
                        ' 12.5 on the first power row gives 1 + 0.5 × (1.12 − 1) = 1.06.
                        Normal_theta_BB_bp_theta(1) = 10
                        ' The middle source point is 15; between it and 10 lies every
                        ' spring-to-autumn month set below.
                        Normal_theta_BB_bp_theta(2) = 15
                        Normal_theta_BB_bp_theta(3) = 1000

                        ' January, February, November and December lie below the lowest source
                        ' point of 10. Their factors depend on how Function_Interpolieren_3 treats
                        ' a value under its first point.
                        WP_theta_Quelle_m(1) = 9.5
                        ' Source temperatures from 9.4 to 11.9, the same for every year class.
                        WP_theta_Quelle_m(2) = 9.6
                        WP_theta_Quelle_m(3) = 10
                        WP_theta_Quelle_m(4) = 10.6
                        WP_theta_Quelle_m(5) = 11.2
                        WP_theta_Quelle_m(6) = 11.6
                        WP_theta_Quelle_m(7) = 11.9
                        WP_theta_Quelle_m(8) = 11.8
                        WP_theta_Quelle_m(9) = 11.2
                        WP_theta_Quelle_m(10) = 10.6
                        WP_theta_Quelle_m(11) = 9.9
                        WP_theta_Quelle_m(12) = 9.4

                        ' One power table for all year classes. In every row the value rises by
                        ' 0.12 from source 10 to 15.
                        Select Case Eingabe_WP_Baujahr
                            Case 0, 1, 2, 3
                                ' Row for the 35 flow point. The value 1 at source 10 also turns
                                ' Q_N into Q_VA.
                                Normal_f_N_BB(1) = 1
                                Normal_f_N_BB(2) = 1.12
                                ' The third source point carries 0 in every row, matching its far
                                ' position at 1000.
                                Normal_f_N_BB(3) = 0
                                ' Rows for the 45 and 55 flow points.
                                WE_f_N_BB(1) = 0.96
                                WE_f_N_BB(2) = 1.08
                                WE_f_N_BB(3) = 0
                                WE_f_N_BB_2(1) = 0.91
                                WE_f_N_BB_2(2) = 1.03
                                WE_f_N_BB_2(3) = 0
                                Normal_f_N_BB_theta(1) = 1
                                Normal_f_N_BB_theta(2) = 1.12
                                Normal_f_N_BB_theta(3) = 0
                                WE_f_N_BB_theta(1) = 0.96
                                WE_f_N_BB_theta(2) = 1.08
                                WE_f_N_BB_theta(3) = 0
                                WE_f_N_BB_theta_2(1) = 0.91
                                WE_f_N_BB_theta_2(2) = 1.03
                                WE_f_N_BB_theta_2(3) = 0
                        End Select

                        ' Same two-stage power lookup as types 126 and 127, over the source points
                        ' 10, 15 and 1000.
                        For Monat = 1 To 12
                            f_N_BB_Quelle(1) = Function_Interpolieren_3(Normal_theta_BB_bp_theta(1), Normal_theta_BB_bp_theta(2), Normal_theta_BB_bp_theta(3), Normal_f_N_BB(1), Normal_f_N_BB(2), Normal_f_N_BB(3), WP_theta_Quelle_m(Monat))
                            f_N_BB_Quelle(2) = Function_Interpolieren_3(Normal_theta_BB_bp_theta(1), Normal_theta_BB_bp_theta(2), Normal_theta_BB_bp_theta(3), WE_f_N_BB(1), WE_f_N_BB(2), WE_f_N_BB(3), WP_theta_Quelle_m(Monat))
                            f_N_BB_Quelle(3) = Function_Interpolieren_3(Normal_theta_BB_bp_theta(1), Normal_theta_BB_bp_theta(2), Normal_theta_BB_bp_theta(3), WE_f_N_BB_2(1), WE_f_N_BB_2(2), WE_f_N_BB_2(3), WP_theta_Quelle_m(Monat))
                            ' The result times Q_N becomes WE_Phi_K_m.
                            WE_f_N_BB_m(Monat) = Function_Interpolieren_3(Normal_theta_BB_bp(1), Normal_theta_BB_bp(2), Normal_theta_BB_bp(3), f_N_BB_Quelle(1), f_N_BB_Quelle(2), f_N_BB_Quelle(3), Nm_t_r_Mon_Nm(Monat))
                            f_N_BB_theta_Quelle(1) = Function_Interpolieren_3(Normal_theta_BB_bp_theta(1), Normal_theta_BB_bp_theta(2), Normal_theta_BB_bp_theta(3), Normal_f_N_BB_theta(1), Normal_f_N_BB_theta(2), Normal_f_N_BB_theta(3), WP_theta_Quelle_m(Monat))
                            f_N_BB_theta_Quelle(2) = Function_Interpolieren_3(Normal_theta_BB_bp_theta(1), Normal_theta_BB_bp_theta(2), Normal_theta_BB_bp_theta(3), WE_f_N_BB_theta(1), WE_f_N_BB_theta(2), WE_f_N_BB_theta(3), WP_theta_Quelle_m(Monat))
                            f_N_BB_theta_Quelle(3) = Function_Interpolieren_3(Normal_theta_BB_bp_theta(1), Normal_theta_BB_bp_theta(2), Normal_theta_BB_bp_theta(3), WE_f_N_BB_theta_2(1), WE_f_N_BB_theta_2(2), WE_f_N_BB_theta_2(3), WP_theta_Quelle_m(Monat))
                            WE_f_N_BB_theta_m(Monat) = Function_Interpolieren_3(Normal_theta_BB_bp(1), Normal_theta_BB_bp(2), Normal_theta_BB_bp(3), f_N_BB_theta_Quelle(1), f_N_BB_theta_Quelle(2), f_N_BB_theta_Quelle(3), Nm_t_r_Mon_Nm(Monat))
                        Next

                        ' COP table per year class. Every row ends in 0 at the far source point,
                        ' and classes 2 and 3 differ only in the switch-on value.
                        Select Case Eingabe_WP_Baujahr
                            Case 0
                                ' Row for the 35 flow point: 3.9 at source 10 and 4.3 at 15 for
                                ' class 0.
                                f_N_BB(1) = 3.9
                                f_N_BB(2) = 4.3
                                f_N_BB(3) = 0
                                ' Rows for the 45 (_90) and 55 (_55) flow points.
                                WE_f_N_BB_90(1) = 3.1
                                WE_f_N_BB_90(2) = 3.4
                                WE_f_N_BB_90(3) = 0
                                WE_f_N_BB_55(1) = 2.3
                                WE_f_N_BB_55(2) = 2.4
                                WE_f_N_BB_55(3) = 0

                                f_N_BB_theta(1) = 3.9
                                f_N_BB_theta(2) = 4.3
                                f_N_BB_theta(3) = 0
                                WE_f_N_BB_theta_90(1) = 3.1
                                WE_f_N_BB_theta_90(2) = 3.4
                                WE_f_N_BB_theta_90(3) = 0
                                WE_f_N_BB_theta_55(1) = 2.3
                                WE_f_N_BB_theta_55(2) = 2.4
                                WE_f_N_BB_theta_55(3) = 0

                                ' Classes 0, 1 and 2 use 10; class 3 uses 5.
                                Normal_t_WPB_zuschaltung = 10

                            Case 1
                                f_N_BB(1) = 4.6
                                f_N_BB(2) = 5
                                f_N_BB(3) = 0
                                WE_f_N_BB_90(1) = 3.7
                                WE_f_N_BB_90(2) = 3.9
                                WE_f_N_BB_90(3) = 0
                                WE_f_N_BB_55(1) = 2.7
                                WE_f_N_BB_55(2) = 2.9
                                WE_f_N_BB_55(3) = 0

                                f_N_BB_theta(1) = 4.6
                                f_N_BB_theta(2) = 5
                                f_N_BB_theta(3) = 0
                                WE_f_N_BB_theta_90(1) = 3.7
                                WE_f_N_BB_theta_90(2) = 3.9
                                WE_f_N_BB_theta_90(3) = 0
                                WE_f_N_BB_theta_55(1) = 2.7
                                WE_f_N_BB_theta_55(2) = 2.9
                                WE_f_N_BB_theta_55(3) = 0

                                Normal_t_WPB_zuschaltung = 10

                            Case 2
                                f_N_BB(1) = 5.5
                                f_N_BB(2) = 6
                                f_N_BB(3) = 0
                                WE_f_N_BB_90(1) = 4.4
                                WE_f_N_BB_90(2) = 4.7
                                WE_f_N_BB_90(3) = 0
                                WE_f_N_BB_55(1) = 3.2
                                WE_f_N_BB_55(2) = 3.5
                                WE_f_N_BB_55(3) = 0

                                f_N_BB_theta(1) = 5.5
                                f_N_BB_theta(2) = 6
                                f_N_BB_theta(3) = 0
                                WE_f_N_BB_theta_90(1) = 4.4
                                WE_f_N_BB_theta_90(2) = 4.7
                                WE_f_N_BB_theta_90(3) = 0
                                WE_f_N_BB_theta_55(1) = 3.2
                                WE_f_N_BB_theta_55(2) = 3.5
                                WE_f_N_BB_theta_55(3) = 0

                                Normal_t_WPB_zuschaltung = 10

                            Case 3
                                f_N_BB(1) = 5.5
                                f_N_BB(2) = 6
                                f_N_BB(3) = 0
                                WE_f_N_BB_90(1) = 4.4
                                WE_f_N_BB_90(2) = 4.7
                                WE_f_N_BB_90(3) = 0
                                WE_f_N_BB_55(1) = 3.2
                                WE_f_N_BB_55(2) = 3.5
                                WE_f_N_BB_55(3) = 0

                                f_N_BB_theta(1) = 5.5
                                f_N_BB_theta(2) = 6
                                f_N_BB_theta(3) = 0
                                WE_f_N_BB_theta_90(1) = 4.4
                                WE_f_N_BB_theta_90(2) = 4.7
                                WE_f_N_BB_theta_90(3) = 0
                                WE_f_N_BB_theta_55(1) = 3.2
                                WE_f_N_BB_theta_55(2) = 3.5
                                WE_f_N_BB_theta_55(3) = 0

                                Normal_t_WPB_zuschaltung = 5

                        End Select

                        For Monat = 1 To 12
                            ' This is the same two-stage lookup as for types 126 and 127, but over
                            ' the source points 10, 15 and 1000.
                            f_N_K_Quelle(1) = Function_Interpolieren_3(Normal_theta_BB_bp_theta(1), Normal_theta_BB_bp_theta(2), Normal_theta_BB_bp_theta(3), f_N_BB(1), f_N_BB(2), f_N_BB(3), WP_theta_Quelle_m(Monat))
                            f_N_K_Quelle(2) = Function_Interpolieren_3(Normal_theta_BB_bp_theta(1), Normal_theta_BB_bp_theta(2), Normal_theta_BB_bp_theta(3), WE_f_N_BB_90(1), WE_f_N_BB_90(2), WE_f_N_BB_90(3), WP_theta_Quelle_m(Monat))
                            f_N_K_Quelle(3) = Function_Interpolieren_3(Normal_theta_BB_bp_theta(1), Normal_theta_BB_bp_theta(2), Normal_theta_BB_bp_theta(3), WE_f_N_BB_55(1), WE_f_N_BB_55(2), WE_f_N_BB_55(3), WP_theta_Quelle_m(Monat))
                            ' Second stage at the month's flow; only the _90 result is kept.
                            WE_f_N_K_m_90(Monat) = Function_Interpolieren_3(Normal_theta_BB_bp(1), Normal_theta_BB_bp(2), Normal_theta_BB_bp(3), f_N_K_Quelle(1), f_N_K_Quelle(2), f_N_K_Quelle(3), Nm_t_r_Mon_Nm(Monat))
                            f_N_BT_Quelle(1) = Function_Interpolieren_3(Normal_theta_BB_bp_theta(1), Normal_theta_BB_bp_theta(2), Normal_theta_BB_bp_theta(3), f_N_BB_theta(1), f_N_BB_theta(2), f_N_BB_theta(3), WP_theta_Quelle_m(Monat))
                            f_N_BT_Quelle(2) = Function_Interpolieren_3(Normal_theta_BB_bp_theta(1), Normal_theta_BB_bp_theta(2), Normal_theta_BB_bp_theta(3), WE_f_N_BB_theta_90(1), WE_f_N_BB_theta_90(2), WE_f_N_BB_theta_90(3), WP_theta_Quelle_m(Monat))
                            f_N_BT_Quelle(3) = Function_Interpolieren_3(Normal_theta_BB_bp_theta(1), Normal_theta_BB_bp_theta(2), Normal_theta_BB_bp_theta(3), WE_f_N_BB_theta_55(1), WE_f_N_BB_theta_55(2), WE_f_N_BB_theta_55(3), WP_theta_Quelle_m(Monat))
                            WE_f_N_BT_m_90(Monat) = Function_Interpolieren_3(Normal_theta_BB_bp(1), Normal_theta_BB_bp(2), Normal_theta_BB_bp(3), f_N_BT_Quelle(1), f_N_BT_Quelle(2), f_N_BT_Quelle(3), Nm_t_r_Mon_Nm(Monat))
                        Next

                        'Bewertung der Heizflächenbelastung
                        WP_Q_VA_ges = .Q_N * Normal_f_N_BB(1)
                        ' The Q_VA line above uses Normal_f_N_BB(1), the source point 10, which is
                        ' 1 for every year class, so Q_VA equals Q_N.
                        WP_f_K_hz_70_110 = WP_Q_VA_ges / Eingabe_q_H_max * (DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur - DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur)
                        ' Same table lookup as the other types.
                        Normal_f_K_hz_70_110_mon = Function_Interpolieren_Tabelle_34(WP_f_K_hz_70_110, Normal_t_WPB_zuschaltung)

                        ' Only the _90 COP values exist, as in types 126 and 127.
                        For Monat = 1 To 12
                            WE_epsilon_K_m_90(Monat) = WE_f_N_K_m_90(Monat) * Normal_f_K_hz_70_110_mon
                            WE_epsilon_BT_m_90(Monat) = WE_f_N_BT_m_90(Monat) * Normal_f_K_hz_70_110_mon
                        Next

                        ' Only the WE powers are filled.
                        For Monat = 1 To 12
                            WE_Phi_K_m(Monat) = WE_f_N_BB_m(Monat) * .Q_N
                            WE_Phi_BT_m(Monat) = WE_f_N_BB_theta_m(Monat) * .Q_N
                        Next

                        WP_theta_VL_max = 55

                        ' Main loop with the same steps as types 126 and 127.
                        For Monat = 1 To 12
                            ' Equal flow and return give a factor of 1.
                            If Nm_t_r_Mon_Nm(Monat) - Nm_t_s_Mon_Nm(Monat) = 0 Then
                                f_theta_VL_m(Monat) = 1
                            Else
                                f_theta_VL_m(Monat) = 1 - (Math.Max(Nm_t_r_Mon_Nm(Monat), WP_theta_VL_max) - WP_theta_VL_max) / (Nm_t_r_Mon_Nm(Monat) - Nm_t_s_Mon_Nm(Monat))
                            End If

                            ' Hour limits for the single band.
                            t_BT_max_2(Monat) = Math.Max(Normal_Q_hp_gF(Monat) * f_theta_VL_m(Monat) / WE_Phi_BT_m(Monat), 0)
                            t_K_max_2(Monat) = Math.Max(Normal_Q_hp_gF(Monat) * f_theta_VL_m(Monat) / WE_Phi_K_m(Monat), 0)
                            t_HS_max_2(Monat) = Math.Max(Normal_Q_hp_gF(Monat) * f_theta_VL_m(Monat) / Eingabe_WP_t_uebertemperatur, 0)

                            n_hours_0(Monat) = Function_WP_n_hours(Monat, 0)
                            n_hours_1(Monat) = Function_WP_n_hours(Monat, 1)
                            n_hours_2(Monat) = Function_WP_n_hours(Monat, 2)
                            n_hours_3(Monat) = Function_WP_n_hours(Monat, 3)

                            t_Monat(Monat) = Normal_f_b_Anteil(Monat) * 24
                            t_EVU(Monat) = Normal_f_b_Anteil(Monat) * Eingabe_WP_EVU_Abschaltzeit

                            ' Same available-hours formula as types 126 and 127.
                            t_verf_2(Monat) = (n_hours_0(Monat) - t_EVU(Monat) * ((n_hours_1(Monat) + n_hours_2(Monat) + n_hours_3(Monat)) / n_hours_0(Monat))) * (t_Monat(Monat) / n_hours_0(Monat))

                            t_BT_2(Monat) = Math.Min(t_verf_2(Monat), t_BT_max_2(Monat))
                            t_K_2(Monat) = Math.Min(t_verf_2(Monat), t_K_max_2(Monat))
                            t_HS_2(Monat) = Math.Min(t_verf_2(Monat), t_HS_max_2(Monat))

                            Select Case Eingabe_WP_Art_der_Beheizung
                                Case 0
                                    Q_w_m(Monat) = 0
                                Case 1
                                    Q_w_m(Monat) = t_w_100_m(Monat)
                                Case 2
                                    Q_w_m(Monat) = 0
                            End Select

                            Q_w_2(Monat) = Q_w_m(Monat) * Normal_zeta_e_F(Monat)

                            Select Case Eingabe_WP_Art_der_Beheizung
                                Case 0
                                    Q_zus_m(Monat) = 0
                                Case 1
                                    Q_zus_m(Monat) = 0
                                Case 2
                                    Q_zus_m(Monat) = 0
                            End Select

                            Q_zus_2(Monat) = Q_zus_m(Monat) * Normal_zeta_e_F(Monat)

                            ' Backup hours, as in the other single-band types.
                            t_zus_2(Monat) = Math_Min_3(Q_zus_2(Monat), t_HS_2(Monat), t_verf_2(Monat))

                            If t_zus_2(Monat) > 0 Then
                                t_K_red_2(Monat) = 1 - t_zus_2(Monat) / t_HS_2(Monat) * t_K_2(Monat)
                            Else
                                t_K_red_2(Monat) = t_K_2(Monat)
                            End If

                            If t_zus_2(Monat) > 0 Then
                                t_BT_red_2(Monat) = 1 - t_zus_2(Monat) / t_HS_2(Monat) * t_BT_2(Monat)
                            Else
                                t_BT_red_2(Monat) = t_BT_2(Monat)
                            End If

                            If Q_zus_2(Monat) > 0 Then
                                Q_w_red_2(Monat) = 1 - t_zus_2(Monat) / t_HS_2(Monat) * Q_w_2(Monat)
                            Else
                                Q_w_red_2(Monat) = Q_w_2(Monat)
                            End If

                            ' Same decision as band 2 of type 125.
                            If t_verf_2(Monat) > 0 Then
                                If t_verf_2(Monat) >= t_zus_2(Monat) + t_K_red_2(Monat) + Q_w_2(Monat) Then
                                    If t_verf_2(Monat) < t_K_red_2(Monat) + Q_w_2(Monat) + t_zus_2(Monat) Then
                                        t_WP_2(Monat) = Math.Max(t_verf_2(Monat) - t_zus_2(Monat) - Q_w_2(Monat), 0)
                                    Else
                                        t_WP_2(Monat) = t_K_red_2(Monat)
                                    End If
                                Else
                                    t_WP_2(Monat) = Math.Min(t_verf_2(Monat) - t_zus_2(Monat) - Q_w_2(Monat), t_BT_red_2(Monat))
                                End If
                            Else
                                If t_verf_2(Monat) < t_K_red_2(Monat) + Q_w_2(Monat) + t_zus_2(Monat) Then
                                    t_WP_2(Monat) = Math.Max(t_verf_2(Monat) - t_zus_2(Monat) - Q_w_2(Monat), 0)
                                Else
                                    t_WP_2(Monat) = t_K_red_2(Monat)
                                End If
                            End If

                            t_ges_2(Monat) = t_zus_2(Monat) + t_WP_2(Monat)
                            Q_HS_2(Monat) = t_zus_2(Monat) * Eingabe_WP_t_uebertemperatur

                            If t_ges_2(Monat) > 0 Then
                                ' Power between Phi_K and Phi_BT, equal here.
                                Phi_WP_2(Monat) = Math.Max(Math.Min((Normal_Q_hp_gF(Monat) * f_theta_VL_m(Monat) - Q_HS_2(Monat)) / t_ges_2(Monat), WE_Phi_BT_m(Monat)), WE_Phi_K_m(Monat))
                            Else
                                Phi_WP_2(Monat) = 0
                            End If

                            Q_WP_2(Monat) = t_WP_2(Monat) * Phi_WP_2(Monat)

                            If t_verf_2(Monat) - Q_w_red_2(Monat) > 0 Then
                                f_Laufzeit_2(Monat) = t_ges_2(Monat) / (t_verf_2(Monat) - Q_w_red_2(Monat))
                            Else
                                f_Laufzeit_2(Monat) = 1
                            End If

                            ' Part-load factor for the band.
                            f_Pint_2(Monat) = Function_f_Pint(f_Laufzeit_2(Monat), Eingabe_WP_Warmeverteilsystem, Eingabe_WP_Wassergehalt, Eingabe_WP_Eigenschaften_Flaechenheizung, Eingabe_WP_Verlegeabstand)

                            If Phi_WP_2(Monat) > 0 Then
                                If WE_Phi_K_m(Monat) - WE_Phi_BT_m(Monat) = 0 Then
                                    epsilon_WP_2(Monat) = WE_epsilon_K_m_90(Monat)
                                Else
                                    epsilon_WP_2(Monat) = (WE_epsilon_BT_m_90(Monat) - WE_epsilon_K_m_90(Monat)) / (WE_Phi_K_m(Monat) - WE_Phi_BT_m(Monat)) * (Phi_WP_2(Monat) - WE_Phi_BT_m(Monat)) + WE_epsilon_K_m_90(Monat)
                                End If
                            Else
                                epsilon_WP_2(Monat) = 0
                            End If

                            epsilon_Pint_2(Monat) = epsilon_WP_2(Monat) * f_Pint_2(Monat)

                            If t_zus_2(Monat) + t_WP_2(Monat) + Q_w_red_2(Monat) = 0 Then
                                f_zus_2(Monat) = 0
                            Else
                                f_zus_2(Monat) = t_zus_2(Monat) / (t_zus_2(Monat) + t_WP_2(Monat) + Q_w_red_2(Monat))
                            End If

                            Q_V_2(Monat) = 0
                            Q_S_2(Monat) = 0
                            Q_VS_2(Monat) = Q_V_2(Monat) + Q_S_2(Monat)

                            'Hilfsenergie der Quellenpumpe
                            Dim dp_Pumpe_Quelle As Single = 40
                            ' Same source-pump power as in types 126 and 127.
                            Dim V_Pumpe_Quelle As Single = .Q_N / 3.45
                            Dim eta_Pumpe_Quelle As Single = 0.3
                            P_aux_WP = dp_Pumpe_Quelle * V_Pumpe_Quelle / (eta_Pumpe_Quelle * 3.6)
                            P_aux_zus = 0
                            ' Pump energy over heat-pump hours only.
                            W_aux_2(Monat) = (P_aux_WP * t_WP_2(Monat) + P_aux_zus * t_ges_2(Monat)) * 0.001
                            W_aux_m(Monat) = W_aux_2(Monat)
                            aux_W_tot_h_hpg_m(Monat) = W_aux_m(Monat)

                            If t_ges_2(Monat) = 0 Or epsilon_Pint_2(Monat) = 0 Then
                                W_WP_2(Monat) = 0
                            Else
                                ' The pump energy is not taken off here; the aux term is
                                ' multiplied by 0.
                                W_WP_2(Monat) = (Q_WP_2(Monat) + Q_VS_2(Monat) * t_WP_2(Monat) / t_ges_2(Monat) - (1 - f_zus_2(Monat)) * 0 * W_aux_2(Monat)) / epsilon_Pint_2(Monat)
                            End If

                            If t_ges_2(Monat) = 0 Or Eingabe_WP_epsilon_HS = 0 Then
                                W_HS_2(Monat) = 0
                            Else
                                W_HS_2(Monat) = (Q_HS_2(Monat) + Q_VS_2(Monat) * t_zus_2(Monat) / t_ges_2(Monat) - f_zus_2(Monat) * 0 * W_aux_2(Monat)) / Eingabe_WP_epsilon_HS
                            End If

                            W_2(Monat) = W_WP_2(Monat) + W_HS_2(Monat)
                            W_m(Monat) = W_2(Monat)

                            ' Uncovered heat, floored at 0.
                            Q_Rest_2(Monat) = Math.Max(Normal_Q_h_gF(Monat) - Q_WP_2(Monat) - Q_HS_2(Monat), Normal_Q_h_gF(Monat) * 0)
                            Q_Rest_m(Monat) = Q_Rest_2(Monat)

                            ' Delivered energy is electricity plus uncovered heat.
                            Q_h_f_BW_m(Monat) = W_m(Monat) + Q_Rest_m(Monat)
                            Q_h_g_n_m(Monat) = Monatsausgabe_HW(Monat) - Q_h_f_BW_m(Monat) + W_aux_m(Monat)

                            ' The factor includes the pump energy in its denominator.
                            If Q_h_f_BW_m(Monat) + aux_W_tot_h_hpg_m(Monat) > 0 Then
                                Eta_H_g_m(Monat) = Monatsausgabe_HW(Monat) / (Q_h_f_BW_m(Monat) + aux_W_tot_h_hpg_m(Monat))
                            Else
                                Eta_H_g_m(Monat) = 0
                            End If
                        Next

                    ' No setup for this type; control goes straight to the summary.
                    Case 129

                    ' Same as type 129: no setup, straight to the summary.
                    Case 130

                End Select

#Region "Berechnung Heizung 1 Od 2"

                ' Index 0 of these arrays takes the sum of months 1 to 12. For types 129 and 130,
                ' and any type not listed, every month is still 0. All outputs written below are
                ' then 0, and the annual factor is 0.
                aux_W_tot_h_hpg_m(0) = aux_W_tot_h_hpg_m(1) + aux_W_tot_h_hpg_m(2) + aux_W_tot_h_hpg_m(3) + aux_W_tot_h_hpg_m(4) + _
                                aux_W_tot_h_hpg_m(5) + aux_W_tot_h_hpg_m(6) + aux_W_tot_h_hpg_m(7) + aux_W_tot_h_hpg_m(8) + _
                                aux_W_tot_h_hpg_m(9) + aux_W_tot_h_hpg_m(10) + aux_W_tot_h_hpg_m(11) + aux_W_tot_h_hpg_m(12)

                ' Index 0 gets the sum of months 1 to 12; the annual factor divides by these sums.
                Q_h_f_BW_m(0) = Q_h_f_BW_m(1) + Q_h_f_BW_m(2) + Q_h_f_BW_m(3) + Q_h_f_BW_m(4) + _
                    Q_h_f_BW_m(5) + Q_h_f_BW_m(6) + Q_h_f_BW_m(7) + Q_h_f_BW_m(8) + _
                    Q_h_f_BW_m(9) + Q_h_f_BW_m(10) + Q_h_f_BW_m(11) + Q_h_f_BW_m(12)

                If Q_h_f_BW_m(0) + aux_W_tot_h_hpg_m(0) > 0 Then
                    ' The annual factor is the ratio of the annual sums, not the mean of the
                    ' monthly factors, so months with little heat weigh less. Example: months of
                    ' 3000 / 1000 and 500 / 500 give 3500 / 1500 ≈ 2.33, where the mean would be
                    ' 2.
                    Eta_H_g_Jahr = Monatsausgabe_HW(0) / (Q_h_f_BW_m(0) + aux_W_tot_h_hpg_m(0))
                Else
                    ' A year with no energy gets 0 instead of a division.
                    Eta_H_g_Jahr = 0
                End If

                ' Results are written for the same use whose inputs were read at the start.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Generator output and losses for this use are replaced with
                        ' Nullnummer(0). Auxiliary and delivered energy take the monthly values
                        ' computed above.
                        .Q_h_g_Normal = Nullnummer(0)
                        ' Losses are replaced with Nullnummer(0) as well.
                        .Q_h_g_l_Normal = Nullnummer(0)
                        ' Monthly aux values. Jahr is taken from the structure afterwards, so it
                        ' must come after the months.
                        .Q_h_g_aux_Normal.Januar = aux_W_tot_h_hpg_m(1)
                        .Q_h_g_aux_Normal.Februar = aux_W_tot_h_hpg_m(2)
                        .Q_h_g_aux_Normal.Maerz = aux_W_tot_h_hpg_m(3)
                        .Q_h_g_aux_Normal.April = aux_W_tot_h_hpg_m(4)
                        .Q_h_g_aux_Normal.Mai = aux_W_tot_h_hpg_m(5)
                        .Q_h_g_aux_Normal.Juni = aux_W_tot_h_hpg_m(6)
                        .Q_h_g_aux_Normal.Juli = aux_W_tot_h_hpg_m(7)
                        .Q_h_g_aux_Normal.August = aux_W_tot_h_hpg_m(8)
                        .Q_h_g_aux_Normal.September = aux_W_tot_h_hpg_m(9)
                        .Q_h_g_aux_Normal.Oktober = aux_W_tot_h_hpg_m(10)
                        .Q_h_g_aux_Normal.November = aux_W_tot_h_hpg_m(11)
                        .Q_h_g_aux_Normal.Dezember = aux_W_tot_h_hpg_m(12)
                        ' The annual field is taken after all twelve months are written.
                        .Q_h_g_aux_Normal.Jahr = Jahressumme(.Q_h_g_aux_Normal)

                        ' Delivered energy per month, with the annual field taken afterwards.
                        .Q_h_f_BW_Normal.Januar = Q_h_f_BW_m(1)
                        .Q_h_f_BW_Normal.Februar = Q_h_f_BW_m(2)
                        .Q_h_f_BW_Normal.Maerz = Q_h_f_BW_m(3)
                        .Q_h_f_BW_Normal.April = Q_h_f_BW_m(4)
                        .Q_h_f_BW_Normal.Mai = Q_h_f_BW_m(5)
                        .Q_h_f_BW_Normal.Juni = Q_h_f_BW_m(6)
                        .Q_h_f_BW_Normal.Juli = Q_h_f_BW_m(7)
                        .Q_h_f_BW_Normal.August = Q_h_f_BW_m(8)
                        .Q_h_f_BW_Normal.September = Q_h_f_BW_m(9)
                        .Q_h_f_BW_Normal.Oktober = Q_h_f_BW_m(10)
                        .Q_h_f_BW_Normal.November = Q_h_f_BW_m(11)
                        .Q_h_f_BW_Normal.Dezember = Q_h_f_BW_m(12)
                        .Q_h_f_BW_Normal.Jahr = Jahressumme(.Q_h_f_BW_Normal)

                        ' Only the annual field of the factor is set; the monthly factors in
                        ' Eta_H_g_m are not copied to the results.
                        .Q_h_Arbeitszahl_Normal.Jahr = Eta_H_g_Jahr

                    Case VarNutzung.WE
                        ' The same writes go to the WE fields.
                        .Q_h_g_WE = Nullnummer(0)
                        .Q_h_g_l_WE = Nullnummer(0)
                        .Q_h_g_aux_WE.Januar = aux_W_tot_h_hpg_m(1)
                        .Q_h_g_aux_WE.Februar = aux_W_tot_h_hpg_m(2)
                        .Q_h_g_aux_WE.Maerz = aux_W_tot_h_hpg_m(3)
                        .Q_h_g_aux_WE.April = aux_W_tot_h_hpg_m(4)
                        .Q_h_g_aux_WE.Mai = aux_W_tot_h_hpg_m(5)
                        .Q_h_g_aux_WE.Juni = aux_W_tot_h_hpg_m(6)
                        .Q_h_g_aux_WE.Juli = aux_W_tot_h_hpg_m(7)
                        .Q_h_g_aux_WE.August = aux_W_tot_h_hpg_m(8)
                        .Q_h_g_aux_WE.September = aux_W_tot_h_hpg_m(9)
                        .Q_h_g_aux_WE.Oktober = aux_W_tot_h_hpg_m(10)
                        .Q_h_g_aux_WE.November = aux_W_tot_h_hpg_m(11)
                        .Q_h_g_aux_WE.Dezember = aux_W_tot_h_hpg_m(12)
                        ' Annual aux total for WE, taken after the months.
                        .Q_h_g_aux_WE.Jahr = Jahressumme(.Q_h_g_aux_WE)

                        .Q_h_f_BW_WE.Januar = Q_h_f_BW_m(1)
                        .Q_h_f_BW_WE.Februar = Q_h_f_BW_m(2)
                        .Q_h_f_BW_WE.Maerz = Q_h_f_BW_m(3)
                        .Q_h_f_BW_WE.April = Q_h_f_BW_m(4)
                        .Q_h_f_BW_WE.Mai = Q_h_f_BW_m(5)
                        .Q_h_f_BW_WE.Juni = Q_h_f_BW_m(6)
                        .Q_h_f_BW_WE.Juli = Q_h_f_BW_m(7)
                        .Q_h_f_BW_WE.August = Q_h_f_BW_m(8)
                        .Q_h_f_BW_WE.September = Q_h_f_BW_m(9)
                        .Q_h_f_BW_WE.Oktober = Q_h_f_BW_m(10)
                        .Q_h_f_BW_WE.November = Q_h_f_BW_m(11)
                        .Q_h_f_BW_WE.Dezember = Q_h_f_BW_m(12)
                        ' Annual delivered energy for WE, taken after the months.
                        .Q_h_f_BW_WE.Jahr = Jahressumme(.Q_h_f_BW_WE)

                        ' As for Nutz, only the annual factor is stored.
                        .Q_h_Arbeitszahl_WE.Jahr = Eta_H_g_Jahr
                End Select

#End Region

            End With

        Catch Ex As Exception
            ' Any failure shows the message and stack trace in a modal box and then returns
            ' normally, and the caller gets no exception. Results written before the failure stay;
            ' those not yet reached keep their previous values.
            MsgBox(Ex.Message & "/" & Ex.StackTrace)
        End Try

    End Sub

#End Region

#End Region

End Class
