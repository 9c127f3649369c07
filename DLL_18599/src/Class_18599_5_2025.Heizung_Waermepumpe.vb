' Computes, for one heating system of one zone, the monthly final energy, auxiliary energy and
' annual performance factor of a heat pump, and writes them into the zone results for either the
' Nutz or the WE profile. A single method drives the whole chain: it reads settings from
' DLL_Zone.Heizung(DLL_Anlagennummer), builds the monthly heat output demand and loads standard or
' product data sets. It then derives capacities and COPs at the -7, +2 and +7 points and splits
' each month into outdoor temperature bands. The band results pass through backup, operating time,
' COP correction and energy equations. All intermediate values live in one freshly created
' Var_Erzeuger_Waermepumpe, so each call starts from new arrays, while members such as DLL_Zone,
' DLL_Anlagennummer, DLL_theta_e_min, d_h_rB and the per-profile hot water inputs must already
' hold the zone's data.
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_5_2025


    ''' <summary>
    ''' Nutzung selects which profile's inputs are read and which result fields are written; only
    ''' Nutz and WE lead to written results. The method returns nothing: its output is the set of
    ''' monthly series and the annual performance factor stored into DLL_Zone_Ergebnisse at the end,
    ''' so a caller reads those fields after the call. Calling it once per profile fills the two
    ''' profiles independently, because the generator object is created anew each time.
    ''' </summary>
    Public Sub Berechnung_Heizung_Waermepumpe(Nutzung As VarNutzung)

        ' Every step below runs inside this block, so a failure in any called equation or data set
        ' lookup stops all remaining steps at that point.
        Try


            ' The outer With is shadowed by the inner one below, so every leading dot from there
            ' on refers to the generator object; zone results are therefore written with their
            ' full DLL_Zone_Ergebnisse name.
            With DLL_Zone_Ergebnisse

                'VL = Vorlauf mit : G = Gerät
                Dim DL_Erzeuger_WP As New Var_Erzeuger_Waermepumpe

                ' All settings, arrays and intermediate results of the calculation are held on
                ' this local object; nothing of it survives the call except what is copied into
                ' the zone results at the end.
                With DL_Erzeuger_WP

                    ' Berechnungsart decides further down whether the standard data sets (0) or
                    ' the product data sets (1) feed the capacity and COP chain, and which
                    ' capacity is divided when the auxiliary flow volume is computed for the air
                    ' source types.
                    .Berechnungsart = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Berechnungsart

                    ' Betriebsmodus is kept as entered and later chooses among the backup variants
                    ' passed to Gleichung_128 and Gleichung_127_132_135_138.
                    .Betriebsmodus = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Betriebsmodus

                    ' Betriebsart collapses the mode into two values for Gleichung_100: mode 0
                    ' gives 0, modes 1 to 3 give 1. Any other mode value matches no case and
                    ' leaves Betriebsart at the default of the new object.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).WP_Betriebsmodus
                        Case 0
                            .Betriebsart = 0
                        Case 1, 2, 3
                            .Betriebsart = 1
                    End Select

                    ' A heating limit that compares equal to Nothing, the default of its type,
                    ' falls back to 12; any other entered value is taken over and later mapped by
                    ' the Select Case on Heizgrenztemperatur.
                    If DLL_Zone.Heizung(DLL_Anlagennummer).WP_Heizgrenztemperatur = Nothing OrElse DLL_Zone.Heizung(DLL_Anlagennummer).WP_Heizgrenztemperatur = Nothing Then
                        .Heizgrenztemperatur = 12
                    Else
                        .Heizgrenztemperatur = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Heizgrenztemperatur
                    End If
                    ' Art_Regelung feeds Gleichung_121 and Gleichung_122 in the branches for types
                    ' 125 to 128, 133 and 134; the standard path of types 129 to 132 passes 0
                    ' instead.
                    .Art_Regelung = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Regelung
                    ' Art_Beheizung also gates the monthly hot water hours below: 0 sets them to
                    ' zero, any other value copies the profile's hours, unless the type is 129 to
                    ' 132.
                    .Art_Beheizung = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Art_Beheizung '1 = Wandheizung, zweite Eingabe: Kleinwasser-Wärmepumpe; 0 = Konvektor, erste Eingabe

                    ' Art_Uebergabe is read only by Gleichung_162, which is used for types outside
                    ' 129 to 132.
                    .Art_Uebergabe = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Warmeverteilsystem
                    ' Both construction year flags are passed together, with Erzeuger_Typ, to each
                    ' of the four data set lookups below.
                    .Baujahr_Luft_Wasser = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Baujahr_2026_Luft_Wasser
                    .Baujahr_alle_anderen = DLL_Zone.Heizung(DLL_Anlagennummer).WP_Baujahr_2026_alle_anderen
                    ' t_off_hp_day enters the sizing in Gleichung_107 and the time corrections in
                    ' Gleichung_145 and Gleichung_146.
                    .t_off_hp_day = DLL_Zone.Heizung(DLL_Anlagennummer).WP_EVU_Abschaltzeit

                    ' Only the January value of the zone's maximum heating load is used, divided
                    ' by 1000; for example 8500 becomes 8.5. This single value sizes the heat pump
                    ' through Gleichung_106 in the standard paths and Gleichung_102 in the product
                    ' paths.
                    .Q_h_max = DLL_Zone.Q_h_max.Januar / 1000
                    ' A fixed daily operating span passed to Gleichung_124 for every band and
                    ' month; it is not read from the zone.
                    .t_h_op_day = 17 'Heizbetrieb täglich von Start bis 17 Uhr
                    ' These locals are filled from the profile chosen by Nutzung just below and
                    ' are read by the type branches and band loops that follow.
                    Dim Q_w_outg_max As Single
                    Dim Summe As VarErgebnisse
                    Dim theta_h_int_set As Single
                    Dim t_w_gen_op_sng_year As VarErgebnisse
                    Dim t_w_gen_op_combi_year As VarErgebnisse
                    Dim theta_VL_av_year As VarErgebnisse

                    ' Only Nutz and WE are handled. For any other value, Q_w_outg_max, Summe,
                    ' theta_h_int_set and the three monthly series keep their defaults, and
                    ' everything below runs on those.
                    Select Case Nutzung

                        ' For Nutz, the monthly heat output demand is formed first, so that Summe
                        ' can take the finished series including its annual total.
                        Case VarNutzung.Nutz

                            Q_w_outg_max = DLL_Q_w_outg_max_Nutz
                            ' Monthly demand at the generator output: the four shares are added
                            ' and the solar share is subtracted. For example 100 + 20 + 15 + 5 -
                            ' 30 gives 110. Nothing here limits the result, so a solar share
                            ' larger than the rest yields a negative month.
                            DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_Normal.Januar = (DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.Januar + DLL_Zone_Ergebnisse.Q_h_ce_Normal.Januar + DLL_Zone_Ergebnisse.Q_h_d_Normal.Januar + DLL_Zone_Ergebnisse.Q_h_s_Normal.Januar - DLL_Zone_Ergebnisse.Q_h_sol_Normal.Januar)
                            DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_Normal.Februar = (DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.Februar + DLL_Zone_Ergebnisse.Q_h_ce_Normal.Februar + DLL_Zone_Ergebnisse.Q_h_d_Normal.Februar + DLL_Zone_Ergebnisse.Q_h_s_Normal.Februar - DLL_Zone_Ergebnisse.Q_h_sol_Normal.Februar)
                            DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_Normal.Maerz = (DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.Maerz + DLL_Zone_Ergebnisse.Q_h_ce_Normal.Maerz + DLL_Zone_Ergebnisse.Q_h_d_Normal.Maerz + DLL_Zone_Ergebnisse.Q_h_s_Normal.Maerz - DLL_Zone_Ergebnisse.Q_h_sol_Normal.Maerz)
                            DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_Normal.April = (DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.April + DLL_Zone_Ergebnisse.Q_h_ce_Normal.April + DLL_Zone_Ergebnisse.Q_h_d_Normal.April + DLL_Zone_Ergebnisse.Q_h_s_Normal.April - DLL_Zone_Ergebnisse.Q_h_sol_Normal.April)
                            DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_Normal.Mai = (DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.Mai + DLL_Zone_Ergebnisse.Q_h_ce_Normal.Mai + DLL_Zone_Ergebnisse.Q_h_d_Normal.Mai + DLL_Zone_Ergebnisse.Q_h_s_Normal.Mai - DLL_Zone_Ergebnisse.Q_h_sol_Normal.Mai)
                            DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_Normal.Juni = (DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.Juni + DLL_Zone_Ergebnisse.Q_h_ce_Normal.Juni + DLL_Zone_Ergebnisse.Q_h_d_Normal.Juni + DLL_Zone_Ergebnisse.Q_h_s_Normal.Juni - DLL_Zone_Ergebnisse.Q_h_sol_Normal.Juni)
                            DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_Normal.Juli = (DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.Juli + DLL_Zone_Ergebnisse.Q_h_ce_Normal.Juli + DLL_Zone_Ergebnisse.Q_h_d_Normal.Juli + DLL_Zone_Ergebnisse.Q_h_s_Normal.Juli - DLL_Zone_Ergebnisse.Q_h_sol_Normal.Juli)
                            DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_Normal.August = (DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.August + DLL_Zone_Ergebnisse.Q_h_ce_Normal.August + DLL_Zone_Ergebnisse.Q_h_d_Normal.August + DLL_Zone_Ergebnisse.Q_h_s_Normal.August - DLL_Zone_Ergebnisse.Q_h_sol_Normal.August)
                            DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_Normal.September = (DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.September + DLL_Zone_Ergebnisse.Q_h_ce_Normal.September + DLL_Zone_Ergebnisse.Q_h_d_Normal.September + DLL_Zone_Ergebnisse.Q_h_s_Normal.September - DLL_Zone_Ergebnisse.Q_h_sol_Normal.September)
                            DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_Normal.Oktober = (DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.Oktober + DLL_Zone_Ergebnisse.Q_h_ce_Normal.Oktober + DLL_Zone_Ergebnisse.Q_h_d_Normal.Oktober + DLL_Zone_Ergebnisse.Q_h_s_Normal.Oktober - DLL_Zone_Ergebnisse.Q_h_sol_Normal.Oktober)
                            DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_Normal.November = (DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.November + DLL_Zone_Ergebnisse.Q_h_ce_Normal.November + DLL_Zone_Ergebnisse.Q_h_d_Normal.November + DLL_Zone_Ergebnisse.Q_h_s_Normal.November - DLL_Zone_Ergebnisse.Q_h_sol_Normal.November)
                            DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_Normal.Dezember = (DLL_Zone_Ergebnisse.Q_h_b_Anteil_Normal.Dezember + DLL_Zone_Ergebnisse.Q_h_ce_Normal.Dezember + DLL_Zone_Ergebnisse.Q_h_d_Normal.Dezember + DLL_Zone_Ergebnisse.Q_h_s_Normal.Dezember - DLL_Zone_Ergebnisse.Q_h_sol_Normal.Dezember)
                            ' The annual total must be taken after all twelve months are written,
                            ' because Jahressumme is given the same series whose monthly fields
                            ' were just set.
                            DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_Normal)

                            ' Summe carries this series into Q_h_Stern_outg; its Jahr field
                            ' becomes index 0 there and is the numerator of the annual performance
                            ' factor.
                            Summe = DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_Normal
                            ' The profile's heating set temperature is passed to the flow
                            ' temperature equations, the degree-hour sums, Gleichung_125 and the
                            ' backup equations 126, 131, 134 and 140.
                            theta_h_int_set = DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung
                            ' The five entries of the profile's hot water hours are combined with
                            ' DLL_Anteil by Addition_Anteil into one monthly series; indexes 0 to
                            ' 4 are all read, so each array must hold at least five entries.
                            t_w_gen_op_sng_year = Addition_Anteil(DLL_t_w_gen_op_sng_Nutz(0), DLL_t_w_gen_op_sng_Nutz(1), DLL_t_w_gen_op_sng_Nutz(2), DLL_t_w_gen_op_sng_Nutz(3), DLL_t_w_gen_op_sng_Nutz(4), DLL_Anteil)
                            t_w_gen_op_combi_year = Addition_Anteil(DLL_t_w_gen_op_combi_Nutz(0), DLL_t_w_gen_op_combi_Nutz(1), DLL_t_w_gen_op_combi_Nutz(2), DLL_t_w_gen_op_combi_Nutz(3), DLL_t_w_gen_op_combi_Nutz(4), DLL_Anteil)
                            ' The profile's monthly mean flow temperature is later read only by
                            ' the f_T step of the air source types 126 to 128, 133 and 134.
                            theta_VL_av_year = DLL_Zone_Ergebnisse.V_VL_m_g_Normal
                        ' The WE branch mirrors Nutz with the WE fields of the zone results and
                        ' the WE profile inputs; a change to one branch normally needs the same
                        ' change in the other.
                        Case VarNutzung.WE
                            Q_w_outg_max = DLL_Q_w_outg_max_WE
                            DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_WE.Januar = (DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.Januar + DLL_Zone_Ergebnisse.Q_h_ce_WE.Januar + DLL_Zone_Ergebnisse.Q_h_d_WE.Januar + DLL_Zone_Ergebnisse.Q_h_s_WE.Januar - DLL_Zone_Ergebnisse.Q_h_sol_WE.Januar)
                            DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_WE.Februar = (DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.Februar + DLL_Zone_Ergebnisse.Q_h_ce_WE.Februar + DLL_Zone_Ergebnisse.Q_h_d_WE.Februar + DLL_Zone_Ergebnisse.Q_h_s_WE.Februar - DLL_Zone_Ergebnisse.Q_h_sol_WE.Februar)
                            DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_WE.Maerz = (DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.Maerz + DLL_Zone_Ergebnisse.Q_h_ce_WE.Maerz + DLL_Zone_Ergebnisse.Q_h_d_WE.Maerz + DLL_Zone_Ergebnisse.Q_h_s_WE.Maerz - DLL_Zone_Ergebnisse.Q_h_sol_WE.Maerz)
                            DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_WE.April = (DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.April + DLL_Zone_Ergebnisse.Q_h_ce_WE.April + DLL_Zone_Ergebnisse.Q_h_d_WE.April + DLL_Zone_Ergebnisse.Q_h_s_WE.April - DLL_Zone_Ergebnisse.Q_h_sol_WE.April)
                            DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_WE.Mai = (DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.Mai + DLL_Zone_Ergebnisse.Q_h_ce_WE.Mai + DLL_Zone_Ergebnisse.Q_h_d_WE.Mai + DLL_Zone_Ergebnisse.Q_h_s_WE.Mai - DLL_Zone_Ergebnisse.Q_h_sol_WE.Mai)
                            DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_WE.Juni = (DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.Juni + DLL_Zone_Ergebnisse.Q_h_ce_WE.Juni + DLL_Zone_Ergebnisse.Q_h_d_WE.Juni + DLL_Zone_Ergebnisse.Q_h_s_WE.Juni - DLL_Zone_Ergebnisse.Q_h_sol_WE.Juni)
                            DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_WE.Juli = (DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.Juli + DLL_Zone_Ergebnisse.Q_h_ce_WE.Juli + DLL_Zone_Ergebnisse.Q_h_d_WE.Juli + DLL_Zone_Ergebnisse.Q_h_s_WE.Juli - DLL_Zone_Ergebnisse.Q_h_sol_WE.Juli)
                            DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_WE.August = (DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.August + DLL_Zone_Ergebnisse.Q_h_ce_WE.August + DLL_Zone_Ergebnisse.Q_h_d_WE.August + DLL_Zone_Ergebnisse.Q_h_s_WE.August - DLL_Zone_Ergebnisse.Q_h_sol_WE.August)
                            DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_WE.September = (DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.September + DLL_Zone_Ergebnisse.Q_h_ce_WE.September + DLL_Zone_Ergebnisse.Q_h_d_WE.September + DLL_Zone_Ergebnisse.Q_h_s_WE.September - DLL_Zone_Ergebnisse.Q_h_sol_WE.September)
                            DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_WE.Oktober = (DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.Oktober + DLL_Zone_Ergebnisse.Q_h_ce_WE.Oktober + DLL_Zone_Ergebnisse.Q_h_d_WE.Oktober + DLL_Zone_Ergebnisse.Q_h_s_WE.Oktober - DLL_Zone_Ergebnisse.Q_h_sol_WE.Oktober)
                            DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_WE.November = (DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.November + DLL_Zone_Ergebnisse.Q_h_ce_WE.November + DLL_Zone_Ergebnisse.Q_h_d_WE.November + DLL_Zone_Ergebnisse.Q_h_s_WE.November - DLL_Zone_Ergebnisse.Q_h_sol_WE.November)
                            DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_WE.Dezember = (DLL_Zone_Ergebnisse.Q_h_b_Anteil_WE.Dezember + DLL_Zone_Ergebnisse.Q_h_ce_WE.Dezember + DLL_Zone_Ergebnisse.Q_h_d_WE.Dezember + DLL_Zone_Ergebnisse.Q_h_s_WE.Dezember - DLL_Zone_Ergebnisse.Q_h_sol_WE.Dezember)
                            DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_WE)

                            ' From here on the calculation no longer depends on Nutzung until the
                            ' write-back at the end.
                            Summe = DLL_Zone_Ergebnisse.Q_h_outg_mit_Solarabzug_WE
                            theta_h_int_set = DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung
                            t_w_gen_op_sng_year = Addition_Anteil(DLL_t_w_gen_op_sng_WE(0), DLL_t_w_gen_op_sng_WE(1), DLL_t_w_gen_op_sng_WE(2), DLL_t_w_gen_op_sng_WE(3), DLL_t_w_gen_op_sng_WE(4), DLL_Anteil)
                            t_w_gen_op_combi_year = Addition_Anteil(DLL_t_w_gen_op_combi_WE(0), DLL_t_w_gen_op_combi_WE(1), DLL_t_w_gen_op_combi_WE(2), DLL_t_w_gen_op_combi_WE(3), DLL_t_w_gen_op_combi_WE(4), DLL_Anteil)
                            theta_VL_av_year = DLL_Zone_Ergebnisse.V_VL_m_g_WE
                    End Select

                    ' ReDim with upper bound 12 gives indexes 0 to 12; months use 1 to 12, so
                    ' index 0 of the day counts stays 0 and no monthly loop reads it.
                    ReDim .d_mth(12) 'Number of days a month

                    .d_mth(1) = Konstante.Anzahl_Tage.Januar 'Tage im Monat
                    .d_mth(2) = Konstante.Anzahl_Tage.Februar 'Tage im Monat
                    .d_mth(3) = Konstante.Anzahl_Tage.Maerz 'Tage im Monat
                    .d_mth(4) = Konstante.Anzahl_Tage.April 'Tage im Monat
                    .d_mth(5) = Konstante.Anzahl_Tage.Mai 'Tage im Monat
                    .d_mth(6) = Konstante.Anzahl_Tage.Juni 'Tage im Monat
                    .d_mth(7) = Konstante.Anzahl_Tage.Juli 'Tage im Monat
                    .d_mth(8) = Konstante.Anzahl_Tage.August 'Tage im Monat
                    .d_mth(9) = Konstante.Anzahl_Tage.September 'Tage im Monat
                    .d_mth(10) = Konstante.Anzahl_Tage.Oktober 'Tage im Monat
                    .d_mth(11) = Konstante.Anzahl_Tage.November 'Tage im Monat
                    .d_mth(12) = Konstante.Anzahl_Tage.Dezember 'Tage im Monat

                    ' d_op is paired with d_mth in Gleichung_124 for every band; it is copied from
                    ' d_h_rB, which must be filled before this method runs.
                    ReDim .d_op(12) 'Number of days each month with operation of heating

                    .d_op(1) = d_h_rB.Januar 'Tage im Monat mit Heizbetrieb
                    .d_op(2) = d_h_rB.Februar 'Tage im Monat mit Heizbetrieb
                    .d_op(3) = d_h_rB.Maerz 'Tage im Monat mit Heizbetrieb
                    .d_op(4) = d_h_rB.April 'Tage im Monat mit Heizbetrieb
                    .d_op(5) = d_h_rB.Mai 'Tage im Monat mit Heizbetrieb
                    .d_op(6) = d_h_rB.Juni 'Tage im Monat mit Heizbetrieb
                    .d_op(7) = d_h_rB.Juli 'Tage im Monat mit Heizbetrieb
                    .d_op(8) = d_h_rB.August 'Tage im Monat mit Heizbetrieb
                    .d_op(9) = d_h_rB.September 'Tage im Monat mit Heizbetrieb
                    .d_op(10) = d_h_rB.Oktober 'Tage im Monat mit Heizbetrieb
                    .d_op(11) = d_h_rB.November 'Tage im Monat mit Heizbetrieb
                    .d_op(12) = d_h_rB.Dezember 'Tage im Monat mit Heizbetrieb

                    ' F is the month index used by every loop below, always running 1 to 12.
                    Dim F As Integer

                    ' Unlike the other arrays, index 0 here holds a value: the annual total. It is
                    ' read at the end as the numerator of SPFgen_t_a, while entries 1 to 12 drive
                    ' Gleichung_142 and Gleichung_177.
                    ReDim .Q_h_Stern_outg(12)          'Heat demand corrected
                    .Q_h_Stern_outg(0) = Summe.Jahr
                    .Q_h_Stern_outg(1) = Summe.Januar
                    .Q_h_Stern_outg(2) = Summe.Februar
                    .Q_h_Stern_outg(3) = Summe.Maerz
                    .Q_h_Stern_outg(4) = Summe.April
                    .Q_h_Stern_outg(5) = Summe.Mai
                    .Q_h_Stern_outg(6) = Summe.Juni
                    .Q_h_Stern_outg(7) = Summe.Juli
                    .Q_h_Stern_outg(8) = Summe.August
                    .Q_h_Stern_outg(9) = Summe.September
                    .Q_h_Stern_outg(10) = Summe.Oktober
                    .Q_h_Stern_outg(11) = Summe.November
                    .Q_h_Stern_outg(12) = Summe.Dezember

                    ' These two arrays hold the monthly hot water operating hours that
                    ' Gleichung_147 and Gleichung_148 later share out to the temperature bands.
                    ReDim .t_w_gen_op_sng(12) 'EIN/AUS-Betriebsstunden von Heizkessel oder Sammlereinheit während Trinkwasserwärmung
                    ReDim .t_w_gen_op_combi(12) 'EIN/AUS-Betriebsstunden von kombiniertem Trinkwarmwasser-Heizkessel bei der Trinkwarmwasser-Bereitung

                    ' Hot water hours are taken over only when the type is not 129 to 132 and
                    ' Art_Beheizung is not 0; in all other cases every month is set to 0, so
                    ' Gleichung_147 and Gleichung_148 receive zero hours.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ

                        Case 129, 130, 131, 132 'mit integrierter elektrischer Heizpatrone

                            For F = 1 To 12
                                .t_w_gen_op_sng(F) = 0
                            Next F

                            For F = 1 To 12
                                .t_w_gen_op_combi(F) = 0
                            Next F


                        Case Else

                            ' Art_Beheizung 0 zeroes the single operation hours; the same test
                            ' repeats below for the combined hours, so both series follow the same
                            ' rule.
                            If .Art_Beheizung = 0 Then 'Konvektor

                                For F = 1 To 12
                                    .t_w_gen_op_sng(F) = 0
                                Next F

                            Else

                                ' Only the twelve month fields are copied; index 0 stays 0 and the
                                ' Jahr field of the yearly series is not carried over.
                                .t_w_gen_op_sng(1) = t_w_gen_op_sng_year.Januar
                                .t_w_gen_op_sng(2) = t_w_gen_op_sng_year.Februar
                                .t_w_gen_op_sng(3) = t_w_gen_op_sng_year.Maerz
                                .t_w_gen_op_sng(4) = t_w_gen_op_sng_year.April
                                .t_w_gen_op_sng(5) = t_w_gen_op_sng_year.Mai
                                .t_w_gen_op_sng(6) = t_w_gen_op_sng_year.Juni
                                .t_w_gen_op_sng(7) = t_w_gen_op_sng_year.Juli
                                .t_w_gen_op_sng(8) = t_w_gen_op_sng_year.August
                                .t_w_gen_op_sng(9) = t_w_gen_op_sng_year.September
                                .t_w_gen_op_sng(10) = t_w_gen_op_sng_year.Oktober
                                .t_w_gen_op_sng(11) = t_w_gen_op_sng_year.November
                                .t_w_gen_op_sng(12) = t_w_gen_op_sng_year.Dezember

                            End If

                            If .Art_Beheizung = 0 Then 'Konvektor

                                For F = 1 To 12
                                    .t_w_gen_op_combi(F) = 0
                                Next F

                            Else

                                .t_w_gen_op_combi(1) = t_w_gen_op_combi_year.Januar
                                .t_w_gen_op_combi(2) = t_w_gen_op_combi_year.Februar
                                .t_w_gen_op_combi(3) = t_w_gen_op_combi_year.Maerz
                                .t_w_gen_op_combi(4) = t_w_gen_op_combi_year.April
                                .t_w_gen_op_combi(5) = t_w_gen_op_combi_year.Mai
                                .t_w_gen_op_combi(6) = t_w_gen_op_combi_year.Juni
                                .t_w_gen_op_combi(7) = t_w_gen_op_combi_year.Juli
                                .t_w_gen_op_combi(8) = t_w_gen_op_combi_year.August
                                .t_w_gen_op_combi(9) = t_w_gen_op_combi_year.September
                                .t_w_gen_op_combi(10) = t_w_gen_op_combi_year.Oktober
                                .t_w_gen_op_combi(11) = t_w_gen_op_combi_year.November
                                .t_w_gen_op_combi(12) = t_w_gen_op_combi_year.Dezember

                            End If

                    End Select

                    ' Flow temperatures are copied for every type, but only the air source
                    ' branches of the COP correction read them.
                    ReDim .theta_VL_av(12) 'Durchschnittliche Vorlauftemperatur der Heizung im Monat

                    .theta_VL_av(1) = theta_VL_av_year.Januar
                    .theta_VL_av(2) = theta_VL_av_year.Februar
                    .theta_VL_av(3) = theta_VL_av_year.Maerz
                    .theta_VL_av(4) = theta_VL_av_year.April
                    .theta_VL_av(5) = theta_VL_av_year.Mai
                    .theta_VL_av(6) = theta_VL_av_year.Juni
                    .theta_VL_av(7) = theta_VL_av_year.Juli
                    .theta_VL_av(8) = theta_VL_av_year.August
                    .theta_VL_av(9) = theta_VL_av_year.September
                    .theta_VL_av(10) = theta_VL_av_year.Oktober
                    .theta_VL_av(11) = theta_VL_av_year.November
                    .theta_VL_av(12) = theta_VL_av_year.Dezember

                    ' All band arrays are sized to 13 entries so that index F maps directly to the
                    ' month. The four suffixes name bands bounded by the limits set further down:
                    ' minus_7 from -15 to -3, plus_2 from -2 to 4, plus_7 from 5 to theta_HG_18599
                    ' and plus_20 from theta_HG_18599 upward.
                    ReDim .H_TK_minus_7(12)
                    ReDim .H_TK_plus_2(12)
                    ReDim .H_TK_plus_7(12)
                    ReDim .H_TK_plus_20(12)

                    ' Band hours after the correction of Gleichung_124, read by Gleichung_144
                    ' together with the raw band hours.
                    ReDim .H_h_TK_minus_7_corr(12)
                    ReDim .H_h_TK_plus_2_corr(12)
                    ReDim .H_h_TK_plus_7_corr(12)
                    ReDim .H_h_TK_plus_20_corr(12)

                    ' uG and oG hold degree-hours up to the lower and upper bound of each band;
                    ' their difference becomes DH for that band.
                    ReDim .HDH_theta_uG_TK_minus_7(12)
                    ReDim .HDH_theta_uG_TK_plus_2(12)
                    ReDim .HDH_theta_uG_TK_plus_7(12)
                    ReDim .HDH_theta_uG_TK_plus_20(12)

                    ReDim .HDH_theta_oG_TK_minus_7(12)
                    ReDim .HDH_theta_oG_TK_plus_2(12)
                    ReDim .HDH_theta_oG_TK_plus_7(12)
                    ReDim .HDH_theta_oG_TK_plus_20(12)

                    ' Degree-hours up to the single characteristic temperatures that the backup
                    ' equations compare against the band bounds.
                    ReDim .HDH_theta_e_biv(12)
                    ReDim .HDH_theta_HG(12)
                    ReDim .HDH_theta_e_ltc(12)
                    ReDim .HDH_theta_e_WTOL(12)
                    ReDim .HDH_theta_e_hilf(12)
                    ReDim .HDH_t(12)

                    ReDim .DH_TK_minus_7(12)
                    ReDim .DH_TK_plus_2(12)
                    ReDim .DH_TK_plus_7(12)
                    ReDim .DH_TK_plus_20(12)

                    ' Hour counts up to the same bounds as the degree-hour arrays above, paired
                    ' with them in the backup equations.
                    ReDim .HH_theta_uG_TK_minus_7(12)
                    ReDim .HH_theta_uG_TK_plus_2(12)
                    ReDim .HH_theta_uG_TK_plus_7(12)
                    ReDim .HH_theta_uG_TK_plus_20(12)

                    ReDim .HH_theta_oG_TK_minus_7(12)
                    ReDim .HH_theta_oG_TK_plus_2(12)
                    ReDim .HH_theta_oG_TK_plus_7(12)
                    ReDim .HH_theta_oG_TK_plus_20(12)

                    ReDim .HH_theta_e_biv(12)
                    ReDim .HH_theta_HG(12)
                    ReDim .HH_theta_e_ltc(12)
                    ReDim .HH_theta_e_WTOL(12)
                    ReDim .HH_theta_e_hilf(12)
                    ReDim .HH_t(12)

                    ' Backup shares per band: the monthly WTOL part, the alternative, parallel and
                    ' partly parallel variants, the share chosen by Betriebsmodus, and the
                    ' preliminary sum vorl.
                    ReDim .K_bu_h_TK_minus_7_mon(12)
                    ReDim .K_bu_h_TK_plus_2_mon(12)
                    ReDim .K_bu_h_TK_plus_7_mon(12)
                    ReDim .K_bu_h_TK_plus_20_mon(12)

                    ReDim .H_bu_time_TK_minus_7_mon(12)
                    ReDim .H_bu_time_TK_plus_2_mon(12)
                    ReDim .H_bu_time_TK_plus_7_mon(12)
                    ReDim .H_bu_time_TK_plus_20_mon(12)

                    ReDim .K_bu_h_TK_minus_7_theta_e_biv_alternativ(12)
                    ReDim .K_bu_h_TK_plus_2_theta_e_biv_alternativ(12)
                    ReDim .K_bu_h_TK_plus_7_theta_e_biv_alternativ(12)
                    ReDim .K_bu_h_TK_plus_20_theta_e_biv_alternativ(12)

                    ReDim .K_bu_h_TK_minus_7_theta_e_WTOL_alternativ(12)
                    ReDim .K_bu_h_TK_plus_2_theta_e_WTOL_alternativ(12)
                    ReDim .K_bu_h_TK_plus_7_theta_e_WTOL_alternativ(12)
                    ReDim .K_bu_h_TK_plus_20_theta_e_WTOL_alternativ(12)

                    ReDim .K_bu_h_TK_minus_7_alternativ(12)
                    ReDim .K_bu_h_TK_plus_2_alternativ(12)
                    ReDim .K_bu_h_TK_plus_7_alternativ(12)
                    ReDim .K_bu_h_TK_plus_20_alternativ(12)

                    ReDim .H_bu_time_TK_minus_7_alternativ(12)
                    ReDim .H_bu_time_TK_plus_2_alternativ(12)
                    ReDim .H_bu_time_TK_plus_7_alternativ(12)
                    ReDim .H_bu_time_TK_plus_20_alternativ(12)

                    ReDim .K_bu_h_TK_minus_7_parallel(12)
                    ReDim .K_bu_h_TK_plus_2_parallel(12)
                    ReDim .K_bu_h_TK_plus_7_parallel(12)
                    ReDim .K_bu_h_TK_plus_20_parallel(12)

                    ReDim .H_bu_time_TK_minus_7_parallel(12)
                    ReDim .H_bu_time_TK_plus_2_parallel(12)
                    ReDim .H_bu_time_TK_plus_7_parallel(12)
                    ReDim .H_bu_time_TK_plus_20_parallel(12)

                    ReDim .K_bu_h_TK_minus_7_alternativ_ZR(12)
                    ReDim .K_bu_h_TK_plus_2_alternativ_ZR(12)
                    ReDim .K_bu_h_TK_plus_7_alternativ_ZR(12)
                    ReDim .K_bu_h_TK_plus_20_alternativ_ZR(12)

                    ReDim .K_bu_h_TK_minus_7_parallel_ZR(12)
                    ReDim .K_bu_h_TK_plus_2_parallel_ZR(12)
                    ReDim .K_bu_h_TK_plus_7_parallel_ZR(12)
                    ReDim .K_bu_h_TK_plus_20_parallel_ZR(12)

                    ReDim .K_bu_h_TK_minus_7_teilparallel(12)
                    ReDim .K_bu_h_TK_plus_2_teilparallel(12)
                    ReDim .K_bu_h_TK_plus_7_teilparallel(12)
                    ReDim .K_bu_h_TK_plus_20_teilparallel(12)

                    ReDim .H_bu_time_TK_minus_7_teilparallel(12)
                    ReDim .H_bu_time_TK_plus_2_teilparallel(12)
                    ReDim .H_bu_time_TK_plus_7_teilparallel(12)
                    ReDim .H_bu_time_TK_plus_20_teilparallel(12)

                    ReDim .K_bu_h_TK_minus_7_theta_e_biv(12)
                    ReDim .K_bu_h_TK_plus_2_theta_e_biv(12)
                    ReDim .K_bu_h_TK_plus_7_theta_e_biv(12)
                    ReDim .K_bu_h_TK_plus_20_theta_e_biv(12)

                    ReDim .K_bu_h_TK_minus_7_vorl(12)
                    ReDim .K_bu_h_TK_plus_2_vorl(12)
                    ReDim .K_bu_h_TK_plus_7_vorl(12)
                    ReDim .K_bu_h_TK_plus_20_vorl(12)

                    ReDim .H_bu_time_TK_minus_7(12)
                    ReDim .H_bu_time_TK_plus_2(12)
                    ReDim .H_bu_time_TK_plus_7(12)
                    ReDim .H_bu_time_TK_plus_20(12)

                    ' Weights and time weights per band, used to split the month's demand and
                    ' hours into bands.
                    ReDim .w_TK_minus_7(12)
                    ReDim .w_TK_plus_2(12)
                    ReDim .w_TK_plus_7(12)
                    ReDim .w_TK_plus_20(12)

                    ReDim .w_time_TK_minus_7(12)
                    ReDim .w_time_TK_plus_2(12)
                    ReDim .w_time_TK_plus_7(12)
                    ReDim .w_time_TK_plus_20(12)

                    ReDim .w_time_corr_TK_minus_7(12)
                    ReDim .w_time_corr_TK_plus_2(12)
                    ReDim .w_time_corr_TK_plus_7(12)
                    ReDim .w_time_corr_TK_plus_20(12)

                    ReDim .Q_h_outg_TK_minus_7(12)
                    ReDim .Q_h_outg_TK_plus_2(12)
                    ReDim .Q_h_outg_TK_plus_7(12)
                    ReDim .Q_h_outg_TK_plus_20(12)

                    ReDim .delta_t_op_EVU_TK_minus_7(12)
                    ReDim .delta_t_op_EVU_TK_plus_2(12)
                    ReDim .delta_t_op_EVU_TK_plus_7(12)
                    ReDim .delta_t_op_EVU_TK_plus_20(12)

                    ReDim .t_w_gen_op_sng_TK_minus_7(12)
                    ReDim .t_w_gen_op_sng_TK_plus_2(12)
                    ReDim .t_w_gen_op_sng_TK_plus_7(12)
                    ReDim .t_w_gen_op_sng_TK_plus_20(12)

                    ReDim .t_w_gen_op_combi_TK_minus_7(12)
                    ReDim .t_w_gen_op_combi_TK_plus_2(12)
                    ReDim .t_w_gen_op_combi_TK_plus_7(12)
                    ReDim .t_w_gen_op_combi_TK_plus_20(12)

                    ReDim .t_h_gen_op_combi_TK_minus_7(12)
                    ReDim .t_h_gen_op_combi_TK_plus_2(12)
                    ReDim .t_h_gen_op_combi_TK_plus_7(12)
                    ReDim .t_h_gen_op_combi_TK_plus_20(12)

                    ReDim .t_gen_op_combi_TK_minus_7(12)
                    ReDim .t_gen_op_combi_TK_plus_2(12)
                    ReDim .t_gen_op_combi_TK_plus_7(12)
                    ReDim .t_gen_op_combi_TK_plus_20(12)

                    ReDim .Q_h_outg_combi_TK_minus_7(12)
                    ReDim .Q_h_outg_combi_TK_plus_2(12)
                    ReDim .Q_h_outg_combi_TK_plus_7(12)
                    ReDim .Q_h_outg_combi_TK_plus_20(12)

                    ReDim .t_w_gen_op_sng_corr_TK_minus_7(12)
                    ReDim .t_w_gen_op_sng_corr_TK_plus_2(12)
                    ReDim .t_w_gen_op_sng_corr_TK_plus_7(12)
                    ReDim .t_w_gen_op_sng_corr_TK_plus_20(12)

                    ReDim .t_h_gen_op_sng_corr_TK_minus_7(12)
                    ReDim .t_h_gen_op_sng_corr_TK_plus_2(12)
                    ReDim .t_h_gen_op_sng_corr_TK_plus_7(12)
                    ReDim .t_h_gen_op_sng_corr_TK_plus_20(12)

                    ' From Q_h_outg_sng_max on, the single operation chain is computed for the -7,
                    ' +2 and +7 bands only.
                    ReDim .Q_h_outg_sng_max_TK_minus_7(12)
                    ReDim .Q_h_outg_sng_max_TK_plus_2(12)
                    ReDim .Q_h_outg_sng_max_TK_plus_7(12)

                    ReDim .Q_h_outg_sng_min_TK_minus_7(12)
                    ReDim .Q_h_outg_sng_min_TK_plus_2(12)
                    ReDim .Q_h_outg_sng_min_TK_plus_7(12)

                    ReDim .Q_h_outg_sng_prel_TK_minus_7(12)
                    ReDim .Q_h_outg_sng_prel_TK_plus_2(12)
                    ReDim .Q_h_outg_sng_prel_TK_plus_7(12)
                    ReDim .Q_h_outg_sng_prel_TK_plus_20(12)

                    ReDim .t_h_gen_op_sng_TK_minus_7(12)
                    ReDim .t_h_gen_op_sng_TK_plus_2(12)
                    ReDim .t_h_gen_op_sng_TK_plus_7(12)

                    ReDim .t_h_gen_op_TK_minus_7(12)
                    ReDim .t_h_gen_op_TK_plus_2(12)
                    ReDim .t_h_gen_op_TK_plus_7(12)

                    ReDim .Heizleistung_h_TK_minus_7(12)
                    ReDim .Heizleistung_h_TK_plus_2(12)
                    ReDim .Heizleistung_h_TK_plus_7(12)

                    ReDim .Q_h_outg_sng_TK_minus_7(12)
                    ReDim .Q_h_outg_sng_TK_plus_2(12)
                    ReDim .Q_h_outg_sng_TK_plus_7(12)

                    ReDim .K_h_combi_TK_minus_7(12)
                    ReDim .K_h_combi_TK_plus_2(12)
                    ReDim .K_h_combi_TK_plus_7(12)

                    ReDim .COP_cor_minus_7_beta_opt(12)
                    ReDim .COP_cor_plus_2_beta_opt(12)
                    ReDim .COP_cor_plus_7_beta_opt(12)

                    ReDim .F_c_TK_minus_7(12)
                    ReDim .F_c_TK_plus_2(12)
                    ReDim .F_c_TK_plus_7(12)

                    ReDim .f_pint_TK_minus_7(12)
                    ReDim .f_pint_TK_plus_2(12)
                    ReDim .f_pint_TK_plus_7(12)

                    ReDim .beta_hp_TK_minus_7(12)
                    ReDim .beta_hp_TK_plus_2(12)
                    ReDim .beta_hp_TK_plus_7(12)

                    ReDim .COP_cor_minus_7(12)
                    ReDim .COP_cor_plus_2(12)
                    ReDim .COP_cor_plus_7(12)

                    ReDim .COP_cor_minus_7_min(12)
                    ReDim .COP_cor_plus_2_min(12)
                    ReDim .COP_cor_plus_7_min(12)

                    ReDim .COP_pint_minus_7(12)
                    ReDim .COP_pint_plus_2(12)
                    ReDim .COP_pint_plus_7(12)

                    ' theta_Quelle and f_T serve the air source types; the three point-specific
                    ' f_T arrays serve types 129 to 132.
                    ReDim .theta_Quelle(12)
                    ReDim .f_T(12)
                    ReDim .f_T_minus_7(12)
                    ReDim .f_T_plus_2(12)
                    ReDim .f_T_plus_7(12)

                    ' Q_h_hp_outg is the heat the heat pump covers per month and Q_h_hp_outg_bu
                    ' the remainder from backup; both index by month.
                    ReDim .Q_h_hp_outg(12)
                    ReDim .Q_h_hp_outg_bu(12)

                    ReDim .Q_h_gen_minus_7(12)
                    ReDim .Q_h_gen_plus_2(12)
                    ReDim .Q_h_gen_plus_7(12)
                    ReDim .Q_h_gen(12)

                    ReDim .Q_h_f_minus_7(12)
                    ReDim .Q_h_f_plus_2(12)
                    ReDim .Q_h_f_plus_7(12)
                    ReDim .Q_h_f_1(12)
                    ReDim .Q_h_f_bu(12)
                    ReDim .Q_h_f(12)

                    ReDim .Q_h_in(12)

                    ReDim .W_h_gen_minus_7(12)
                    ReDim .W_h_gen_plus_2(12)
                    ReDim .W_h_gen_plus_7(12)
                    ReDim .W_h_gen(12)

                    ReDim .SPFgen_t(12)

                    ' Each data set is looked up by Erzeuger_Typ, both construction year flags and
                    ' a key string, ntn or mtn. Standard and product sets are both loaded on every
                    ' call; the Berechnungsart branch below copies one pair into
                    ' Datensatz_Verwendet.
                    .Datensatz_Standard_nTn = Waermepumpe_Datensatz_Standard(DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ, .Baujahr_Luft_Wasser, .Baujahr_alle_anderen, "ntn")
                    .Datensatz_Standard_mTn = Waermepumpe_Datensatz_Standard(DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ, .Baujahr_Luft_Wasser, .Baujahr_alle_anderen, "mtn")

                    .Datensatz_Produktwerte_nTn = Waermepumpe_Datensatz_Produktwerte(DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ, .Baujahr_Luft_Wasser, .Baujahr_alle_anderen, "ntn")
                    .Datensatz_Produktwerte_mTn = Waermepumpe_Datensatz_Produktwerte(DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ, .Baujahr_Luft_Wasser, .Baujahr_alle_anderen, "mtn")

                    ' Only 10, 12 and 15 are mapped; any other heating limit leaves theta_HG_18599
                    ' at the default of the new object, and that value then bounds the plus_7 and
                    ' plus_20 bands and several degree-hour and hour sums.
                    Select Case .Heizgrenztemperatur
                        Case 10
                            .theta_HG_18599 = 10
                        Case 12
                            .theta_HG_18599 = 12
                        Case 15
                            .theta_HG_18599 = 15
                    End Select

                    ' Capacities, COPs and the bivalence temperature are derived per generator
                    ' type and Berechnungsart. Each branch that runs the full chain ends with the
                    ' same quantities, starred capacities at -7, +2 and +7, P_Stern_Rated,
                    ' beta_min, beta_opt and the three optimal COPs, which the band loops below
                    ' read.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ 'Heizzentrale, Integrierte Wärmepumpe

                        Case 125 'Kleinwasser-WP, elektrisch.

                            Select Case .Berechnungsart

                                ' Standard path for type 125: the bivalence temperature comes from
                                ' the E point temperature of the standard data, the design
                                ' temperature and Betriebsart, and the heat pump is then sized
                                ' from the building load rather than taken from product data.
                                Case 0 'nach Standardwerten aus PP 18599

                                    .Datensatz_Verwendet_nTn = .Datensatz_Standard_nTn 'Es wird Tn verwendet
                                    .Datensatz_Verwendet_mTn = .Datensatz_Standard_mTn 'Es wird mTn verwendet

                                    .theta_e_biv = Function_WP14825_Gleichung_100(.Datensatz_Verwendet_nTn.PP_E_Theta_e, DLL_theta_e_min, .Betriebsart) 'Gl. 100 Normative Auslegungstemperatur ü malxaler Leistungsbedarf

                                    ' Load at the bivalence point from the January maximum load,
                                    ' the design temperature, theta_HG_18599 and theta_e_biv, so
                                    ' it must follow the theta_e_biv line.
                                    .Heizleistung_HL_biv = Function_WP14825_Gleichung_106(.Q_h_max, DLL_theta_e_min, .theta_HG_18599, .theta_e_biv)

                                    ' The heat pump capacity at the bivalence point also depends
                                    ' on Art_Beheizung, the daily off time and Q_w_outg_max. The argument
                                    ' 31 is the same in every type branch.
                                    .Heizleistung_HP_biv = Function_WP14825_Gleichung_107(.Art_Beheizung, .t_off_hp_day, Q_w_outg_max, 31, .Heizleistung_HL_biv)

                                    .P_Rated = Function_WP14825_Gleichung_108(.theta_HG_18599, .theta_e_biv, .Heizleistung_HP_biv) 'Gleichung 108, Nenn-Leistung
                                    ' Full-load capacities at -7, +2 and +7 come from the
                                    ' bivalence capacity and the F point temperature of the data
                                    ' set.
                                    .Heizleistung_minus_7_100_Prozent = Function_WP14825_Gleichung_109(-7, .Datensatz_Verwendet_nTn.PP_F_Theta_e, .Heizleistung_HP_biv) 'Gleichung 109
                                    .Heizleistung_plus_2_100_Prozent = Function_WP14825_Gleichung_109(2, .Datensatz_Verwendet_nTn.PP_F_Theta_e, .Heizleistung_HP_biv) 'Gleichung 109
                                    .Heizleistung_plus_7_100_Prozent = Function_WP14825_Gleichung_109(7, .Datensatz_Verwendet_nTn.PP_F_Theta_e, .Heizleistung_HP_biv) 'Gleichung 109
                                    ' The PP capacities combine P_Rated with the relative building
                                    ' loads at the A, B and C points; the ntn and mtn versions use
                                    ' the two data sets.
                                    .Heizleistung_PP_minus_7_100_Prozent_ntn = Function_WP14825_Gleichung_110(.Datensatz_Verwendet_nTn.PP_A_rel_Heizlast_Geb, .P_Rated)
                                    .Heizleistung_PP_plus_2_100_Prozent_ntn = Function_WP14825_Gleichung_110(.Datensatz_Verwendet_nTn.PP_B_rel_Heizlast_Geb, .P_Rated)
                                    .Heizleistung_PP_plus_7_100_Prozent_ntn = Function_WP14825_Gleichung_110(.Datensatz_Verwendet_nTn.PP_C_rel_Heizlast_Geb, .P_Rated)
                                    .Heizleistung_PP_minus_7_100_Prozent_mtn = Function_WP14825_Gleichung_110(.Datensatz_Verwendet_mTn.PP_A_rel_Heizlast_Geb, .P_Rated)
                                    .Heizleistung_PP_plus_2_100_Prozent_mtn = Function_WP14825_Gleichung_110(.Datensatz_Verwendet_mTn.PP_B_rel_Heizlast_Geb, .P_Rated)
                                    .Heizleistung_PP_plus_7_100_Prozent_mtn = Function_WP14825_Gleichung_110(.Datensatz_Verwendet_mTn.PP_C_rel_Heizlast_Geb, .P_Rated)

                                    ' Only the flow temperature at -10 is computed in this path;
                                    ' it is the sole temperature input to the COP interpolation of
                                    ' Gleichung_113.
                                    .theta_VL_minus_10 = Function_WP14825_Gleichung_103(-10, DLL_theta_e_min, theta_h_int_set, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone_Ergebnisse.n)

                                    ' Each COP blends the ntn and mtn COP of the same point by
                                    ' theta_VL_minus_10, so both data sets must be loaded even
                                    ' though capacities come from one.
                                    .COP_PP_minus_7 = Function_WP14825_Gleichung_113(.theta_VL_minus_10, .Datensatz_Verwendet_nTn.PP_A_COP, .Datensatz_Verwendet_mTn.PP_A_COP)
                                    .COP_PP_plus_2 = Function_WP14825_Gleichung_113(.theta_VL_minus_10, .Datensatz_Verwendet_nTn.PP_B_COP, .Datensatz_Verwendet_mTn.PP_B_COP)
                                    .COP_PP_plus_7 = Function_WP14825_Gleichung_113(.theta_VL_minus_10, .Datensatz_Verwendet_nTn.PP_C_COP, .Datensatz_Verwendet_mTn.PP_C_COP)

                                    ' Spread between the zone's flow and return temperatures, for
                                    ' example 55 - 45 = 10 K; Tabelle_35 compares it with the
                                    ' reference spread of 5 K and returns f_delta_theta.
                                    .Delta_theta_op = (DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur - DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur)
                                    .Delta_theta_Norm = 5 'Tabelle 35 Delta theta von 5 K

                                    .f_delta_theta = Function_WP14825_Tabelle_35(.Delta_theta_op, .Delta_theta_Norm)

                                    ' f_delta_theta is applied alike to the three capacities, the
                                    ' three COPs and P_Rated; all later band equations use these
                                    ' starred values, not the raw ones.
                                    .Heizleistung_Stern_PP_minus_7_100_Prozent = Function_WP14825_Gleichung_116(.f_delta_theta, .Heizleistung_minus_7_100_Prozent)
                                    .Heizleistung_Stern_PP_plus_2_100_Prozent = Function_WP14825_Gleichung_116(.f_delta_theta, .Heizleistung_plus_2_100_Prozent)
                                    .Heizleistung_Stern_PP_plus_7_100_Prozent = Function_WP14825_Gleichung_116(.f_delta_theta, .Heizleistung_plus_7_100_Prozent)
                                    .COP_Stern_PP_minus_7 = Function_WP14825_Gleichung_119(.f_delta_theta, .COP_PP_minus_7)
                                    .COP_Stern_PP_plus_2 = Function_WP14825_Gleichung_119(.f_delta_theta, .COP_PP_plus_2)
                                    .COP_Stern_PP_plus_7 = Function_WP14825_Gleichung_119(.f_delta_theta, .COP_PP_plus_7)
                                    .P_Stern_Rated = Function_WP14825_Gleichung_118(.f_delta_theta, .P_Rated)

                                    ' Part-load ratio per point from the relative building load of
                                    ' the ntn data, the starred capacity and P_Stern_Rated.
                                    .beta_PP_minus_7 = Function_WP14825_Gleichung_120(.Datensatz_Verwendet_nTn.PP_A_rel_Heizlast_Geb, .Heizleistung_Stern_PP_minus_7_100_Prozent, .P_Stern_Rated)
                                    .beta_PP_plus_2 = Function_WP14825_Gleichung_120(.Datensatz_Verwendet_nTn.PP_B_rel_Heizlast_Geb, .Heizleistung_Stern_PP_plus_2_100_Prozent, .P_Stern_Rated)
                                    .beta_PP_plus_7 = Function_WP14825_Gleichung_120(.Datensatz_Verwendet_nTn.PP_C_rel_Heizlast_Geb, .Heizleistung_Stern_PP_plus_7_100_Prozent, .P_Stern_Rated)
                                    ' beta_min and beta_opt depend only on the control type;
                                    ' Gleichung_123 turns each starred COP into its value at the
                                    ' optimal part-load ratio, and beta_min reappears in
                                    ' Gleichung_155, 157, 159 and B_77 to B_79.
                                    .beta_min = Function_WP14825_Gleichung_121(.Art_Regelung)
                                    .beta_opt = Function_WP14825_Gleichung_122(.Art_Regelung)
                                    .COP_Stern_PP_minus_7_opt = Function_WP14825_Gleichung_123(.beta_min, .beta_opt, .beta_PP_minus_7, .COP_Stern_PP_minus_7)
                                    .COP_Stern_PP_plus_2_opt = Function_WP14825_Gleichung_123(.beta_min, .beta_opt, .beta_PP_plus_2, .COP_Stern_PP_plus_2)
                                    .COP_Stern_PP_plus_7_opt = Function_WP14825_Gleichung_123(.beta_min, .beta_opt, .beta_PP_plus_7, .COP_Stern_PP_plus_7)

                                ' Product path for type 125: a bivalence temperature is computed
                                ' for ntn and for mtn from the F point of each data set and the
                                ' January load, and the two are then merged.
                                Case 1  'Selbsdefinierte Werte nach Produktwerte aus PP 14825, Mod A2

                                    .Datensatz_Verwendet_nTn = .Datensatz_Produktwerte_nTn
                                    .Datensatz_Verwendet_mTn = .Datensatz_Produktwerte_mTn

                                    .theta_e_biv_ntn = Function_WP14825_Gleichung_102(.Q_h_max, DLL_theta_e_min, .theta_HG_18599, .Datensatz_Verwendet_nTn.PP_F_Theta_e, .Datensatz_Verwendet_nTn.PP_F_Heizleistung)
                                    .theta_e_biv_mtn = Function_WP14825_Gleichung_102(.Q_h_max, DLL_theta_e_min, .theta_HG_18599, .Datensatz_Verwendet_mTn.PP_F_Theta_e, .Datensatz_Verwendet_mTn.PP_F_Heizleistung)

                                    ' theta_VL_minus_10 has to be known before Gleichung_104,
                                    ' which uses it to merge the two bivalence temperatures.
                                    .theta_VL_minus_10 = Function_WP14825_Gleichung_103(-10, DLL_theta_e_min, theta_h_int_set, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone_Ergebnisse.n)

                                    .theta_e_biv = Function_WP14825_Gleichung_104(.theta_e_biv_ntn, .theta_e_biv_mtn, .theta_VL_minus_10)
                                    ' theta_e_biv_Betriebsart is derived from the merged bivalence
                                    ' temperature and the design temperature; the band and backup
                                    ' steps below read theta_e_biv itself.
                                    .theta_e_biv_Betriebsart = Function_WP14825_Gleichung_105(.theta_e_biv, DLL_theta_e_min)
                                    ' Capacities at -7, +2 and +7 are first evaluated on the ntn
                                    ' and mtn data through their F points (B_17, B_18), then
                                    ' interpolated by the flow temperature at the same outdoor
                                    ' point (B_19, B_20).
                                    .Heizleistung_minus_7_theta_VL_biv_ntn_100_Prozent = Function_WP14825_Gleichung_B_17(-7, .Datensatz_Verwendet_nTn.PP_F_Theta_e, .Datensatz_Verwendet_nTn.PP_F_Heizleistung)
                                    .Heizleistung_plus_2_theta_VL_biv_ntn_100_Prozent = Function_WP14825_Gleichung_B_17(2, .Datensatz_Verwendet_nTn.PP_F_Theta_e, .Datensatz_Verwendet_nTn.PP_F_Heizleistung)
                                    .Heizleistung_plus_7_theta_VL_biv_ntn_100_Prozent = Function_WP14825_Gleichung_B_17(7, .Datensatz_Verwendet_nTn.PP_F_Theta_e, .Datensatz_Verwendet_nTn.PP_F_Heizleistung)
                                    .Heizleistung_minus_7_theta_VL_biv_mtn_100_Prozent = Function_WP14825_Gleichung_B_18(-7, .Datensatz_Verwendet_mTn.PP_F_Theta_e, .Datensatz_Verwendet_mTn.PP_F_Heizleistung)
                                    .Heizleistung_plus_2_theta_VL_biv_mtn_100_Prozent = Function_WP14825_Gleichung_B_18(2, .Datensatz_Verwendet_mTn.PP_F_Theta_e, .Datensatz_Verwendet_mTn.PP_F_Heizleistung)
                                    .Heizleistung_plus_7_theta_VL_biv_mtn_100_Prozent = Function_WP14825_Gleichung_B_18(7, .Datensatz_Verwendet_mTn.PP_F_Theta_e, .Datensatz_Verwendet_mTn.PP_F_Heizleistung)

                                    ' Flow temperatures at the three points follow from the design
                                    ' temperature, set temperature, design flow temperature and n
                                    ' of the zone results.
                                    .theta_VL_minus_7 = Function_WP14825_Gleichung_B_19(-7, DLL_theta_e_min, theta_h_int_set, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone_Ergebnisse.n)
                                    .theta_VL_plus_2 = Function_WP14825_Gleichung_B_19(2, DLL_theta_e_min, theta_h_int_set, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone_Ergebnisse.n)
                                    .theta_VL_plus_7 = Function_WP14825_Gleichung_B_19(7, DLL_theta_e_min, theta_h_int_set, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone_Ergebnisse.n)

                                    .Heizleistung_minus_7_100_Prozent = Function_WP14825_Gleichung_B_20(.Datensatz_Verwendet_nTn.PP_F_Theta_VL, .Datensatz_Verwendet_mTn.PP_F_Theta_VL, .theta_VL_minus_7, .Heizleistung_minus_7_theta_VL_biv_ntn_100_Prozent, .Heizleistung_minus_7_theta_VL_biv_mtn_100_Prozent)
                                    .Heizleistung_plus_2_100_Prozent = Function_WP14825_Gleichung_B_20(.Datensatz_Verwendet_nTn.PP_F_Theta_VL, .Datensatz_Verwendet_mTn.PP_F_Theta_VL, .theta_VL_plus_2, .Heizleistung_plus_2_theta_VL_biv_ntn_100_Prozent, .Heizleistung_plus_2_theta_VL_biv_mtn_100_Prozent)
                                    .Heizleistung_plus_7_100_Prozent = Function_WP14825_Gleichung_B_20(.Datensatz_Verwendet_nTn.PP_F_Theta_VL, .Datensatz_Verwendet_mTn.PP_F_Theta_VL, .theta_VL_plus_7, .Heizleistung_plus_7_theta_VL_biv_ntn_100_Prozent, .Heizleistung_plus_7_theta_VL_biv_mtn_100_Prozent)

                                    ' P_Rated is interpolated between the two rated capacities at
                                    ' theta_VL_minus_10, so in this path it comes from product
                                    ' data and not from the building load.
                                    .P_Rated = Function_WP14825_Gleichung_B_21(.Datensatz_Verwendet_nTn.PP_F_Theta_VL, .Datensatz_Verwendet_mTn.PP_F_Theta_VL, .theta_VL_minus_10, .Datensatz_Verwendet_nTn.PP_P_Rated_Heizleistung, .Datensatz_Verwendet_mTn.PP_P_Rated_Heizleistung)

                                    .COP_PP_minus_7 = Function_WP14825_Gleichung_113(.theta_VL_minus_10, .Datensatz_Verwendet_nTn.PP_A_COP, .Datensatz_Verwendet_mTn.PP_A_COP)
                                    .COP_PP_plus_2 = Function_WP14825_Gleichung_113(.theta_VL_minus_10, .Datensatz_Verwendet_nTn.PP_B_COP, .Datensatz_Verwendet_mTn.PP_B_COP)
                                    .COP_PP_plus_7 = Function_WP14825_Gleichung_113(.theta_VL_minus_10, .Datensatz_Verwendet_nTn.PP_C_COP, .Datensatz_Verwendet_mTn.PP_C_COP)

                                    .Delta_theta_op = (DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur - DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur)
                                    .Delta_theta_Norm = 5 'Tabelle 35 Delta theta von 5 K

                                    .f_delta_theta = Function_WP14825_Tabelle_35(.Delta_theta_op, .Delta_theta_Norm)

                                    .Heizleistung_Stern_PP_minus_7_100_Prozent = Function_WP14825_Gleichung_116(.f_delta_theta, .Heizleistung_minus_7_100_Prozent)
                                    .Heizleistung_Stern_PP_plus_2_100_Prozent = Function_WP14825_Gleichung_116(.f_delta_theta, .Heizleistung_plus_2_100_Prozent)
                                    .Heizleistung_Stern_PP_plus_7_100_Prozent = Function_WP14825_Gleichung_116(.f_delta_theta, .Heizleistung_plus_7_100_Prozent)
                                    .COP_Stern_PP_minus_7 = Function_WP14825_Gleichung_119(.f_delta_theta, .COP_PP_minus_7)
                                    .COP_Stern_PP_plus_2 = Function_WP14825_Gleichung_119(.f_delta_theta, .COP_PP_plus_2)
                                    .COP_Stern_PP_plus_7 = Function_WP14825_Gleichung_119(.f_delta_theta, .COP_PP_plus_7)
                                    .P_Stern_Rated = Function_WP14825_Gleichung_118(.f_delta_theta, .P_Rated)

                                    .beta_PP_minus_7 = Function_WP14825_Gleichung_120(.Datensatz_Verwendet_nTn.PP_A_rel_Heizlast_Geb, .Heizleistung_Stern_PP_minus_7_100_Prozent, .P_Stern_Rated)
                                    .beta_PP_plus_2 = Function_WP14825_Gleichung_120(.Datensatz_Verwendet_nTn.PP_B_rel_Heizlast_Geb, .Heizleistung_Stern_PP_plus_2_100_Prozent, .P_Stern_Rated)
                                    .beta_PP_plus_7 = Function_WP14825_Gleichung_120(.Datensatz_Verwendet_nTn.PP_C_rel_Heizlast_Geb, .Heizleistung_Stern_PP_plus_7_100_Prozent, .P_Stern_Rated)
                                    .beta_min = Function_WP14825_Gleichung_121(.Art_Regelung)
                                    .beta_opt = Function_WP14825_Gleichung_122(.Art_Regelung)
                                    .COP_Stern_PP_minus_7_opt = Function_WP14825_Gleichung_123(.beta_min, .beta_opt, .beta_PP_minus_7, .COP_Stern_PP_minus_7)
                                    .COP_Stern_PP_plus_2_opt = Function_WP14825_Gleichung_123(.beta_min, .beta_opt, .beta_PP_plus_2, .COP_Stern_PP_plus_2)
                                    .COP_Stern_PP_plus_7_opt = Function_WP14825_Gleichung_123(.beta_min, .beta_opt, .beta_PP_plus_7, .COP_Stern_PP_plus_7)

                            End Select

                        ' Types 126, 127 and 133 share one chain. In the standard path, unlike
                        ' type 125, theta_e_biv comes from Gleichung_101 using the E point
                        ' temperature and F point relative load of the data, without the design
                        ' temperature.
                        Case 126, 127, 133 'Luft-Luft- Wärmepumpe,

                            Select Case .Berechnungsart

                                Case 0 'nach Standardwerten aus PP 18599

                                    .Datensatz_Verwendet_nTn = .Datensatz_Standard_nTn 'Es wird Tn verwendet
                                    .Datensatz_Verwendet_mTn = .Datensatz_Standard_mTn 'Es wird mTn verwendet

                                    .theta_e_biv = Function_WP14825_Gleichung_101(.Datensatz_Verwendet_nTn.PP_E_Theta_e, .Datensatz_Verwendet_nTn.PP_F_rel_Heizlast_Geb)

                                    .Heizleistung_HL_biv = Function_WP14825_Gleichung_106(.Q_h_max, DLL_theta_e_min, .theta_HG_18599, .theta_e_biv)

                                    .Heizleistung_HP_biv = Function_WP14825_Gleichung_107(.Art_Beheizung, .t_off_hp_day, Q_w_outg_max, 31, .Heizleistung_HL_biv)

                                    .P_Rated = Function_WP14825_Gleichung_108(.theta_HG_18599, .theta_e_biv, .Heizleistung_HP_biv)

                                    ' Capacity at the F point for ntn and mtn from the relative
                                    ' load and P_Rated; only the ntn value is passed on to
                                    ' Gleichung_111.
                                    .Heizleistung_F_ntn = Function_WP14825_Gleichung_112(.Datensatz_Verwendet_nTn.PP_F_rel_Heizlast_Geb, .P_Rated)
                                    .Heizleistung_F_mtn = Function_WP14825_Gleichung_112(.Datensatz_Verwendet_mTn.PP_F_rel_Heizlast_Geb, .P_Rated)

                                    ' One capacity stands for all three points:
                                    ' Heizleistung_0_100_Prozent is passed to Gleichung_116 for
                                    ' -7, +2 and +7 alike, so the three starred capacities are
                                    ' equal while the three COPs still differ.
                                    .Heizleistung_0_100_Prozent = Function_WP14825_Gleichung_111(.Heizleistung_F_ntn)

                                    .theta_VL_minus_10 = Function_WP14825_Gleichung_103(-10, DLL_theta_e_min, theta_h_int_set, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone_Ergebnisse.n)

                                    .COP_PP_minus_7 = Function_WP14825_Gleichung_113(.theta_VL_minus_10, .Datensatz_Verwendet_nTn.PP_A_COP, .Datensatz_Verwendet_mTn.PP_A_COP)
                                    .COP_PP_plus_2 = Function_WP14825_Gleichung_113(.theta_VL_minus_10, .Datensatz_Verwendet_nTn.PP_B_COP, .Datensatz_Verwendet_mTn.PP_B_COP)
                                    .COP_PP_plus_7 = Function_WP14825_Gleichung_113(.theta_VL_minus_10, .Datensatz_Verwendet_nTn.PP_C_COP, .Datensatz_Verwendet_mTn.PP_C_COP)

                                    .Delta_theta_op = (DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur - DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur)
                                    .Delta_theta_Norm = 5 'Tabelle 35 Delta theta von 5 K

                                    .f_delta_theta = Function_WP14825_Tabelle_35(.Delta_theta_op, .Delta_theta_Norm)

                                    .Heizleistung_Stern_PP_minus_7_100_Prozent = Function_WP14825_Gleichung_116(.f_delta_theta, .Heizleistung_0_100_Prozent)
                                    .Heizleistung_Stern_PP_plus_2_100_Prozent = Function_WP14825_Gleichung_116(.f_delta_theta, .Heizleistung_0_100_Prozent)
                                    .Heizleistung_Stern_PP_plus_7_100_Prozent = Function_WP14825_Gleichung_116(.f_delta_theta, .Heizleistung_0_100_Prozent)
                                    .COP_Stern_PP_minus_7 = Function_WP14825_Gleichung_119(.f_delta_theta, .COP_PP_minus_7)
                                    .COP_Stern_PP_plus_2 = Function_WP14825_Gleichung_119(.f_delta_theta, .COP_PP_plus_2)
                                    .COP_Stern_PP_plus_7 = Function_WP14825_Gleichung_119(.f_delta_theta, .COP_PP_plus_7)
                                    .P_Stern_Rated = Function_WP14825_Gleichung_118(.f_delta_theta, .P_Rated)

                                    .beta_PP_minus_7 = Function_WP14825_Gleichung_120(.Datensatz_Verwendet_nTn.PP_A_rel_Heizlast_Geb, .Heizleistung_Stern_PP_minus_7_100_Prozent, .P_Stern_Rated)
                                    .beta_PP_plus_2 = Function_WP14825_Gleichung_120(.Datensatz_Verwendet_nTn.PP_B_rel_Heizlast_Geb, .Heizleistung_Stern_PP_plus_2_100_Prozent, .P_Stern_Rated)
                                    .beta_PP_plus_7 = Function_WP14825_Gleichung_120(.Datensatz_Verwendet_nTn.PP_C_rel_Heizlast_Geb, .Heizleistung_Stern_PP_plus_7_100_Prozent, .P_Stern_Rated)
                                    .beta_min = Function_WP14825_Gleichung_121(.Art_Regelung)
                                    .beta_opt = Function_WP14825_Gleichung_122(.Art_Regelung)
                                    .COP_Stern_PP_minus_7_opt = Function_WP14825_Gleichung_123(.beta_min, .beta_opt, .beta_PP_minus_7, .COP_Stern_PP_minus_7)
                                    .COP_Stern_PP_plus_2_opt = Function_WP14825_Gleichung_123(.beta_min, .beta_opt, .beta_PP_plus_2, .COP_Stern_PP_plus_2)
                                    .COP_Stern_PP_plus_7_opt = Function_WP14825_Gleichung_123(.beta_min, .beta_opt, .beta_PP_plus_7, .COP_Stern_PP_plus_7)

                                ' Product path for types 126, 127 and 133: two bivalence
                                ' temperatures are merged by Gleichung_104 as for type 125, but
                                ' the capacities come from the F point capacity alone (B_22,
                                ' B_23).
                                Case 1  'Selbsdefinierte Werte nach Produktwerte aus PP 14825, Mod A2

                                    .Datensatz_Verwendet_nTn = .Datensatz_Produktwerte_nTn
                                    .Datensatz_Verwendet_mTn = .Datensatz_Produktwerte_mTn

                                    .theta_e_biv_ntn = Function_WP14825_Gleichung_102(.Q_h_max, DLL_theta_e_min, .theta_HG_18599, .Datensatz_Verwendet_nTn.PP_F_Theta_e, .Datensatz_Verwendet_nTn.PP_F_Heizleistung)
                                    .theta_e_biv_mtn = Function_WP14825_Gleichung_102(.Q_h_max, DLL_theta_e_min, .theta_HG_18599, .Datensatz_Verwendet_mTn.PP_F_Theta_e, .Datensatz_Verwendet_mTn.PP_F_Heizleistung)

                                    .theta_VL_minus_10 = Function_WP14825_Gleichung_103(-10, DLL_theta_e_min, theta_h_int_set, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone_Ergebnisse.n)

                                    .theta_e_biv = Function_WP14825_Gleichung_104(.theta_e_biv_ntn, .theta_e_biv_mtn, .theta_VL_minus_10)
                                    .theta_e_biv_Betriebsart = Function_WP14825_Gleichung_105(.theta_e_biv, DLL_theta_e_min)

                                    .Heizleistung_0_theta_VL_biv_ntn_100_Prozent = Function_WP14825_Gleichung_B_22(.Datensatz_Verwendet_nTn.PP_F_Heizleistung)
                                    .Heizleistung_0_theta_VL_biv_mtn_100_Prozent = Function_WP14825_Gleichung_B_23(.Datensatz_Verwendet_mTn.PP_F_Heizleistung)

                                    ' Flow temperatures come from B_24 here, and theta_VL_minus_10
                                    ' is recomputed with it after Gleichung_104 has used the
                                    ' Gleichung_103 value; B_26 and the COP interpolation below
                                    ' therefore use the B_24 value.
                                    .theta_VL_minus_7 = Function_WP14825_Gleichung_B_24(-7, DLL_theta_e_min, theta_h_int_set, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone_Ergebnisse.n)
                                    .theta_VL_plus_2 = Function_WP14825_Gleichung_B_24(2, DLL_theta_e_min, theta_h_int_set, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone_Ergebnisse.n)
                                    .theta_VL_plus_7 = Function_WP14825_Gleichung_B_24(7, DLL_theta_e_min, theta_h_int_set, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone_Ergebnisse.n)
                                    .theta_VL_minus_10 = Function_WP14825_Gleichung_B_24(-10, DLL_theta_e_min, theta_h_int_set, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone_Ergebnisse.n)

                                    ' Each point's capacity is interpolated between the ntn and
                                    ' mtn F point capacities by that point's flow temperature.
                                    .Heizleistung_minus_7_100_Prozent = Function_WP14825_Gleichung_B_25(.Datensatz_Verwendet_nTn.PP_F_Theta_VL, .Datensatz_Verwendet_mTn.PP_F_Theta_VL, .theta_VL_minus_7, .Heizleistung_0_theta_VL_biv_ntn_100_Prozent, .Heizleistung_0_theta_VL_biv_mtn_100_Prozent)
                                    .Heizleistung_plus_2_100_Prozent = Function_WP14825_Gleichung_B_25(.Datensatz_Verwendet_nTn.PP_F_Theta_VL, .Datensatz_Verwendet_mTn.PP_F_Theta_VL, .theta_VL_plus_2, .Heizleistung_0_theta_VL_biv_ntn_100_Prozent, .Heizleistung_0_theta_VL_biv_mtn_100_Prozent)
                                    .Heizleistung_plus_7_100_Prozent = Function_WP14825_Gleichung_B_25(.Datensatz_Verwendet_nTn.PP_F_Theta_VL, .Datensatz_Verwendet_mTn.PP_F_Theta_VL, .theta_VL_plus_7, .Heizleistung_0_theta_VL_biv_ntn_100_Prozent, .Heizleistung_0_theta_VL_biv_mtn_100_Prozent)

                                    .P_Rated = Function_WP14825_Gleichung_B_26(.Datensatz_Verwendet_nTn.PP_F_Theta_VL, .Datensatz_Verwendet_mTn.PP_F_Theta_VL, .theta_VL_minus_10, .Datensatz_Verwendet_nTn.PP_P_Rated_Heizleistung, .Datensatz_Verwendet_mTn.PP_P_Rated_Heizleistung)

                                    .COP_PP_minus_7 = Function_WP14825_Gleichung_113(.theta_VL_minus_10, .Datensatz_Verwendet_nTn.PP_A_COP, .Datensatz_Verwendet_mTn.PP_A_COP)
                                    .COP_PP_plus_2 = Function_WP14825_Gleichung_113(.theta_VL_minus_10, .Datensatz_Verwendet_nTn.PP_B_COP, .Datensatz_Verwendet_mTn.PP_B_COP)
                                    .COP_PP_plus_7 = Function_WP14825_Gleichung_113(.theta_VL_minus_10, .Datensatz_Verwendet_nTn.PP_C_COP, .Datensatz_Verwendet_mTn.PP_C_COP)

                                    .Delta_theta_op = (DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur - DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur)
                                    .Delta_theta_Norm = 5 'Tabelle 35 Delta theta von 5 K

                                    .f_delta_theta = Function_WP14825_Tabelle_35(.Delta_theta_op, .Delta_theta_Norm)

                                    .Heizleistung_Stern_PP_minus_7_100_Prozent = Function_WP14825_Gleichung_116(.f_delta_theta, .Heizleistung_minus_7_100_Prozent)
                                    .Heizleistung_Stern_PP_plus_2_100_Prozent = Function_WP14825_Gleichung_116(.f_delta_theta, .Heizleistung_plus_2_100_Prozent)
                                    .Heizleistung_Stern_PP_plus_7_100_Prozent = Function_WP14825_Gleichung_116(.f_delta_theta, .Heizleistung_plus_7_100_Prozent)
                                    .COP_Stern_PP_minus_7 = Function_WP14825_Gleichung_119(.f_delta_theta, .COP_PP_minus_7)
                                    .COP_Stern_PP_plus_2 = Function_WP14825_Gleichung_119(.f_delta_theta, .COP_PP_plus_2)
                                    .COP_Stern_PP_plus_7 = Function_WP14825_Gleichung_119(.f_delta_theta, .COP_PP_plus_7)
                                    .P_Stern_Rated = Function_WP14825_Gleichung_118(.f_delta_theta, .P_Rated)

                                    .beta_PP_minus_7 = Function_WP14825_Gleichung_120(.Datensatz_Verwendet_nTn.PP_A_rel_Heizlast_Geb, .Heizleistung_Stern_PP_minus_7_100_Prozent, .P_Stern_Rated)
                                    .beta_PP_plus_2 = Function_WP14825_Gleichung_120(.Datensatz_Verwendet_nTn.PP_B_rel_Heizlast_Geb, .Heizleistung_Stern_PP_plus_2_100_Prozent, .P_Stern_Rated)
                                    .beta_PP_plus_7 = Function_WP14825_Gleichung_120(.Datensatz_Verwendet_nTn.PP_C_rel_Heizlast_Geb, .Heizleistung_Stern_PP_plus_7_100_Prozent, .P_Stern_Rated)
                                    .beta_min = Function_WP14825_Gleichung_121(.Art_Regelung)
                                    .beta_opt = Function_WP14825_Gleichung_122(.Art_Regelung)
                                    .COP_Stern_PP_minus_7_opt = Function_WP14825_Gleichung_123(.beta_min, .beta_opt, .beta_PP_minus_7, .COP_Stern_PP_minus_7)
                                    .COP_Stern_PP_plus_2_opt = Function_WP14825_Gleichung_123(.beta_min, .beta_opt, .beta_PP_plus_2, .COP_Stern_PP_plus_2)
                                    .COP_Stern_PP_plus_7_opt = Function_WP14825_Gleichung_123(.beta_min, .beta_opt, .beta_PP_plus_7, .COP_Stern_PP_plus_7)

                            End Select

                        ' Types 128 and 134 run the same equations as 126, 127 and 133 in both
                        ' paths; they differ later in the source temperature table entry and in
                        ' the divisor of the auxiliary flow volume.
                        Case 128, 134 'Luft-Wasser- Wärmepumpe,

                            Select Case .Berechnungsart

                                Case 0 'nach Standardwerten aus PP 18599

                                    .Datensatz_Verwendet_nTn = .Datensatz_Standard_nTn 'Es wird Tn verwendet
                                    .Datensatz_Verwendet_mTn = .Datensatz_Standard_mTn 'Es wird mTn verwendet

                                    .theta_e_biv = Function_WP14825_Gleichung_101(.Datensatz_Verwendet_nTn.PP_E_Theta_e, .Datensatz_Verwendet_nTn.PP_F_rel_Heizlast_Geb)

                                    .Heizleistung_HL_biv = Function_WP14825_Gleichung_106(.Q_h_max, DLL_theta_e_min, .theta_HG_18599, .theta_e_biv)

                                    .Heizleistung_HP_biv = Function_WP14825_Gleichung_107(.Art_Beheizung, .t_off_hp_day, Q_w_outg_max, 31, .Heizleistung_HL_biv)

                                    .P_Rated = Function_WP14825_Gleichung_108(.theta_HG_18599, .theta_e_biv, .Heizleistung_HP_biv)

                                    .Heizleistung_F_ntn = Function_WP14825_Gleichung_112(.Datensatz_Verwendet_nTn.PP_F_rel_Heizlast_Geb, .P_Rated)
                                    .Heizleistung_F_mtn = Function_WP14825_Gleichung_112(.Datensatz_Verwendet_mTn.PP_F_rel_Heizlast_Geb, .P_Rated)

                                    .Heizleistung_0_100_Prozent = Function_WP14825_Gleichung_111(.Heizleistung_F_ntn)

                                    .theta_VL_minus_10 = Function_WP14825_Gleichung_103(-10, DLL_theta_e_min, theta_h_int_set, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone_Ergebnisse.n)

                                    .COP_PP_minus_7 = Function_WP14825_Gleichung_113(.theta_VL_minus_10, .Datensatz_Verwendet_nTn.PP_A_COP, .Datensatz_Verwendet_mTn.PP_A_COP)
                                    .COP_PP_plus_2 = Function_WP14825_Gleichung_113(.theta_VL_minus_10, .Datensatz_Verwendet_nTn.PP_B_COP, .Datensatz_Verwendet_mTn.PP_B_COP)
                                    .COP_PP_plus_7 = Function_WP14825_Gleichung_113(.theta_VL_minus_10, .Datensatz_Verwendet_nTn.PP_C_COP, .Datensatz_Verwendet_mTn.PP_C_COP)

                                    .Delta_theta_op = (DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur - DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur)
                                    .Delta_theta_Norm = 5 'Tabelle 35 Delta theta von 5 K

                                    .f_delta_theta = Function_WP14825_Tabelle_35(.Delta_theta_op, .Delta_theta_Norm)

                                    .Heizleistung_Stern_PP_minus_7_100_Prozent = Function_WP14825_Gleichung_116(.f_delta_theta, .Heizleistung_0_100_Prozent)
                                    .Heizleistung_Stern_PP_plus_2_100_Prozent = Function_WP14825_Gleichung_116(.f_delta_theta, .Heizleistung_0_100_Prozent)
                                    .Heizleistung_Stern_PP_plus_7_100_Prozent = Function_WP14825_Gleichung_116(.f_delta_theta, .Heizleistung_0_100_Prozent)
                                    .COP_Stern_PP_minus_7 = Function_WP14825_Gleichung_119(.f_delta_theta, .COP_PP_minus_7)
                                    .COP_Stern_PP_plus_2 = Function_WP14825_Gleichung_119(.f_delta_theta, .COP_PP_plus_2)
                                    .COP_Stern_PP_plus_7 = Function_WP14825_Gleichung_119(.f_delta_theta, .COP_PP_plus_7)
                                    .P_Stern_Rated = Function_WP14825_Gleichung_118(.f_delta_theta, .P_Rated)

                                    .beta_PP_minus_7 = Function_WP14825_Gleichung_120(.Datensatz_Verwendet_nTn.PP_A_rel_Heizlast_Geb, .Heizleistung_Stern_PP_minus_7_100_Prozent, .P_Stern_Rated)
                                    .beta_PP_plus_2 = Function_WP14825_Gleichung_120(.Datensatz_Verwendet_nTn.PP_B_rel_Heizlast_Geb, .Heizleistung_Stern_PP_plus_2_100_Prozent, .P_Stern_Rated)
                                    .beta_PP_plus_7 = Function_WP14825_Gleichung_120(.Datensatz_Verwendet_nTn.PP_C_rel_Heizlast_Geb, .Heizleistung_Stern_PP_plus_7_100_Prozent, .P_Stern_Rated)
                                    .beta_min = Function_WP14825_Gleichung_121(.Art_Regelung)
                                    .beta_opt = Function_WP14825_Gleichung_122(.Art_Regelung)
                                    .COP_Stern_PP_minus_7_opt = Function_WP14825_Gleichung_123(.beta_min, .beta_opt, .beta_PP_minus_7, .COP_Stern_PP_minus_7)
                                    .COP_Stern_PP_plus_2_opt = Function_WP14825_Gleichung_123(.beta_min, .beta_opt, .beta_PP_plus_2, .COP_Stern_PP_plus_2)
                                    .COP_Stern_PP_plus_7_opt = Function_WP14825_Gleichung_123(.beta_min, .beta_opt, .beta_PP_plus_7, .COP_Stern_PP_plus_7)

                                Case 1  'Selbstdefinierte Werte nach Produktwerte aus PP 14825, Mod A2

                                    .Datensatz_Verwendet_nTn = .Datensatz_Produktwerte_nTn
                                    .Datensatz_Verwendet_mTn = .Datensatz_Produktwerte_mTn

                                    .theta_e_biv_ntn = Function_WP14825_Gleichung_102(.Q_h_max, DLL_theta_e_min, .theta_HG_18599, .Datensatz_Verwendet_nTn.PP_F_Theta_e, .Datensatz_Verwendet_nTn.PP_F_Heizleistung)
                                    .theta_e_biv_mtn = Function_WP14825_Gleichung_102(.Q_h_max, DLL_theta_e_min, .theta_HG_18599, .Datensatz_Verwendet_mTn.PP_F_Theta_e, .Datensatz_Verwendet_mTn.PP_F_Heizleistung)

                                    .theta_VL_minus_10 = Function_WP14825_Gleichung_103(-10, DLL_theta_e_min, theta_h_int_set, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone_Ergebnisse.n)

                                    .theta_e_biv = Function_WP14825_Gleichung_104(.theta_e_biv_ntn, .theta_e_biv_mtn, .theta_VL_minus_10)
                                    .theta_e_biv_Betriebsart = Function_WP14825_Gleichung_105(.theta_e_biv, DLL_theta_e_min)

                                    .Heizleistung_0_theta_VL_biv_ntn_100_Prozent = Function_WP14825_Gleichung_B_22(.Datensatz_Verwendet_nTn.PP_F_Heizleistung)
                                    .Heizleistung_0_theta_VL_biv_mtn_100_Prozent = Function_WP14825_Gleichung_B_23(.Datensatz_Verwendet_mTn.PP_F_Heizleistung)

                                    .theta_VL_minus_7 = Function_WP14825_Gleichung_B_24(-7, DLL_theta_e_min, theta_h_int_set, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone_Ergebnisse.n)
                                    .theta_VL_plus_2 = Function_WP14825_Gleichung_B_24(2, DLL_theta_e_min, theta_h_int_set, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone_Ergebnisse.n)
                                    .theta_VL_plus_7 = Function_WP14825_Gleichung_B_24(7, DLL_theta_e_min, theta_h_int_set, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone_Ergebnisse.n)
                                    .theta_VL_minus_10 = Function_WP14825_Gleichung_B_24(-10, DLL_theta_e_min, theta_h_int_set, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone_Ergebnisse.n)

                                    .Heizleistung_minus_7_100_Prozent = Function_WP14825_Gleichung_B_25(.Datensatz_Verwendet_nTn.PP_F_Theta_VL, .Datensatz_Verwendet_mTn.PP_F_Theta_VL, .theta_VL_minus_7, .Heizleistung_0_theta_VL_biv_ntn_100_Prozent, .Heizleistung_0_theta_VL_biv_mtn_100_Prozent)
                                    .Heizleistung_plus_2_100_Prozent = Function_WP14825_Gleichung_B_25(.Datensatz_Verwendet_nTn.PP_F_Theta_VL, .Datensatz_Verwendet_mTn.PP_F_Theta_VL, .theta_VL_plus_2, .Heizleistung_0_theta_VL_biv_ntn_100_Prozent, .Heizleistung_0_theta_VL_biv_mtn_100_Prozent)
                                    .Heizleistung_plus_7_100_Prozent = Function_WP14825_Gleichung_B_25(.Datensatz_Verwendet_nTn.PP_F_Theta_VL, .Datensatz_Verwendet_mTn.PP_F_Theta_VL, .theta_VL_plus_7, .Heizleistung_0_theta_VL_biv_ntn_100_Prozent, .Heizleistung_0_theta_VL_biv_mtn_100_Prozent)

                                    .P_Rated = Function_WP14825_Gleichung_B_26(.Datensatz_Verwendet_nTn.PP_F_Theta_VL, .Datensatz_Verwendet_mTn.PP_F_Theta_VL, .theta_VL_minus_10, .Datensatz_Verwendet_nTn.PP_P_Rated_Heizleistung, .Datensatz_Verwendet_mTn.PP_P_Rated_Heizleistung)

                                    .COP_PP_minus_7 = Function_WP14825_Gleichung_113(.theta_VL_minus_10, .Datensatz_Verwendet_nTn.PP_A_COP, .Datensatz_Verwendet_mTn.PP_A_COP)
                                    .COP_PP_plus_2 = Function_WP14825_Gleichung_113(.theta_VL_minus_10, .Datensatz_Verwendet_nTn.PP_B_COP, .Datensatz_Verwendet_mTn.PP_B_COP)
                                    .COP_PP_plus_7 = Function_WP14825_Gleichung_113(.theta_VL_minus_10, .Datensatz_Verwendet_nTn.PP_C_COP, .Datensatz_Verwendet_mTn.PP_C_COP)

                                    .Delta_theta_op = (DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur - DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur)
                                    .Delta_theta_Norm = 5 'Tabelle 35 Delta theta von 5 K

                                    .f_delta_theta = Function_WP14825_Tabelle_35(.Delta_theta_op, .Delta_theta_Norm)

                                    .Heizleistung_Stern_PP_minus_7_100_Prozent = Function_WP14825_Gleichung_116(.f_delta_theta, .Heizleistung_minus_7_100_Prozent)
                                    .Heizleistung_Stern_PP_plus_2_100_Prozent = Function_WP14825_Gleichung_116(.f_delta_theta, .Heizleistung_plus_2_100_Prozent)
                                    .Heizleistung_Stern_PP_plus_7_100_Prozent = Function_WP14825_Gleichung_116(.f_delta_theta, .Heizleistung_plus_7_100_Prozent)
                                    .COP_Stern_PP_minus_7 = Function_WP14825_Gleichung_119(.f_delta_theta, .COP_PP_minus_7)
                                    .COP_Stern_PP_plus_2 = Function_WP14825_Gleichung_119(.f_delta_theta, .COP_PP_plus_2)
                                    .COP_Stern_PP_plus_7 = Function_WP14825_Gleichung_119(.f_delta_theta, .COP_PP_plus_7)
                                    .P_Stern_Rated = Function_WP14825_Gleichung_118(.f_delta_theta, .P_Rated)

                                    .beta_PP_minus_7 = Function_WP14825_Gleichung_120(.Datensatz_Verwendet_nTn.PP_A_rel_Heizlast_Geb, .Heizleistung_Stern_PP_minus_7_100_Prozent, .P_Stern_Rated)
                                    .beta_PP_plus_2 = Function_WP14825_Gleichung_120(.Datensatz_Verwendet_nTn.PP_B_rel_Heizlast_Geb, .Heizleistung_Stern_PP_plus_2_100_Prozent, .P_Stern_Rated)
                                    .beta_PP_plus_7 = Function_WP14825_Gleichung_120(.Datensatz_Verwendet_nTn.PP_C_rel_Heizlast_Geb, .Heizleistung_Stern_PP_plus_7_100_Prozent, .P_Stern_Rated)
                                    .beta_min = Function_WP14825_Gleichung_121(.Art_Regelung)
                                    .beta_opt = Function_WP14825_Gleichung_122(.Art_Regelung)
                                    .COP_Stern_PP_minus_7_opt = Function_WP14825_Gleichung_123(.beta_min, .beta_opt, .beta_PP_minus_7, .COP_Stern_PP_minus_7)
                                    .COP_Stern_PP_plus_2_opt = Function_WP14825_Gleichung_123(.beta_min, .beta_opt, .beta_PP_plus_2, .COP_Stern_PP_plus_2)
                                    .COP_Stern_PP_plus_7_opt = Function_WP14825_Gleichung_123(.beta_min, .beta_opt, .beta_PP_plus_7, .COP_Stern_PP_plus_7)

                            End Select

                        ' Types 129 to 132 size like type 125 in the standard path but take the
                        ' COPs straight from the ntn data, fix f_delta_theta at 1 and pass 0 as
                        ' control type to Gleichung_121 and Gleichung_122.
                        Case 129, 130, 131, 132 'mit integrierter elektrischer Heizpatrone

                            Select Case .Berechnungsart

                                Case 0 'nach Standardwerten aus PP 18599

                                    .Datensatz_Verwendet_nTn = .Datensatz_Standard_nTn 'Es wird Tn verwendet
                                    .Datensatz_Verwendet_mTn = .Datensatz_Standard_mTn 'Es wird mTn verwendet

                                    .theta_e_biv = Function_WP14825_Gleichung_100(.Datensatz_Standard_nTn.PP_E_Theta_e, DLL_theta_e_min, .Betriebsart) 'Gl. 100 Normative Auslegungstemperatur ü malxaler Leistungsbedarf

                                    .Heizleistung_HL_biv = Function_WP14825_Gleichung_106(.Q_h_max, DLL_theta_e_min, .theta_HG_18599, .theta_e_biv)

                                    .Heizleistung_HP_biv = Function_WP14825_Gleichung_107(.Art_Beheizung, .t_off_hp_day, Q_w_outg_max, 31, .Heizleistung_HL_biv)

                                    .P_Rated = Function_WP14825_Gleichung_108(.theta_HG_18599, .theta_e_biv, .Heizleistung_HP_biv)
                                    .Heizleistung_minus_7_100_Prozent = Function_WP14825_Gleichung_109(-7, .Datensatz_Verwendet_nTn.PP_F_Theta_e, .Heizleistung_HP_biv) 'Gleichung 109
                                    .Heizleistung_plus_2_100_Prozent = Function_WP14825_Gleichung_109(2, .Datensatz_Verwendet_nTn.PP_F_Theta_e, .Heizleistung_HP_biv) 'Gleichung 109
                                    .Heizleistung_plus_7_100_Prozent = Function_WP14825_Gleichung_109(7, .Datensatz_Verwendet_nTn.PP_F_Theta_e, .Heizleistung_HP_biv) 'Gleichung 109
                                    .Heizleistung_PP_minus_7_100_Prozent_ntn = Function_WP14825_Gleichung_110(.Datensatz_Verwendet_nTn.PP_A_rel_Heizlast_Geb, .P_Rated)
                                    .Heizleistung_PP_plus_2_100_Prozent_ntn = Function_WP14825_Gleichung_110(.Datensatz_Verwendet_nTn.PP_B_rel_Heizlast_Geb, .P_Rated)
                                    .Heizleistung_PP_plus_7_100_Prozent_ntn = Function_WP14825_Gleichung_110(.Datensatz_Verwendet_nTn.PP_C_rel_Heizlast_Geb, .P_Rated)
                                    ' For these types, the mtn capacities at -7, +2 and +7 take
                                    ' the ntn values instead of a second dataset.
                                    .Heizleistung_PP_minus_7_100_Prozent_mtn = .Heizleistung_PP_minus_7_100_Prozent_ntn
                                    .Heizleistung_PP_plus_2_100_Prozent_mtn = .Heizleistung_PP_plus_2_100_Prozent_ntn
                                    .Heizleistung_PP_plus_7_100_Prozent_mtn = .Heizleistung_PP_plus_7_100_Prozent_ntn

                                    ' No interpolation by flow temperature: the A, B and C COPs of
                                    ' the ntn data are used as they are.
                                    .COP_PP_minus_7 = .Datensatz_Verwendet_nTn.PP_A_COP
                                    .COP_PP_plus_2 = .Datensatz_Verwendet_nTn.PP_B_COP
                                    .COP_PP_plus_7 = .Datensatz_Verwendet_nTn.PP_C_COP

                                    ' With f_delta_theta fixed at 1, Tabelle_35 is not consulted,
                                    ' so the zone's flow and return temperatures do not reach
                                    ' these starred values.
                                    .f_delta_theta = 1

                                    .Heizleistung_Stern_PP_minus_7_100_Prozent = Function_WP14825_Gleichung_116(.f_delta_theta, .Heizleistung_minus_7_100_Prozent)
                                    .Heizleistung_Stern_PP_plus_2_100_Prozent = Function_WP14825_Gleichung_116(.f_delta_theta, .Heizleistung_plus_2_100_Prozent)
                                    .Heizleistung_Stern_PP_plus_7_100_Prozent = Function_WP14825_Gleichung_116(.f_delta_theta, .Heizleistung_plus_7_100_Prozent)
                                    .COP_Stern_PP_minus_7 = Function_WP14825_Gleichung_119(.f_delta_theta, .COP_PP_minus_7)
                                    .COP_Stern_PP_plus_2 = Function_WP14825_Gleichung_119(.f_delta_theta, .COP_PP_plus_2)
                                    .COP_Stern_PP_plus_7 = Function_WP14825_Gleichung_119(.f_delta_theta, .COP_PP_plus_7)
                                    .P_Stern_Rated = Function_WP14825_Gleichung_118(.f_delta_theta, .P_Rated)

                                    .beta_PP_minus_7 = Function_WP14825_Gleichung_120(.Datensatz_Verwendet_nTn.PP_A_rel_Heizlast_Geb, .Heizleistung_Stern_PP_minus_7_100_Prozent, .P_Stern_Rated)
                                    .beta_PP_plus_2 = Function_WP14825_Gleichung_120(.Datensatz_Verwendet_nTn.PP_B_rel_Heizlast_Geb, .Heizleistung_Stern_PP_plus_2_100_Prozent, .P_Stern_Rated)
                                    .beta_PP_plus_7 = Function_WP14825_Gleichung_120(.Datensatz_Verwendet_nTn.PP_C_rel_Heizlast_Geb, .Heizleistung_Stern_PP_plus_7_100_Prozent, .P_Stern_Rated)
                                    ' Control type 0 is passed here regardless of Art_Regelung.
                                    .beta_min = Function_WP14825_Gleichung_121(0)
                                    .beta_opt = Function_WP14825_Gleichung_122(0)
                                    .COP_Stern_PP_minus_7_opt = Function_WP14825_Gleichung_123(.beta_min, .beta_opt, .beta_PP_minus_7, .COP_Stern_PP_minus_7)
                                    .COP_Stern_PP_plus_2_opt = Function_WP14825_Gleichung_123(.beta_min, .beta_opt, .beta_PP_plus_2, .COP_Stern_PP_plus_2)
                                    .COP_Stern_PP_plus_7_opt = Function_WP14825_Gleichung_123(.beta_min, .beta_opt, .beta_PP_plus_7, .COP_Stern_PP_plus_7)

                                Case 1  'Selbsdefinierte Werte nach Produktwerte aus PP 14825, Mod A2

                                    .Datensatz_Verwendet_nTn = .Datensatz_Produktwerte_nTn
                                    .Datensatz_Verwendet_mTn = .Datensatz_Produktwerte_mTn

                            End Select


                        Case 135 'Luft-Wasser- Wärmepumpe UP

                        Case 136 'Sole-Wasser-Wärmepumpe UP

                    End Select

                    ' theta_e_ltc is the E point temperature of whichever ntn data set was
                    ' selected above; it drives the partly parallel backup equations and their
                    ' degree-hours and hours.
                    .theta_e_ltc = .Datensatz_Verwendet_nTn.PP_E_Theta_e

                    ' Types 129 to 132 use a fixed WTOL temperature of -12; all others derive it
                    ' from the design temperature, set temperature, the WTOL flow temperature of
                    ' the data and the zone's design flow temperature.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ

                        Case 129, 130, 131, 132 'mit integrierter elektrischer Heizpatrone

                            .theta_e_WTOL = -12

                        Case Else

                            .theta_e_WTOL = Function_WP14825_Gleichung_125(DLL_theta_e_min, theta_h_int_set, .Datensatz_Verwendet_nTn.PP_WTOL_Theta_VL, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone_Ergebnisse.n)

                    End Select

                    ' theta_e_hilf is formed from the WTOL and bivalence temperatures, so it must
                    ' follow both; it is the limit of the parallel backup shares.
                    .theta_e_hilf = Function_WP14825_Gleichung_133_139(.theta_e_WTOL, .theta_e_biv)

                    ' Band bounds for the four outdoor temperature bands. With theta_HG_18599 = 12
                    ' the band hours cover -15 to -3, -2 to 4, 5 to 12 and 12 to 35, while the
                    ' degree-hour sums use the bounds themselves.
                    .untere_Grenze_von_minus_7 = -15
                    .Grenze_von_minus_7_zu_plus_2 = -3
                    .Grenze_von_plus_2_zu_plus_7 = 4
                    .Grenze_von_plus_7_zu_plus_20 = .theta_HG_18599
                    .obere_Grenze_von_plus_20 = 35

                    ' The lower bounds of plus_2 and plus_7 start one above the previous band's
                    ' upper bound, while plus_7 and plus_20 share theta_HG_18599 and are told
                    ' apart only by the boolean flags passed.
                    For F = 1 To 12

                        .H_TK_minus_7(F) = Function_WP14825_Anzahl_Stunden_von_Grenze1_bis_Grenze2(F, .untere_Grenze_von_minus_7, .Grenze_von_minus_7_zu_plus_2, False, False) 'Anzahl der Stunden in einem bestimmten Temperaturbereich
                        .H_TK_plus_2(F) = Function_WP14825_Anzahl_Stunden_von_Grenze1_bis_Grenze2(F, .Grenze_von_minus_7_zu_plus_2 + 1, .Grenze_von_plus_2_zu_plus_7, False, False) 'Anzahl der Stunden in einem bestimmten Temperaturbereich
                        .H_TK_plus_7(F) = Function_WP14825_Anzahl_Stunden_von_Grenze1_bis_Grenze2(F, .Grenze_von_plus_2_zu_plus_7 + 1, .Grenze_von_plus_7_zu_plus_20, False, True)
                        .H_TK_plus_20(F) = Function_WP14825_Anzahl_Stunden_von_Grenze1_bis_Grenze2(F, .Grenze_von_plus_7_zu_plus_20, .obere_Grenze_von_plus_20, True, False) 'Anzahl der Stunden in einem bestimmten Temperaturbereich

                        ' Gleichung_124 corrects each band's hours with the 17 hour daily span,
                        ' the calendar days and the heating days of the month.
                        .H_h_TK_minus_7_corr(F) = Function_WP14825_Gleichung_124(.H_TK_minus_7(F), .t_h_op_day, .d_mth(F), .d_op(F))
                        .H_h_TK_plus_2_corr(F) = Function_WP14825_Gleichung_124(.H_TK_plus_2(F), .t_h_op_day, .d_mth(F), .d_op(F))
                        .H_h_TK_plus_7_corr(F) = Function_WP14825_Gleichung_124(.H_TK_plus_7(F), .t_h_op_day, .d_mth(F), .d_op(F))
                        .H_h_TK_plus_20_corr(F) = Function_WP14825_Gleichung_124(.H_TK_plus_20(F), .t_h_op_day, .d_mth(F), .d_op(F))
                    Next F

                    ' Degree-hours per month up to a given outdoor temperature against
                    ' theta_h_int_set. Each band's uG call uses the same bound and flag as the
                    ' previous band's oG call, so neighbouring bands share their boundary value
                    ' exactly.
                    For F = 1 To 12

                        .HDH_theta_uG_TK_minus_7(F) = Function_WP14825_Gradtagstunden_bis_Grenzwert(F, .untere_Grenze_von_minus_7, theta_h_int_set, True)
                        .HDH_theta_uG_TK_plus_2(F) = Function_WP14825_Gradtagstunden_bis_Grenzwert(F, .Grenze_von_minus_7_zu_plus_2, theta_h_int_set, False)
                        .HDH_theta_uG_TK_plus_7(F) = Function_WP14825_Gradtagstunden_bis_Grenzwert(F, .Grenze_von_plus_2_zu_plus_7, theta_h_int_set, False)
                        .HDH_theta_uG_TK_plus_20(F) = Function_WP14825_Gradtagstunden_bis_Grenzwert(F, .Grenze_von_plus_7_zu_plus_20, theta_h_int_set, True)

                        .HDH_theta_oG_TK_minus_7(F) = Function_WP14825_Gradtagstunden_bis_Grenzwert(F, .Grenze_von_minus_7_zu_plus_2, theta_h_int_set, False)
                        .HDH_theta_oG_TK_plus_2(F) = Function_WP14825_Gradtagstunden_bis_Grenzwert(F, .Grenze_von_plus_2_zu_plus_7, theta_h_int_set, False)
                        .HDH_theta_oG_TK_plus_7(F) = Function_WP14825_Gradtagstunden_bis_Grenzwert(F, .Grenze_von_plus_7_zu_plus_20, theta_h_int_set, True)
                        .HDH_theta_oG_TK_plus_20(F) = Function_WP14825_Gradtagstunden_bis_Grenzwert(F, .obere_Grenze_von_plus_20, theta_h_int_set, False)

                        ' HDH_t and HDH_theta_HG get identical arguments and so receive the same
                        ' inputs.
                        .HDH_theta_e_biv(F) = Function_WP14825_Gradtagstunden_bis_Grenzwert(F, .theta_e_biv, theta_h_int_set, True)
                        .HDH_theta_HG(F) = Function_WP14825_Gradtagstunden_bis_Grenzwert(F, .theta_HG_18599, theta_h_int_set, True)
                        .HDH_theta_e_ltc(F) = Function_WP14825_Gradtagstunden_bis_Grenzwert(F, .theta_e_ltc, theta_h_int_set, True)
                        .HDH_theta_e_WTOL(F) = Function_WP14825_Gradtagstunden_bis_Grenzwert(F, .theta_e_WTOL, theta_h_int_set, True)
                        .HDH_theta_e_hilf(F) = Function_WP14825_Gradtagstunden_bis_Grenzwert(F, .theta_e_hilf, theta_h_int_set, True)
                        .HDH_t(F) = Function_WP14825_Gradtagstunden_bis_Grenzwert(F, .theta_HG_18599, theta_h_int_set, True)
                    Next F

                    ' Degree-hours inside each band: upper minus lower, for example 5200 - 3400 =
                    ' 1800. Because the bounds chain, the four DH values of a month add up to oG
                    ' of plus_20 minus uG of minus_7.
                    For F = 1 To 12
                        .DH_TK_minus_7(F) = .HDH_theta_oG_TK_minus_7(F) - .HDH_theta_uG_TK_minus_7(F)
                        .DH_TK_plus_2(F) = .HDH_theta_oG_TK_plus_2(F) - .HDH_theta_uG_TK_plus_2(F)
                        .DH_TK_plus_7(F) = .HDH_theta_oG_TK_plus_7(F) - .HDH_theta_uG_TK_plus_7(F)
                        .DH_TK_plus_20(F) = .HDH_theta_oG_TK_plus_20(F) - .HDH_theta_uG_TK_plus_20(F)
                    Next F

                    ' Hour counts up to the bounds, chained between neighbouring bands the same
                    ' way as the degree-hours above.
                    For F = 1 To 12
                        .HH_theta_uG_TK_minus_7(F) = Function_WP14825_Anzahl_Stunden_bis_Grenzwert(F, .untere_Grenze_von_minus_7, False)
                        .HH_theta_uG_TK_plus_2(F) = Function_WP14825_Anzahl_Stunden_bis_Grenzwert(F, .Grenze_von_minus_7_zu_plus_2, False)
                        .HH_theta_uG_TK_plus_7(F) = Function_WP14825_Anzahl_Stunden_bis_Grenzwert(F, .Grenze_von_plus_2_zu_plus_7, False)
                        .HH_theta_uG_TK_plus_20(F) = Function_WP14825_Anzahl_Stunden_bis_Grenzwert(F, .Grenze_von_plus_7_zu_plus_20, True)

                        .HH_theta_oG_TK_minus_7(F) = Function_WP14825_Anzahl_Stunden_bis_Grenzwert(F, .Grenze_von_minus_7_zu_plus_2, False)
                        .HH_theta_oG_TK_plus_2(F) = Function_WP14825_Anzahl_Stunden_bis_Grenzwert(F, .Grenze_von_plus_2_zu_plus_7, False)
                        .HH_theta_oG_TK_plus_7(F) = Function_WP14825_Anzahl_Stunden_bis_Grenzwert(F, .Grenze_von_plus_7_zu_plus_20, True)
                        ' The upper bound of plus_20 is the smaller of 35 and theta_HG_18599, for
                        ' example 12 when the heating limit is 12, so this count stops at the
                        ' heating limit.
                        .HH_theta_oG_TK_plus_20(F) = Function_WP14825_Anzahl_Stunden_bis_Grenzwert(F, Math.Min(.obere_Grenze_von_plus_20, .theta_HG_18599), False)

                        ' HH_t gets the same arguments as HH_theta_HG; it is the hour value passed
                        ' to most time equations below.
                        .HH_theta_e_biv(F) = Function_WP14825_Anzahl_Stunden_bis_Grenzwert(F, .theta_e_biv, True)
                        .HH_theta_HG(F) = Function_WP14825_Anzahl_Stunden_bis_Grenzwert(F, .theta_HG_18599, True)
                        .HH_theta_e_ltc(F) = Function_WP14825_Anzahl_Stunden_bis_Grenzwert(F, .theta_e_ltc, True)
                        .HH_theta_e_WTOL(F) = Function_WP14825_Anzahl_Stunden_bis_Grenzwert(F, .theta_e_WTOL, True)
                        .HH_theta_e_hilf(F) = Function_WP14825_Anzahl_Stunden_bis_Grenzwert(F, .theta_e_hilf, True)
                        .HH_t(F) = Function_WP14825_Anzahl_Stunden_bis_Grenzwert(F, .theta_HG_18599, True)
                    Next F

                    ' Monthly backup share per band relative to the WTOL temperature, from band
                    ' bounds, band hours, degree-hours and hour counts; the backup time of this
                    ' variant is fixed at 0.
                    For F = 1 To 12
                        .K_bu_h_TK_minus_7_mon(F) = Function_WP14825_Gleichung_126(.theta_e_WTOL, theta_h_int_set, .untere_Grenze_von_minus_7, .Grenze_von_minus_7_zu_plus_2, .H_TK_minus_7(F), .DH_TK_minus_7(F), .HDH_theta_uG_TK_minus_7(F), .HDH_theta_HG(F), .HDH_theta_e_WTOL(F), .HH_theta_uG_TK_minus_7(F), .HH_theta_e_WTOL(F)) 'Ü Rahmenbedingungen … für die Berechnung der Heizleistung oberhalb der Kurve mit WTOL-Monatswert

                        .K_bu_h_TK_plus_2_mon(F) = Function_WP14825_Gleichung_126(.theta_e_WTOL, theta_h_int_set, .Grenze_von_minus_7_zu_plus_2, .Grenze_von_plus_2_zu_plus_7, .H_TK_plus_2(F), .DH_TK_plus_2(F), .HDH_theta_uG_TK_plus_2(F), .HDH_theta_HG(F), .HDH_theta_e_WTOL(F), .HH_theta_uG_TK_plus_2(F), .HH_theta_e_WTOL(F)) 'Ü Rahmenbedingungen … für die Berechnung der Heizleistung oberhalb der Kurve mit WTOL-Monatswert
                        .K_bu_h_TK_plus_7_mon(F) = Function_WP14825_Gleichung_126(.theta_e_WTOL, theta_h_int_set, .Grenze_von_plus_2_zu_plus_7, .Grenze_von_plus_7_zu_plus_20, .H_TK_plus_7(F), .DH_TK_plus_7(F), .HDH_theta_uG_TK_plus_7(F), .HDH_theta_HG(F), .HDH_theta_e_WTOL(F), .HH_theta_uG_TK_plus_7(F), .HH_theta_e_WTOL(F)) 'Ü Rahmenbedingungen … für die Berechnung der Heizleistung oberhalb der Kurve mit WTOL-Monatswert
                        .K_bu_h_TK_plus_20_mon(F) = Function_WP14825_Gleichung_126(.theta_e_WTOL, theta_h_int_set, .Grenze_von_plus_7_zu_plus_20, .obere_Grenze_von_plus_20, .H_TK_plus_20(F), .DH_TK_plus_20(F), .HDH_theta_uG_TK_plus_20(F), .HDH_theta_HG(F), .HDH_theta_e_WTOL(F), .HH_theta_uG_TK_plus_20(F), .HH_theta_e_WTOL(F)) 'Ü Rahmenbedingungen … für die Berechnung der Heizleistung oberhalb der Kurve mit WTOL-Monatswert

                        .H_bu_time_TK_minus_7_mon(F) = 0
                        .H_bu_time_TK_plus_2_mon(F) = 0
                        .H_bu_time_TK_plus_7_mon(F) = 0
                        .H_bu_time_TK_plus_20_mon(F) = 0
                    Next F

                    ' Alternative operation: one share is taken relative to theta_e_biv
                    ' (Gleichung_130) and one relative to theta_e_WTOL (Gleichung_131), and
                    ' Gleichung_129 combines them using both temperatures.
                    For F = 1 To 12
                        .K_bu_h_TK_minus_7_theta_e_biv_alternativ(F) = Function_WP14825_Gleichung_130(.theta_e_biv, .untere_Grenze_von_minus_7, .Grenze_von_minus_7_zu_plus_2, .DH_TK_minus_7(F), .HDH_theta_uG_TK_minus_7(F), .HDH_theta_e_biv(F), .HDH_theta_HG(F))
                        .K_bu_h_TK_plus_2_theta_e_biv_alternativ(F) = Function_WP14825_Gleichung_130(.theta_e_biv, .Grenze_von_minus_7_zu_plus_2, .Grenze_von_plus_2_zu_plus_7, .DH_TK_plus_2(F), .HDH_theta_uG_TK_plus_2(F), .HDH_theta_e_biv(F), .HDH_theta_HG(F))
                        .K_bu_h_TK_plus_7_theta_e_biv_alternativ(F) = Function_WP14825_Gleichung_130(.theta_e_biv, .Grenze_von_plus_2_zu_plus_7, .Grenze_von_plus_7_zu_plus_20, .DH_TK_plus_7(F), .HDH_theta_uG_TK_plus_7(F), .HDH_theta_e_biv(F), .HDH_theta_HG(F))
                        .K_bu_h_TK_plus_20_theta_e_biv_alternativ(F) = Function_WP14825_Gleichung_130(.theta_e_biv, .Grenze_von_plus_7_zu_plus_20, .obere_Grenze_von_plus_20, .DH_TK_plus_20(F), .HDH_theta_uG_TK_plus_20(F), .HDH_theta_e_biv(F), .HDH_theta_HG(F))

                        .K_bu_h_TK_minus_7_theta_e_WTOL_alternativ(F) = Function_WP14825_Gleichung_131(.theta_e_WTOL, .theta_e_biv, .untere_Grenze_von_minus_7, .Grenze_von_minus_7_zu_plus_2, theta_h_int_set, .HDH_theta_e_WTOL(F), .HDH_theta_e_biv(F), .HDH_theta_uG_TK_minus_7(F), .HH_theta_e_WTOL(F), .HH_theta_e_biv(F), .HH_theta_uG_TK_minus_7(F), .HDH_theta_HG(F), .DH_TK_minus_7(F), .H_TK_minus_7(F))
                        .K_bu_h_TK_plus_2_theta_e_WTOL_alternativ(F) = Function_WP14825_Gleichung_131(.theta_e_WTOL, .theta_e_biv, .Grenze_von_minus_7_zu_plus_2, .Grenze_von_plus_2_zu_plus_7, theta_h_int_set, .HDH_theta_e_WTOL(F), .HDH_theta_e_biv(F), .HDH_theta_uG_TK_plus_2(F), .HH_theta_e_WTOL(F), .HH_theta_e_biv(F), .HH_theta_uG_TK_plus_2(F), .HDH_theta_HG(F), .DH_TK_plus_2(F), .H_TK_plus_2(F))
                        .K_bu_h_TK_plus_7_theta_e_WTOL_alternativ(F) = Function_WP14825_Gleichung_131(.theta_e_WTOL, .theta_e_biv, .Grenze_von_plus_2_zu_plus_7, .Grenze_von_plus_7_zu_plus_20, theta_h_int_set, .HDH_theta_e_WTOL(F), .HDH_theta_e_biv(F), .HDH_theta_uG_TK_plus_7(F), .HH_theta_e_WTOL(F), .HH_theta_e_biv(F), .HH_theta_uG_TK_plus_7(F), .HDH_theta_HG(F), .DH_TK_plus_7(F), .H_TK_plus_7(F))
                        .K_bu_h_TK_plus_20_theta_e_WTOL_alternativ(F) = Function_WP14825_Gleichung_131(.theta_e_WTOL, .theta_e_biv, .Grenze_von_plus_7_zu_plus_20, .obere_Grenze_von_plus_20, theta_h_int_set, .HDH_theta_e_WTOL(F), .HDH_theta_e_biv(F), .HDH_theta_uG_TK_plus_20(F), .HH_theta_e_WTOL(F), .HH_theta_e_biv(F), .HH_theta_uG_TK_plus_20(F), .HDH_theta_HG(F), .DH_TK_plus_20(F), .H_TK_plus_20(F))

                        .K_bu_h_TK_minus_7_alternativ(F) = Function_WP14825_Gleichung_129(.theta_e_biv, .theta_e_WTOL, .K_bu_h_TK_minus_7_theta_e_biv_alternativ(F), .K_bu_h_TK_minus_7_theta_e_WTOL_alternativ(F))
                        .K_bu_h_TK_plus_2_alternativ(F) = Function_WP14825_Gleichung_129(.theta_e_biv, .theta_e_WTOL, .K_bu_h_TK_plus_2_theta_e_biv_alternativ(F), .K_bu_h_TK_plus_2_theta_e_WTOL_alternativ(F))
                        .K_bu_h_TK_plus_7_alternativ(F) = Function_WP14825_Gleichung_129(.theta_e_biv, .theta_e_WTOL, .K_bu_h_TK_plus_7_theta_e_biv_alternativ(F), .K_bu_h_TK_plus_7_theta_e_WTOL_alternativ(F))
                        .K_bu_h_TK_plus_20_alternativ(F) = Function_WP14825_Gleichung_129(.theta_e_biv, .theta_e_WTOL, .K_bu_h_TK_plus_20_theta_e_biv_alternativ(F), .K_bu_h_TK_plus_20_theta_e_WTOL_alternativ(F))

                        ' Backup time for alternative operation from the band hours and the hour
                        ' counts at the lower bound and at theta_e_biv.
                        .H_bu_time_TK_minus_7_alternativ(F) = Function_WP14825_Gleichung_132(.theta_e_biv, .untere_Grenze_von_minus_7, .Grenze_von_minus_7_zu_plus_2, .H_TK_minus_7(F), .HH_theta_uG_TK_minus_7(F), .HH_theta_e_biv(F))
                        .H_bu_time_TK_plus_2_alternativ(F) = Function_WP14825_Gleichung_132(.theta_e_biv, .Grenze_von_minus_7_zu_plus_2, .Grenze_von_plus_2_zu_plus_7, .H_TK_plus_2(F), .HH_theta_uG_TK_plus_2(F), .HH_theta_e_biv(F))
                        .H_bu_time_TK_plus_7_alternativ(F) = Function_WP14825_Gleichung_132(.theta_e_biv, .Grenze_von_plus_2_zu_plus_7, .Grenze_von_plus_7_zu_plus_20, .H_TK_plus_7(F), .HH_theta_uG_TK_plus_7(F), .HH_theta_e_biv(F))
                        .H_bu_time_TK_plus_20_alternativ(F) = Function_WP14825_Gleichung_132(.theta_e_biv, .Grenze_von_plus_7_zu_plus_20, .obere_Grenze_von_plus_20, .H_TK_plus_20(F), .HH_theta_uG_TK_plus_20(F), .HH_theta_e_biv(F))


                    Next F

                    ' Parallel operation uses theta_e_hilf as its limit; the parallel backup time
                    ' is set to 0 for every band.
                    For F = 1 To 12
                        .K_bu_h_TK_minus_7_parallel(F) = Function_WP14825_Gleichung_134(.theta_e_hilf, .untere_Grenze_von_minus_7, .Grenze_von_minus_7_zu_plus_2, theta_h_int_set, .H_TK_minus_7(F), .DH_TK_minus_7(F), .HDH_theta_uG_TK_minus_7(F), .HDH_theta_HG(F), .HDH_theta_e_hilf(F), .HH_theta_uG_TK_minus_7(F), .HH_theta_e_hilf(F))
                        .K_bu_h_TK_plus_2_parallel(F) = Function_WP14825_Gleichung_134(.theta_e_hilf, .Grenze_von_minus_7_zu_plus_2, .Grenze_von_plus_2_zu_plus_7, theta_h_int_set, .H_TK_plus_2(F), .DH_TK_plus_2(F), .HDH_theta_uG_TK_plus_2(F), .HDH_theta_HG(F), .HDH_theta_e_hilf(F), .HH_theta_uG_TK_plus_2(F), .HH_theta_e_hilf(F))
                        .K_bu_h_TK_plus_7_parallel(F) = Function_WP14825_Gleichung_134(.theta_e_hilf, .Grenze_von_plus_2_zu_plus_7, .Grenze_von_plus_7_zu_plus_20, theta_h_int_set, .H_TK_plus_7(F), .DH_TK_plus_7(F), .HDH_theta_uG_TK_plus_7(F), .HDH_theta_HG(F), .HDH_theta_e_hilf(F), .HH_theta_uG_TK_plus_7(F), .HH_theta_e_hilf(F))
                        .K_bu_h_TK_plus_20_parallel(F) = Function_WP14825_Gleichung_134(.theta_e_hilf, .Grenze_von_plus_7_zu_plus_20, .obere_Grenze_von_plus_20, theta_h_int_set, .H_TK_plus_20(F), .DH_TK_plus_20(F), .HDH_theta_uG_TK_plus_20(F), .HDH_theta_HG(F), .HDH_theta_e_hilf(F), .HH_theta_uG_TK_plus_20(F), .HH_theta_e_hilf(F))

                        .H_bu_time_TK_minus_7_parallel(F) = 0
                        .H_bu_time_TK_plus_2_parallel(F) = 0
                        .H_bu_time_TK_plus_7_parallel(F) = 0
                        .H_bu_time_TK_plus_20_parallel(F) = 0
                    Next F

                    ' The ZR pair covers partly parallel operation: Gleichung_137 gives the share
                    ' relative to theta_e_ltc, Gleichung_140 the share between theta_e_hilf and
                    ' theta_e_ltc, and Gleichung_136 joins the two.
                    For F = 1 To 12
                        .K_bu_h_TK_minus_7_alternativ_ZR(F) = Function_WP14825_Gleichung_137(.theta_e_ltc, .untere_Grenze_von_minus_7, .Grenze_von_minus_7_zu_plus_2, .DH_TK_minus_7(F), .HDH_theta_uG_TK_minus_7(F), .HDH_theta_HG(F), .HDH_theta_e_ltc(F))
                        .K_bu_h_TK_plus_2_alternativ_ZR(F) = Function_WP14825_Gleichung_137(.theta_e_ltc, .Grenze_von_minus_7_zu_plus_2, .Grenze_von_plus_2_zu_plus_7, .DH_TK_plus_2(F), .HDH_theta_uG_TK_plus_2(F), .HDH_theta_HG(F), .HDH_theta_e_ltc(F))
                        .K_bu_h_TK_plus_7_alternativ_ZR(F) = Function_WP14825_Gleichung_137(.theta_e_ltc, .Grenze_von_plus_2_zu_plus_7, .Grenze_von_plus_7_zu_plus_20, .DH_TK_plus_7(F), .HDH_theta_uG_TK_plus_7(F), .HDH_theta_HG(F), .HDH_theta_e_ltc(F))
                        .K_bu_h_TK_plus_20_alternativ_ZR(F) = Function_WP14825_Gleichung_137(.theta_e_ltc, .Grenze_von_plus_7_zu_plus_20, .obere_Grenze_von_plus_20, .DH_TK_plus_20(F), .HDH_theta_uG_TK_plus_20(F), .HDH_theta_HG(F), .HDH_theta_e_ltc(F))

                        .K_bu_h_TK_minus_7_parallel_ZR(F) = Function_WP14825_Gleichung_140(.theta_e_hilf, .theta_e_ltc, .untere_Grenze_von_minus_7, .Grenze_von_minus_7_zu_plus_2, theta_h_int_set, .HDH_theta_e_hilf(F), .HDH_theta_e_ltc(F), .HDH_theta_uG_TK_minus_7(F), .HH_theta_e_hilf(F), .HH_theta_e_ltc(F), .HH_theta_uG_TK_minus_7(F), .HDH_theta_HG(F), .DH_TK_minus_7(F), .H_TK_minus_7(F))
                        .K_bu_h_TK_plus_2_parallel_ZR(F) = Function_WP14825_Gleichung_140(.theta_e_hilf, .theta_e_ltc, .Grenze_von_minus_7_zu_plus_2, .Grenze_von_plus_2_zu_plus_7, theta_h_int_set, .HDH_theta_e_hilf(F), .HDH_theta_e_ltc(F), .HDH_theta_uG_TK_plus_2(F), .HH_theta_e_hilf(F), .HH_theta_e_ltc(F), .HH_theta_uG_TK_plus_2(F), .HDH_theta_HG(F), .DH_TK_plus_2(F), .H_TK_plus_2(F))
                        .K_bu_h_TK_plus_7_parallel_ZR(F) = Function_WP14825_Gleichung_140(.theta_e_hilf, .theta_e_ltc, .Grenze_von_plus_2_zu_plus_7, .Grenze_von_plus_7_zu_plus_20, theta_h_int_set, .HDH_theta_e_hilf(F), .HDH_theta_e_ltc(F), .HDH_theta_uG_TK_plus_7(F), .HH_theta_e_hilf(F), .HH_theta_e_ltc(F), .HH_theta_uG_TK_plus_7(F), .HDH_theta_HG(F), .DH_TK_plus_7(F), .H_TK_plus_7(F))
                        .K_bu_h_TK_plus_20_parallel_ZR(F) = Function_WP14825_Gleichung_140(.theta_e_hilf, .theta_e_ltc, .Grenze_von_plus_7_zu_plus_20, .obere_Grenze_von_plus_20, theta_h_int_set, .HDH_theta_e_hilf(F), .HDH_theta_e_ltc(F), .HDH_theta_uG_TK_plus_20(F), .HH_theta_e_hilf(F), .HH_theta_e_ltc(F), .HH_theta_uG_TK_plus_20(F), .HDH_theta_HG(F), .DH_TK_plus_20(F), .H_TK_plus_20(F))

                        .K_bu_h_TK_minus_7_teilparallel(F) = Function_WP14825_Gleichung_136(.K_bu_h_TK_minus_7_alternativ_ZR(F), .K_bu_h_TK_minus_7_parallel_ZR(F))
                        .K_bu_h_TK_plus_2_teilparallel(F) = Function_WP14825_Gleichung_136(.K_bu_h_TK_plus_2_alternativ_ZR(F), .K_bu_h_TK_plus_2_parallel_ZR(F))
                        .K_bu_h_TK_plus_7_teilparallel(F) = Function_WP14825_Gleichung_136(.K_bu_h_TK_plus_7_alternativ_ZR(F), .K_bu_h_TK_plus_7_parallel_ZR(F))
                        .K_bu_h_TK_plus_20_teilparallel(F) = Function_WP14825_Gleichung_136(.K_bu_h_TK_plus_20_alternativ_ZR(F), .K_bu_h_TK_plus_20_parallel_ZR(F))

                        ' Backup time for partly parallel operation, from the band hours and the
                        ' hour counts at the lower bound and at theta_e_ltc.
                        .H_bu_time_TK_minus_7_teilparallel(F) = Function_WP14825_Gleichung_138(.theta_e_ltc, .untere_Grenze_von_minus_7, .Grenze_von_minus_7_zu_plus_2, .H_TK_minus_7(F), .HH_theta_uG_TK_minus_7(F), .HH_theta_e_ltc(F))
                        .H_bu_time_TK_plus_2_teilparallel(F) = Function_WP14825_Gleichung_138(.theta_e_ltc, .Grenze_von_minus_7_zu_plus_2, .Grenze_von_plus_2_zu_plus_7, .H_TK_plus_2(F), .HH_theta_uG_TK_plus_2(F), .HH_theta_e_ltc(F))
                        .H_bu_time_TK_plus_7_teilparallel(F) = Function_WP14825_Gleichung_138(.theta_e_ltc, .Grenze_von_plus_2_zu_plus_7, .Grenze_von_plus_7_zu_plus_20, .H_TK_plus_7(F), .HH_theta_uG_TK_plus_7(F), .HH_theta_e_ltc(F))
                        .H_bu_time_TK_plus_20_teilparallel(F) = Function_WP14825_Gleichung_138(.theta_e_ltc, .Grenze_von_plus_7_zu_plus_20, .obere_Grenze_von_plus_20, .H_TK_plus_20(F), .HH_theta_uG_TK_plus_20(F), .HH_theta_e_ltc(F))

                    Next F

                    ' Gleichung_128 receives Betriebsmodus with the alternative, parallel and
                    ' partly parallel shares, and the WTOL monthly share is added on top of its
                    ' result: for example 0.02 + 0.05 gives a preliminary share of 0.07.
                    For F = 1 To 12
                        .K_bu_h_TK_minus_7_theta_e_biv(F) = Function_WP14825_Gleichung_128(.Betriebsmodus, .K_bu_h_TK_minus_7_alternativ(F), .K_bu_h_TK_minus_7_parallel(F), .K_bu_h_TK_minus_7_teilparallel(F))
                        .K_bu_h_TK_plus_2_theta_e_biv(F) = Function_WP14825_Gleichung_128(.Betriebsmodus, .K_bu_h_TK_plus_2_alternativ(F), .K_bu_h_TK_plus_2_parallel(F), .K_bu_h_TK_plus_2_teilparallel(F))
                        .K_bu_h_TK_plus_7_theta_e_biv(F) = Function_WP14825_Gleichung_128(.Betriebsmodus, .K_bu_h_TK_plus_7_alternativ(F), .K_bu_h_TK_plus_7_parallel(F), .K_bu_h_TK_plus_7_teilparallel(F))
                        .K_bu_h_TK_plus_20_theta_e_biv(F) = Function_WP14825_Gleichung_128(.Betriebsmodus, .K_bu_h_TK_plus_20_alternativ(F), .K_bu_h_TK_plus_20_parallel(F), .K_bu_h_TK_plus_20_teilparallel(F))

                        .K_bu_h_TK_minus_7_vorl(F) = (.K_bu_h_TK_minus_7_mon(F)) + (.K_bu_h_TK_minus_7_theta_e_biv(F))
                        .K_bu_h_TK_plus_2_vorl(F) = (.K_bu_h_TK_plus_2_mon(F)) + (.K_bu_h_TK_plus_2_theta_e_biv(F))
                        .K_bu_h_TK_plus_7_vorl(F) = (.K_bu_h_TK_plus_7_mon(F)) + (.K_bu_h_TK_plus_7_theta_e_biv(F))
                        .K_bu_h_TK_plus_20_vorl(F) = (.K_bu_h_TK_plus_20_mon(F)) + (.K_bu_h_TK_plus_20_theta_e_biv(F))

                        ' The backup time is chosen by Betriebsmodus in the same way, with the
                        ' monthly variant also offered; the mon and parallel candidates passed
                        ' here are 0.
                        .H_bu_time_TK_minus_7(F) = Function_WP14825_Gleichung_127_132_135_138(.Betriebsmodus, .H_bu_time_TK_minus_7_mon(F), .H_bu_time_TK_minus_7_alternativ(F), .H_bu_time_TK_minus_7_parallel(F), .H_bu_time_TK_minus_7_teilparallel(F))
                        .H_bu_time_TK_plus_2(F) = Function_WP14825_Gleichung_127_132_135_138(.Betriebsmodus, .H_bu_time_TK_plus_2_mon(F), .H_bu_time_TK_plus_2_alternativ(F), .H_bu_time_TK_plus_2_parallel(F), .H_bu_time_TK_plus_2_teilparallel(F))
                        .H_bu_time_TK_plus_7(F) = Function_WP14825_Gleichung_127_132_135_138(.Betriebsmodus, .H_bu_time_TK_plus_7_mon(F), .H_bu_time_TK_plus_7_alternativ(F), .H_bu_time_TK_plus_7_parallel(F), .H_bu_time_TK_plus_7_teilparallel(F))
                        .H_bu_time_TK_plus_20(F) = Function_WP14825_Gleichung_127_132_135_138(.Betriebsmodus, .H_bu_time_TK_plus_20_mon(F), .H_bu_time_TK_plus_20_alternativ(F), .H_bu_time_TK_plus_20_parallel(F), .H_bu_time_TK_plus_20_teilparallel(F))
                    Next F

                    For F = 1 To 12
                        ' Weight of each band from its degree-hours, the degree-hours up to the
                        ' heating limit and the preliminary backup share; Gleichung_142 then takes
                        ' the month's demand Q_h_Stern_outg(F) with each weight to give the band's
                        ' heat output.
                        .w_TK_minus_7(F) = Function_WP14825_Gleichung_143(.DH_TK_minus_7(F), .HDH_theta_HG(F), .K_bu_h_TK_minus_7_vorl(F))
                        .w_TK_plus_2(F) = Function_WP14825_Gleichung_143(.DH_TK_plus_2(F), .HDH_theta_HG(F), .K_bu_h_TK_plus_2_vorl(F))
                        .w_TK_plus_7(F) = Function_WP14825_Gleichung_143(.DH_TK_plus_7(F), .HDH_theta_HG(F), .K_bu_h_TK_plus_7_vorl(F))
                        .w_TK_plus_20(F) = Function_WP14825_Gleichung_143(.DH_TK_plus_20(F), .HDH_theta_HG(F), .K_bu_h_TK_plus_20_vorl(F))


                        .Q_h_outg_TK_minus_7(F) = Function_WP14825_Gleichung_142(.Q_h_Stern_outg(F), .w_TK_minus_7(F))
                        .Q_h_outg_TK_plus_2(F) = Function_WP14825_Gleichung_142(.Q_h_Stern_outg(F), .w_TK_plus_2(F))
                        .Q_h_outg_TK_plus_7(F) = Function_WP14825_Gleichung_142(.Q_h_Stern_outg(F), .w_TK_plus_7(F))
                        .Q_h_outg_TK_plus_20(F) = Function_WP14825_Gleichung_142(.Q_h_Stern_outg(F), .w_TK_plus_20(F))

                        ' Time weight per band from raw and corrected hours, HH_t and the backup
                        ' share; Gleichung_146 then corrects it with the daily off time.
                        .w_time_TK_minus_7(F) = Function_WP14825_Gleichung_144(.H_TK_minus_7(F), .H_h_TK_minus_7_corr(F), .HH_t(F), .K_bu_h_TK_minus_7_vorl(F))
                        .w_time_TK_plus_2(F) = Function_WP14825_Gleichung_144(.H_TK_plus_2(F), .H_h_TK_plus_2_corr(F), .HH_t(F), .K_bu_h_TK_plus_2_vorl(F))
                        .w_time_TK_plus_7(F) = Function_WP14825_Gleichung_144(.H_TK_plus_7(F), .H_h_TK_plus_7_corr(F), .HH_t(F), .K_bu_h_TK_plus_7_vorl(F))
                        .w_time_TK_plus_20(F) = Function_WP14825_Gleichung_144(.H_TK_plus_20(F), .H_h_TK_plus_20_corr(F), .HH_t(F), .K_bu_h_TK_plus_20_vorl(F))

                        .w_time_corr_TK_minus_7(F) = Function_WP14825_Gleichung_146(.t_off_hp_day, .w_time_TK_minus_7(F))
                        .w_time_corr_TK_plus_2(F) = Function_WP14825_Gleichung_146(.t_off_hp_day, .w_time_TK_plus_2(F))
                        .w_time_corr_TK_plus_7(F) = Function_WP14825_Gleichung_146(.t_off_hp_day, .w_time_TK_plus_7(F))
                        .w_time_corr_TK_plus_20(F) = Function_WP14825_Gleichung_146(.t_off_hp_day, .w_time_TK_plus_20(F))

                    Next F

                    ' delta_t_op_EVU per band is derived from the daily off time, the uncorrected
                    ' time weight and HH_t.
                    For F = 1 To 12
                        .delta_t_op_EVU_TK_minus_7(F) = Function_WP14825_Gleichung_145(.t_off_hp_day, .w_time_TK_minus_7(F), .HH_t(F))
                        .delta_t_op_EVU_TK_plus_2(F) = Function_WP14825_Gleichung_145(.t_off_hp_day, .w_time_TK_plus_2(F), .HH_t(F))
                        .delta_t_op_EVU_TK_plus_7(F) = Function_WP14825_Gleichung_145(.t_off_hp_day, .w_time_TK_plus_7(F), .HH_t(F))
                        .delta_t_op_EVU_TK_plus_20(F) = Function_WP14825_Gleichung_145(.t_off_hp_day, .w_time_TK_plus_20(F), .HH_t(F))
                    Next F

                    ' Monthly hot water hours are shared out to the bands through each band's
                    ' hours and HH_t; when the hot water hours were set to zero above, the hour
                    ' inputs passed here are zero too.
                    For F = 1 To 12
                        .t_w_gen_op_sng_TK_minus_7(F) = Function_WP14825_Gleichung_147(.t_w_gen_op_sng(F), .H_TK_minus_7(F), .HH_t(F))
                        .t_w_gen_op_sng_TK_plus_2(F) = Function_WP14825_Gleichung_147(.t_w_gen_op_sng(F), .H_TK_plus_2(F), .HH_t(F))
                        .t_w_gen_op_sng_TK_plus_7(F) = Function_WP14825_Gleichung_147(.t_w_gen_op_sng(F), .H_TK_plus_7(F), .HH_t(F))
                        .t_w_gen_op_sng_TK_plus_20(F) = Function_WP14825_Gleichung_147(.t_w_gen_op_sng(F), .H_TK_plus_20(F), .HH_t(F))

                        .t_w_gen_op_combi_TK_minus_7(F) = Function_WP14825_Gleichung_148(.t_w_gen_op_combi(F), .H_TK_minus_7(F), .HH_t(F))
                        .t_w_gen_op_combi_TK_plus_2(F) = Function_WP14825_Gleichung_148(.t_w_gen_op_combi(F), .H_TK_plus_2(F), .HH_t(F))
                        .t_w_gen_op_combi_TK_plus_7(F) = Function_WP14825_Gleichung_148(.t_w_gen_op_combi(F), .H_TK_plus_7(F), .HH_t(F))
                        .t_w_gen_op_combi_TK_plus_20(F) = Function_WP14825_Gleichung_148(.t_w_gen_op_combi(F), .H_TK_plus_20(F), .HH_t(F))
                    Next F

                    ' Combined operation uses the starred +7 capacity for every band, including -7
                    ' and +2. Gleichung_149 gives heating hours from the band demand,
                    ' Gleichung_150 combines them with HH_t, the corrected time weight and hot
                    ' water hours, and Gleichung_151 turns the combined hours into heat.
                    For F = 1 To 12
                        .t_h_gen_op_combi_TK_minus_7(F) = Function_WP14825_Gleichung_149(.Q_h_outg_TK_minus_7(F), .Heizleistung_Stern_PP_plus_7_100_Prozent)
                        .t_h_gen_op_combi_TK_plus_2(F) = Function_WP14825_Gleichung_149(.Q_h_outg_TK_plus_2(F), .Heizleistung_Stern_PP_plus_7_100_Prozent)
                        .t_h_gen_op_combi_TK_plus_7(F) = Function_WP14825_Gleichung_149(.Q_h_outg_TK_plus_7(F), .Heizleistung_Stern_PP_plus_7_100_Prozent)
                        .t_h_gen_op_combi_TK_plus_20(F) = Function_WP14825_Gleichung_149(.Q_h_outg_TK_plus_20(F), .Heizleistung_Stern_PP_plus_7_100_Prozent)

                        .t_gen_op_combi_TK_minus_7(F) = Function_WP14825_Gleichung_150(.HH_t(F), .w_time_corr_TK_minus_7(F), .t_w_gen_op_combi_TK_minus_7(F), .t_h_gen_op_combi_TK_minus_7(F))
                        .t_gen_op_combi_TK_plus_2(F) = Function_WP14825_Gleichung_150(.HH_t(F), .w_time_corr_TK_plus_2(F), .t_w_gen_op_combi_TK_plus_2(F), .t_h_gen_op_combi_TK_plus_2(F))
                        .t_gen_op_combi_TK_plus_7(F) = Function_WP14825_Gleichung_150(.HH_t(F), .w_time_corr_TK_plus_7(F), .t_w_gen_op_combi_TK_plus_7(F), .t_h_gen_op_combi_TK_plus_7(F))
                        .t_gen_op_combi_TK_plus_20(F) = Function_WP14825_Gleichung_150(.HH_t(F), .w_time_corr_TK_plus_20(F), .t_w_gen_op_combi_TK_plus_20(F), .t_h_gen_op_combi_TK_plus_20(F))

                        .Q_h_outg_combi_TK_minus_7(F) = Function_WP14825_Gleichung_151(.Heizleistung_Stern_PP_plus_7_100_Prozent, .t_gen_op_combi_TK_minus_7(F))
                        .Q_h_outg_combi_TK_plus_2(F) = Function_WP14825_Gleichung_151(.Heizleistung_Stern_PP_plus_7_100_Prozent, .t_gen_op_combi_TK_plus_2(F))
                        .Q_h_outg_combi_TK_plus_7(F) = Function_WP14825_Gleichung_151(.Heizleistung_Stern_PP_plus_7_100_Prozent, .t_gen_op_combi_TK_plus_7(F))
                        .Q_h_outg_combi_TK_plus_20(F) = Function_WP14825_Gleichung_151(.Heizleistung_Stern_PP_plus_7_100_Prozent, .t_gen_op_combi_TK_plus_20(F))
                    Next F

                    ' Single operation hot water hours are corrected by the combined hours of the
                    ' same band.
                    For F = 1 To 12
                        .t_w_gen_op_sng_corr_TK_minus_7(F) = Function_WP14825_Gleichung_152(.t_w_gen_op_sng_TK_minus_7(F), .t_w_gen_op_combi_TK_minus_7(F), .t_gen_op_combi_TK_minus_7(F))
                        .t_w_gen_op_sng_corr_TK_plus_2(F) = Function_WP14825_Gleichung_152(.t_w_gen_op_sng_TK_plus_2(F), .t_w_gen_op_combi_TK_plus_2(F), .t_gen_op_combi_TK_plus_2(F))
                        .t_w_gen_op_sng_corr_TK_plus_7(F) = Function_WP14825_Gleichung_152(.t_w_gen_op_sng_TK_plus_7(F), .t_w_gen_op_combi_TK_plus_7(F), .t_gen_op_combi_TK_plus_7(F))
                        .t_w_gen_op_sng_corr_TK_plus_20(F) = Function_WP14825_Gleichung_152(.t_w_gen_op_sng_TK_plus_20(F), .t_w_gen_op_combi_TK_plus_20(F), .t_gen_op_combi_TK_plus_20(F))
                    Next F

                    ' Heating hours for single operation from the corrected time weight, HH_t and
                    ' the corrected hot water hours; this loop must follow the previous one
                    ' because Gleichung_153 reads the results of Gleichung_152.
                    For F = 1 To 12
                        .t_h_gen_op_sng_corr_TK_minus_7(F) = Function_WP14825_Gleichung_153(.w_time_corr_TK_minus_7(F), .HH_t(F), .t_w_gen_op_sng_corr_TK_minus_7(F), .t_gen_op_combi_TK_minus_7(F))
                        .t_h_gen_op_sng_corr_TK_plus_2(F) = Function_WP14825_Gleichung_153(.w_time_corr_TK_plus_2(F), .HH_t(F), .t_w_gen_op_sng_corr_TK_plus_2(F), .t_gen_op_combi_TK_plus_2(F))
                        .t_h_gen_op_sng_corr_TK_plus_7(F) = Function_WP14825_Gleichung_153(.w_time_corr_TK_plus_7(F), .HH_t(F), .t_w_gen_op_sng_corr_TK_plus_7(F), .t_gen_op_combi_TK_plus_7(F))
                        .t_h_gen_op_sng_corr_TK_plus_20(F) = Function_WP14825_Gleichung_153(.w_time_corr_TK_plus_20(F), .HH_t(F), .t_w_gen_op_sng_corr_TK_plus_20(F), .t_gen_op_combi_TK_plus_20(F))
                    Next F

                    ' From here each band uses its own starred capacity. Maximum and minimum heat
                    ' come from capacity and hours, the minimum also from beta_min, and
                    ' preliminary heat from band demand against combined heat. Actual hours, total
                    ' hours, mean capacity, delivered heat and K_h_combi follow, each reading the
                    ' values before it in this loop.
                    For F = 1 To 12
                        .Q_h_outg_sng_max_TK_minus_7(F) = Function_WP14825_Gleichung_154(.Heizleistung_Stern_PP_minus_7_100_Prozent, .t_h_gen_op_sng_corr_TK_minus_7(F))
                        .Q_h_outg_sng_max_TK_plus_2(F) = Function_WP14825_Gleichung_154(.Heizleistung_Stern_PP_plus_2_100_Prozent, .t_h_gen_op_sng_corr_TK_plus_2(F))
                        .Q_h_outg_sng_max_TK_plus_7(F) = Function_WP14825_Gleichung_154(.Heizleistung_Stern_PP_plus_7_100_Prozent, .t_h_gen_op_sng_corr_TK_plus_7(F))

                        .Q_h_outg_sng_min_TK_minus_7(F) = Function_WP14825_Gleichung_155(.Heizleistung_Stern_PP_minus_7_100_Prozent, .t_h_gen_op_sng_corr_TK_minus_7(F), .beta_min)
                        .Q_h_outg_sng_min_TK_plus_2(F) = Function_WP14825_Gleichung_155(.Heizleistung_Stern_PP_plus_2_100_Prozent, .t_h_gen_op_sng_corr_TK_plus_2(F), .beta_min)
                        .Q_h_outg_sng_min_TK_plus_7(F) = Function_WP14825_Gleichung_155(.Heizleistung_Stern_PP_plus_7_100_Prozent, .t_h_gen_op_sng_corr_TK_plus_7(F), .beta_min)

                        .Q_h_outg_sng_prel_TK_minus_7(F) = Function_WP14825_Gleichung_156(.Q_h_outg_TK_minus_7(F), .Q_h_outg_combi_TK_minus_7(F))
                        .Q_h_outg_sng_prel_TK_plus_2(F) = Function_WP14825_Gleichung_156(.Q_h_outg_TK_plus_2(F), .Q_h_outg_combi_TK_plus_2(F))
                        .Q_h_outg_sng_prel_TK_plus_7(F) = Function_WP14825_Gleichung_156(.Q_h_outg_TK_plus_7(F), .Q_h_outg_combi_TK_plus_7(F))

                        .t_h_gen_op_sng_TK_minus_7(F) = Function_WP14825_Gleichung_157(.Heizleistung_Stern_PP_minus_7_100_Prozent, .beta_min, .t_h_gen_op_sng_corr_TK_minus_7(F), .Q_h_outg_sng_min_TK_minus_7(F), .Q_h_outg_sng_prel_TK_minus_7(F))
                        .t_h_gen_op_sng_TK_plus_2(F) = Function_WP14825_Gleichung_157(.Heizleistung_Stern_PP_plus_2_100_Prozent, .beta_min, .t_h_gen_op_sng_corr_TK_plus_2(F), .Q_h_outg_sng_min_TK_plus_2(F), .Q_h_outg_sng_prel_TK_plus_2(F))
                        .t_h_gen_op_sng_TK_plus_7(F) = Function_WP14825_Gleichung_157(.Heizleistung_Stern_PP_plus_7_100_Prozent, .beta_min, .t_h_gen_op_sng_corr_TK_plus_7(F), .Q_h_outg_sng_min_TK_plus_7(F), .Q_h_outg_sng_prel_TK_plus_7(F))

                        ' Total heating hours per band join combined hours and the single
                        ' operation hours just computed.
                        .t_h_gen_op_TK_plus_2(F) = Function_WP14825_Gleichung_158(.t_gen_op_combi_TK_plus_2(F), .t_h_gen_op_sng_TK_plus_2(F))
                        .t_h_gen_op_TK_minus_7(F) = Function_WP14825_Gleichung_158(.t_gen_op_combi_TK_minus_7(F), .t_h_gen_op_sng_TK_minus_7(F))
                        .t_h_gen_op_TK_plus_7(F) = Function_WP14825_Gleichung_158(.t_gen_op_combi_TK_plus_7(F), .t_h_gen_op_sng_TK_plus_7(F))

                        .Heizleistung_h_TK_minus_7(F) = Function_WP14825_Gleichung_159(.Heizleistung_Stern_PP_minus_7_100_Prozent, .beta_min, .t_h_gen_op_sng_corr_TK_minus_7(F), .Q_h_outg_sng_prel_TK_minus_7(F), .t_h_gen_op_sng_TK_minus_7(F))
                        .Heizleistung_h_TK_plus_2(F) = Function_WP14825_Gleichung_159(.Heizleistung_Stern_PP_plus_2_100_Prozent, .beta_min, .t_h_gen_op_sng_corr_TK_plus_2(F), .Q_h_outg_sng_prel_TK_plus_2(F), .t_h_gen_op_sng_TK_plus_2(F))
                        .Heizleistung_h_TK_plus_7(F) = Function_WP14825_Gleichung_159(.Heizleistung_Stern_PP_plus_7_100_Prozent, .beta_min, .t_h_gen_op_sng_corr_TK_plus_7(F), .Q_h_outg_sng_prel_TK_plus_7(F), .t_h_gen_op_sng_TK_plus_7(F))

                        .Q_h_outg_sng_TK_minus_7(F) = Function_WP14825_Gleichung_160(.Heizleistung_h_TK_minus_7(F), .t_h_gen_op_sng_TK_minus_7(F))
                        .Q_h_outg_sng_TK_plus_2(F) = Function_WP14825_Gleichung_160(.Heizleistung_h_TK_plus_2(F), .t_h_gen_op_sng_TK_plus_2(F))
                        .Q_h_outg_sng_TK_plus_7(F) = Function_WP14825_Gleichung_160(.Heizleistung_h_TK_plus_7(F), .t_h_gen_op_sng_TK_plus_7(F))

                        .K_h_combi_TK_minus_7(F) = Function_WP14825_Gleichung_169(.t_gen_op_combi_TK_minus_7(F), .t_w_gen_op_sng_corr_TK_minus_7(F), .t_h_gen_op_sng_TK_minus_7(F))
                        .K_h_combi_TK_plus_2(F) = Function_WP14825_Gleichung_169(.t_gen_op_combi_TK_plus_2(F), .t_w_gen_op_sng_corr_TK_plus_2(F), .t_h_gen_op_sng_TK_plus_2(F))
                        .K_h_combi_TK_plus_7(F) = Function_WP14825_Gleichung_169(.t_gen_op_combi_TK_plus_7(F), .t_w_gen_op_sng_corr_TK_plus_7(F), .t_h_gen_op_sng_TK_plus_7(F))

                    Next F

                    ' COP at the optimal part-load ratio per month. Type 125 keeps one value for
                    ' all months, the air source types multiply by a monthly f_T, and types 129 to
                    ' 132 use a separate f_T per point; for example 3.2 times 0.95 gives 3.04.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ

                        Case 125 'Kleinwasser-Wärmepumpe, elektrisch.

                            For F = 1 To 12
                                .COP_cor_minus_7_beta_opt(F) = .COP_Stern_PP_minus_7_opt
                                .COP_cor_plus_2_beta_opt(F) = .COP_Stern_PP_plus_2_opt
                                .COP_cor_plus_7_beta_opt(F) = .COP_Stern_PP_plus_7_opt
                            Next F

                        Case 126, 127, 133 'Luft-Luft- Wärmepumpe

                            For F = 1 To 12
                                ' The source temperature for the month is read from Tabelle_38 by
                                ' type and month.
                                .theta_Quelle(F) = Function_WP14825_Tabelle_38(DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ, F)

                                ' Gleichung_B_72 relates the month's source and flow temperatures
                                ' to the B point temperatures of the ntn data; the last argument
                                ' is 4 for these types.
                                .f_T(F) = Function_WP14825_Gleichung_B_72(.theta_Quelle(F), .theta_VL_av(F), .Datensatz_Verwendet_nTn.PP_B_Theta_e, .Datensatz_Verwendet_nTn.PP_B_Theta_VL, 4)
                            Next F

                            For F = 1 To 12
                                .COP_cor_minus_7_beta_opt(F) = .COP_Stern_PP_minus_7_opt * .f_T(F)
                                .COP_cor_plus_2_beta_opt(F) = .COP_Stern_PP_plus_2_opt * .f_T(F)
                                .COP_cor_plus_7_beta_opt(F) = .COP_Stern_PP_plus_7_opt * .f_T(F)
                            Next F

                        ' Same steps as the air-to-air branch; only the Erzeuger_Typ passed to
                        ' Tabelle_38 differs.
                        Case 128, 134 'Luft-Wasser- Wärmepumpe

                            For F = 1 To 12
                                .theta_Quelle(F) = Function_WP14825_Tabelle_38(DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ, F)

                                .f_T(F) = Function_WP14825_Gleichung_B_72(.theta_Quelle(F), .theta_VL_av(F), .Datensatz_Verwendet_nTn.PP_B_Theta_e, .Datensatz_Verwendet_nTn.PP_B_Theta_VL, 4)
                            Next F

                            For F = 1 To 12
                                .COP_cor_minus_7_beta_opt(F) = .COP_Stern_PP_minus_7_opt * .f_T(F)
                                .COP_cor_plus_2_beta_opt(F) = .COP_Stern_PP_plus_2_opt * .f_T(F)
                                .COP_cor_plus_7_beta_opt(F) = .COP_Stern_PP_plus_7_opt * .f_T(F)
                            Next F

                        Case 129, 130, 131, 132 'mit integrierter elektrischer Heizpatrone

                            For F = 1 To 12
                                ' A fixed temperature of 20 is passed with each point's outdoor
                                ' temperature and the last argument is 10 for these types, so all
                                ' inputs are the same in every month.
                                Dim Theta_Quelle As Single = 20

                                .f_T_minus_7(F) = Function_WP14825_Gleichung_B_72(-7, Theta_Quelle, .Datensatz_Verwendet_nTn.PP_B_Theta_e, .Datensatz_Verwendet_nTn.PP_B_Theta_VL, 10)
                                .f_T_plus_2(F) = Function_WP14825_Gleichung_B_72(2, Theta_Quelle, .Datensatz_Verwendet_nTn.PP_B_Theta_e, .Datensatz_Verwendet_nTn.PP_B_Theta_VL, 10)
                                .f_T_plus_7(F) = Function_WP14825_Gleichung_B_72(7, Theta_Quelle, .Datensatz_Verwendet_nTn.PP_B_Theta_e, .Datensatz_Verwendet_nTn.PP_B_Theta_VL, 10)
                            Next F

                            For F = 1 To 12
                                .COP_cor_minus_7_beta_opt(F) = .COP_Stern_PP_minus_7_opt * .f_T_minus_7(F)
                                .COP_cor_plus_2_beta_opt(F) = .COP_Stern_PP_plus_2_opt * .f_T_plus_2(F)
                                .COP_cor_plus_7_beta_opt(F) = .COP_Stern_PP_plus_7_opt * .f_T_plus_7(F)
                            Next F

                        Case 135 'Luft-Wasser- Wärmepumpe UP

                        Case 136 'Sole-Wasser-Wärmepumpe UP

                    End Select

                    ' F_c per band from HH_t, the corrected time weight, the corrected hot water
                    ' hours and total heating hours; it feeds f_pint and Gleichung_163.
                    For F = 1 To 12
                        .F_c_TK_minus_7(F) = Function_WP14825_Gleichung_161(.HH_t(F), .w_time_corr_TK_minus_7(F), .t_w_gen_op_sng_corr_TK_minus_7(F), .t_h_gen_op_TK_minus_7(F))
                        .F_c_TK_plus_2(F) = Function_WP14825_Gleichung_161(.HH_t(F), .w_time_corr_TK_plus_2(F), .t_w_gen_op_sng_corr_TK_plus_2(F), .t_h_gen_op_TK_plus_2(F))
                        .F_c_TK_plus_7(F) = Function_WP14825_Gleichung_161(.HH_t(F), .w_time_corr_TK_plus_7(F), .t_w_gen_op_sng_corr_TK_plus_7(F), .t_h_gen_op_TK_plus_7(F))
                    Next F


                    ' Types 129 to 132 get f_pint from their own variant keyed by Erzeuger_Typ;
                    ' all others from Gleichung_162 keyed by Art_Uebergabe.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ

                        Case 129, 130, 131, 132 'mit integrierter elektrischer Heizpatrone

                            For F = 1 To 12
                                .f_pint_TK_minus_7(F) = Function_WP14825_Gleichung_162_Luft_Luft_WP(DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ, .F_c_TK_minus_7(F))
                                .f_pint_TK_plus_2(F) = Function_WP14825_Gleichung_162_Luft_Luft_WP(DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ, .F_c_TK_plus_2(F))
                                .f_pint_TK_plus_7(F) = Function_WP14825_Gleichung_162_Luft_Luft_WP(DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ, .F_c_TK_plus_7(F))
                            Next F

                        Case Else

                            For F = 1 To 12
                                .f_pint_TK_minus_7(F) = Function_WP14825_Gleichung_162(.Art_Uebergabe, .F_c_TK_minus_7(F))
                                .f_pint_TK_plus_2(F) = Function_WP14825_Gleichung_162(.Art_Uebergabe, .F_c_TK_plus_2(F))
                                .f_pint_TK_plus_7(F) = Function_WP14825_Gleichung_162(.Art_Uebergabe, .F_c_TK_plus_7(F))
                            Next F

                    End Select

                    For F = 1 To 12
                        ' beta_hp is derived from beta_min and the maximum and delivered single
                        ' operation heat; B_78 takes it with the optimal COP, B_79 gives the COP
                        ' for beta_min, and Gleichung_163 combines both with F_c and f_pint into
                        ' COP_pint.
                        .beta_hp_TK_minus_7(F) = Function_WP14825_Gleichung_B_77(.beta_min, .Q_h_outg_sng_max_TK_minus_7(F), .Q_h_outg_sng_TK_minus_7(F))
                        .beta_hp_TK_plus_2(F) = Function_WP14825_Gleichung_B_77(.beta_min, .Q_h_outg_sng_max_TK_plus_2(F), .Q_h_outg_sng_TK_plus_2(F))
                        .beta_hp_TK_plus_7(F) = Function_WP14825_Gleichung_B_77(.beta_min, .Q_h_outg_sng_max_TK_plus_7(F), .Q_h_outg_sng_TK_plus_7(F))

                        .COP_cor_minus_7(F) = Function_WP14825_Gleichung_B_78(.beta_min, .beta_opt, .COP_cor_minus_7_beta_opt(F), .beta_hp_TK_minus_7(F))
                        .COP_cor_plus_2(F) = Function_WP14825_Gleichung_B_78(.beta_min, .beta_opt, .COP_cor_plus_2_beta_opt(F), .beta_hp_TK_plus_2(F))
                        .COP_cor_plus_7(F) = Function_WP14825_Gleichung_B_78(.beta_min, .beta_opt, .COP_cor_plus_7_beta_opt(F), .beta_hp_TK_plus_7(F))

                        .COP_cor_minus_7_min(F) = Function_WP14825_Gleichung_B_79(.beta_min, .beta_opt, .COP_cor_minus_7_beta_opt(F))
                        .COP_cor_plus_2_min(F) = Function_WP14825_Gleichung_B_79(.beta_min, .beta_opt, .COP_cor_plus_2_beta_opt(F))
                        .COP_cor_plus_7_min(F) = Function_WP14825_Gleichung_B_79(.beta_min, .beta_opt, .COP_cor_plus_7_beta_opt(F))

                        .COP_pint_minus_7(F) = Function_WP14825_Gleichung_163(.F_c_TK_minus_7(F), .f_pint_TK_minus_7(F), .COP_cor_minus_7(F), .COP_cor_minus_7_min(F))
                        .COP_pint_plus_2(F) = Function_WP14825_Gleichung_163(.F_c_TK_plus_2(F), .f_pint_TK_plus_2(F), .COP_cor_plus_2(F), .COP_cor_plus_2_min(F))
                        .COP_pint_plus_7(F) = Function_WP14825_Gleichung_163(.F_c_TK_plus_7(F), .f_pint_TK_plus_7(F), .COP_cor_plus_7(F), .COP_cor_plus_7_min(F))

                        ' Heat delivered by the heat pump in the month from the combined and
                        ' single heat of the three bands; Gleichung_177 sets it against the
                        ' month's total demand to obtain the backup heat.
                        .Q_h_hp_outg(F) = Function_WP14825_Gleichung_164(.Q_h_outg_combi_TK_minus_7(F), .Q_h_outg_combi_TK_plus_2(F), .Q_h_outg_combi_TK_plus_7(F), .Q_h_outg_sng_TK_minus_7(F), .Q_h_outg_sng_TK_plus_2(F), .Q_h_outg_sng_TK_plus_7(F))

                        .Q_h_hp_outg_bu(F) = Function_WP14825_Gleichung_177(.Q_h_Stern_outg(F), .Q_h_hp_outg(F))

                        ' Gleichung_167 takes no arguments, so nothing month- or band-specific
                        ' reaches these values.
                        .Q_h_gen_minus_7(F) = Function_WP14825_Gleichung_167()
                        .Q_h_gen_plus_2(F) = Function_WP14825_Gleichung_167()
                        .Q_h_gen_plus_7(F) = Function_WP14825_Gleichung_167()

                        .Q_h_gen(F) = (.Q_h_gen_minus_7(F) + .Q_h_gen_plus_2(F) + .Q_h_gen_plus_7(F))
                    Next F

                    ' Auxiliary energy: types 125 and 129 to 132 get 0 in every month; the air
                    ' source types compute a primary auxiliary power from a fixed pressure of 40,
                    ' a flow volume and an efficiency of 0.3 and apply it over each band's hours.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ

                        Case 125 'Kleinwasser-Wärmepumpe 

                            For F = 1 To 12
                                .W_h_gen_minus_7(F) = 0
                                .W_h_gen_plus_2(F) = 0
                                .W_h_gen_plus_7(F) = 0

                                .W_h_gen(F) = (.W_h_gen_minus_7(F) + .W_h_gen_plus_2(F) + .W_h_gen_plus_7(F))
                            Next F

                        Case 126, 127, 133 'Luft-Luft- Wärmepumpe, 

                            For F = 1 To 12
                                ' These assignments repeat each month with the same result. The
                                ' flow volume divides the bivalence capacity (path 0) or the A
                                ' point capacity of the data (path 1) by 3.33, for example 10 /
                                ' 3.33 ≈ 3.0; a Berechnungsart other than 0 or 1 leaves V as it
                                ' was.
                                .delta_p = 40

                                Select Case .Berechnungsart
                                    Case 0
                                        .V = .Heizleistung_HP_biv / 3.33
                                    Case 1
                                        .V = .Datensatz_Verwendet_nTn.PP_A_Heizleistung / 3.33
                                End Select

                                .n_aux = 0.3  'Tabelle 69
                                .P_prim_aux = Function_WP14825_Gleichung_174(.delta_p, .V, .n_aux)

                                ' No secondary auxiliary power is counted; Gleichung_173 works
                                ' from the primary power, single and total hours and beta_hp of
                                ' each band.
                                .P_sek_aux = 0
                                .W_h_gen_minus_7(F) = Function_WP14825_Gleichung_173(.P_prim_aux, .P_sek_aux, .t_h_gen_op_sng_TK_minus_7(F), .t_h_gen_op_TK_minus_7(F), .beta_hp_TK_minus_7(F))
                                .W_h_gen_plus_2(F) = Function_WP14825_Gleichung_173(.P_prim_aux, .P_sek_aux, .t_h_gen_op_sng_TK_plus_2(F), .t_h_gen_op_TK_plus_2(F), .beta_hp_TK_plus_2(F))
                                .W_h_gen_plus_7(F) = Function_WP14825_Gleichung_173(.P_prim_aux, .P_sek_aux, .t_h_gen_op_sng_TK_plus_7(F), .t_h_gen_op_TK_plus_7(F), .beta_hp_TK_plus_7(F))

                                .W_h_gen(F) = (.W_h_gen_minus_7(F) + .W_h_gen_plus_2(F) + .W_h_gen_plus_7(F))
                            Next F

                        Case 128, 134 'Luft-Wasser- Wärmepumpe

                            For F = 1 To 12
                                .delta_p = 40

                                Select Case .Berechnungsart
                                    Case 0
                                        ' Same as the air-to-air branch but with the divisor 3.49,
                                        ' for example 10 / 3.49 ≈ 2.87.
                                        .V = .Heizleistung_HP_biv / 3.49
                                    Case 1
                                        .V = .Datensatz_Verwendet_nTn.PP_A_Heizleistung / 3.49
                                End Select

                                .n_aux = 0.3 'Tabelle 69
                                .P_prim_aux = Function_WP14825_Gleichung_174(.delta_p, .V, .n_aux)

                                .P_sek_aux = 0
                                .W_h_gen_minus_7(F) = Function_WP14825_Gleichung_173(.P_prim_aux, .P_sek_aux, .t_h_gen_op_sng_TK_minus_7(F), .t_h_gen_op_TK_minus_7(F), .beta_hp_TK_minus_7(F))
                                .W_h_gen_plus_2(F) = Function_WP14825_Gleichung_173(.P_prim_aux, .P_sek_aux, .t_h_gen_op_sng_TK_plus_2(F), .t_h_gen_op_TK_plus_2(F), .beta_hp_TK_plus_2(F))
                                .W_h_gen_plus_7(F) = Function_WP14825_Gleichung_173(.P_prim_aux, .P_sek_aux, .t_h_gen_op_sng_TK_plus_7(F), .t_h_gen_op_TK_plus_7(F), .beta_hp_TK_plus_7(F))

                                .W_h_gen(F) = (.W_h_gen_minus_7(F) + .W_h_gen_plus_2(F) + .W_h_gen_plus_7(F))
                            Next F

                        Case 129, 130, 131, 132 'mit integrierter elektrischer Heizpatrone

                            For F = 1 To 12
                                .W_h_gen_minus_7(F) = 0
                                .W_h_gen_plus_2(F) = 0
                                .W_h_gen_plus_7(F) = 0

                                .W_h_gen(F) = (.W_h_gen_minus_7(F) + .W_h_gen_plus_2(F) + .W_h_gen_plus_7(F))
                            Next F

                        Case 133 'Luft-Luft- Wärmepumpe

                        Case 134 'Luft-Wasser- Wärmepumpe

                    End Select


                    ' Final energy per band from combined and single heat, K_h_combi, COP_pint,
                    ' the band's Q_h_gen and auxiliary energy; the three bands are summed, and no
                    ' plus_20 term enters.
                    For F = 1 To 12
                        .Q_h_f_minus_7(F) = Function_WP14825_Gleichung_168(.Q_h_outg_combi_TK_minus_7(F), .Q_h_outg_sng_TK_minus_7(F), .K_h_combi_TK_minus_7(F), .COP_pint_minus_7(F), .Q_h_gen_minus_7(F), .W_h_gen_minus_7(F))
                        .Q_h_f_plus_2(F) = Function_WP14825_Gleichung_168(.Q_h_outg_combi_TK_plus_2(F), .Q_h_outg_sng_TK_plus_2(F), .K_h_combi_TK_plus_2(F), .COP_pint_plus_2(F), .Q_h_gen_plus_2(F), .W_h_gen_plus_2(F))
                        .Q_h_f_plus_7(F) = Function_WP14825_Gleichung_168(.Q_h_outg_combi_TK_plus_7(F), .Q_h_outg_sng_TK_plus_7(F), .K_h_combi_TK_plus_7(F), .COP_pint_plus_7(F), .Q_h_gen_plus_7(F), .W_h_gen_plus_7(F))

                        .Q_h_f_1(F) = (.Q_h_f_minus_7(F) + .Q_h_f_plus_2(F) + .Q_h_f_plus_7(F))

                    Next F

                    ' Backup heat enters final energy one to one, with no efficiency applied.
                    For F = 1 To 12
                        .Q_h_f_bu(F) = .Q_h_hp_outg_bu(F)
                    Next F

                    ' Index 0 of W_h_gen and Q_h_f collects the annual totals; both are reset
                    ' first so the sum holds only the twelve months of this run.
                    .W_h_gen(0) = 0
                    .Q_h_f(0) = 0

                    For F = 1 To 12

                        .W_h_gen(0) += .W_h_gen(F)
                        ' The annual final energy counts both the heat pump part and the backup
                        ' part of each month.
                        .Q_h_f(0) += (.Q_h_f_1(F)) + .Q_h_f_bu(F)
                    Next

                    ' The annual performance factor is annual demand over annual final plus
                    ' auxiliary energy, for example 12000 / (3800 + 200) = 3.0; when that
                    ' denominator is zero or negative the factor is set to 0 instead of dividing.
                    If .Q_h_f(0) + .W_h_gen(0) > 0 Then
                        .SPFgen_t_a = .Q_h_Stern_outg(0) / (.Q_h_f(0) + .W_h_gen(0))
                    Else
                        .SPFgen_t_a = 0
                    End If

                    ' Results leave the object only here and only for Nutz and WE; for any other
                    ' Nutzung everything computed above is discarded.
                    Select Case Nutzung

                        Case VarNutzung.Nutz

                            ' Generator heat and generator losses of the profile are overwritten
                            ' with Nullnummer(0) on this path.
                            DLL_Zone_Ergebnisse.Q_h_g_Normal = Nullnummer(0)
                            DLL_Zone_Ergebnisse.Q_h_g_l_Normal = Nullnummer(0)

                            ' Monthly auxiliary energy of the generator; for types 125 and 129 to
                            ' 132 every month is 0.
                            DLL_Zone_Ergebnisse.Q_h_g_aux_Normal.Januar = .W_h_gen(1)
                            DLL_Zone_Ergebnisse.Q_h_g_aux_Normal.Februar = .W_h_gen(2)
                            DLL_Zone_Ergebnisse.Q_h_g_aux_Normal.Maerz = .W_h_gen(3)
                            DLL_Zone_Ergebnisse.Q_h_g_aux_Normal.April = .W_h_gen(4)
                            DLL_Zone_Ergebnisse.Q_h_g_aux_Normal.Mai = .W_h_gen(5)
                            DLL_Zone_Ergebnisse.Q_h_g_aux_Normal.Juni = .W_h_gen(6)
                            DLL_Zone_Ergebnisse.Q_h_g_aux_Normal.Juli = .W_h_gen(7)
                            DLL_Zone_Ergebnisse.Q_h_g_aux_Normal.August = .W_h_gen(8)
                            DLL_Zone_Ergebnisse.Q_h_g_aux_Normal.September = .W_h_gen(9)
                            DLL_Zone_Ergebnisse.Q_h_g_aux_Normal.Oktober = .W_h_gen(10)
                            DLL_Zone_Ergebnisse.Q_h_g_aux_Normal.November = .W_h_gen(11)
                            DLL_Zone_Ergebnisse.Q_h_g_aux_Normal.Dezember = .W_h_gen(12)
                            ' The annual total is taken after all months are written, as for the
                            ' demand series above.
                            DLL_Zone_Ergebnisse.Q_h_g_aux_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_h_g_aux_Normal)

                            ' Final energy per month is the heat pump part plus the backup part,
                            ' the same per-month sum that was added into Q_h_f(0).
                            DLL_Zone_Ergebnisse.Q_h_f_BW_Normal.Januar = .Q_h_f_1(1) + .Q_h_f_bu(1)
                            DLL_Zone_Ergebnisse.Q_h_f_BW_Normal.Februar = .Q_h_f_1(2) + .Q_h_f_bu(2)
                            DLL_Zone_Ergebnisse.Q_h_f_BW_Normal.Maerz = .Q_h_f_1(3) + .Q_h_f_bu(3)
                            DLL_Zone_Ergebnisse.Q_h_f_BW_Normal.April = .Q_h_f_1(4) + .Q_h_f_bu(4)
                            DLL_Zone_Ergebnisse.Q_h_f_BW_Normal.Mai = .Q_h_f_1(5) + .Q_h_f_bu(5)
                            DLL_Zone_Ergebnisse.Q_h_f_BW_Normal.Juni = .Q_h_f_1(6) + .Q_h_f_bu(6)
                            DLL_Zone_Ergebnisse.Q_h_f_BW_Normal.Juli = .Q_h_f_1(7) + .Q_h_f_bu(7)
                            DLL_Zone_Ergebnisse.Q_h_f_BW_Normal.August = .Q_h_f_1(8) + .Q_h_f_bu(8)
                            DLL_Zone_Ergebnisse.Q_h_f_BW_Normal.September = .Q_h_f_1(9) + .Q_h_f_bu(9)
                            DLL_Zone_Ergebnisse.Q_h_f_BW_Normal.Oktober = .Q_h_f_1(10) + .Q_h_f_bu(10)
                            DLL_Zone_Ergebnisse.Q_h_f_BW_Normal.November = .Q_h_f_1(11) + .Q_h_f_bu(11)
                            DLL_Zone_Ergebnisse.Q_h_f_BW_Normal.Dezember = .Q_h_f_1(12) + .Q_h_f_bu(12)
                            DLL_Zone_Ergebnisse.Q_h_f_BW_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_h_f_BW_Normal)

                            ' Only the Jahr field of the performance factor series is written; its
                            ' monthly fields are left as they were.
                            DLL_Zone_Ergebnisse.Q_h_Arbeitszahl_Normal.Jahr = .SPFgen_t_a

                        ' WE mirrors Nutz field for field with the WE result series.
                        Case VarNutzung.WE

                            DLL_Zone_Ergebnisse.Q_h_g_WE = Nullnummer(0)
                            DLL_Zone_Ergebnisse.Q_h_g_l_WE = Nullnummer(0)

                            DLL_Zone_Ergebnisse.Q_h_g_aux_WE.Januar = .W_h_gen(1)
                            DLL_Zone_Ergebnisse.Q_h_g_aux_WE.Februar = .W_h_gen(2)
                            DLL_Zone_Ergebnisse.Q_h_g_aux_WE.Maerz = .W_h_gen(3)
                            DLL_Zone_Ergebnisse.Q_h_g_aux_WE.April = .W_h_gen(4)
                            DLL_Zone_Ergebnisse.Q_h_g_aux_WE.Mai = .W_h_gen(5)
                            DLL_Zone_Ergebnisse.Q_h_g_aux_WE.Juni = .W_h_gen(6)
                            DLL_Zone_Ergebnisse.Q_h_g_aux_WE.Juli = .W_h_gen(7)
                            DLL_Zone_Ergebnisse.Q_h_g_aux_WE.August = .W_h_gen(8)
                            DLL_Zone_Ergebnisse.Q_h_g_aux_WE.September = .W_h_gen(9)
                            DLL_Zone_Ergebnisse.Q_h_g_aux_WE.Oktober = .W_h_gen(10)
                            DLL_Zone_Ergebnisse.Q_h_g_aux_WE.November = .W_h_gen(11)
                            DLL_Zone_Ergebnisse.Q_h_g_aux_WE.Dezember = .W_h_gen(12)
                            DLL_Zone_Ergebnisse.Q_h_g_aux_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_h_g_aux_WE)

                            DLL_Zone_Ergebnisse.Q_h_f_BW_WE.Januar = .Q_h_f_1(1) + .Q_h_f_bu(1)
                            DLL_Zone_Ergebnisse.Q_h_f_BW_WE.Februar = .Q_h_f_1(2) + .Q_h_f_bu(2)
                            DLL_Zone_Ergebnisse.Q_h_f_BW_WE.Maerz = .Q_h_f_1(3) + .Q_h_f_bu(3)
                            DLL_Zone_Ergebnisse.Q_h_f_BW_WE.April = .Q_h_f_1(4) + .Q_h_f_bu(4)
                            DLL_Zone_Ergebnisse.Q_h_f_BW_WE.Mai = .Q_h_f_1(5) + .Q_h_f_bu(5)
                            DLL_Zone_Ergebnisse.Q_h_f_BW_WE.Juni = .Q_h_f_1(6) + .Q_h_f_bu(6)
                            DLL_Zone_Ergebnisse.Q_h_f_BW_WE.Juli = .Q_h_f_1(7) + .Q_h_f_bu(7)
                            DLL_Zone_Ergebnisse.Q_h_f_BW_WE.August = .Q_h_f_1(8) + .Q_h_f_bu(8)
                            DLL_Zone_Ergebnisse.Q_h_f_BW_WE.September = .Q_h_f_1(9) + .Q_h_f_bu(9)
                            DLL_Zone_Ergebnisse.Q_h_f_BW_WE.Oktober = .Q_h_f_1(10) + .Q_h_f_bu(10)
                            DLL_Zone_Ergebnisse.Q_h_f_BW_WE.November = .Q_h_f_1(11) + .Q_h_f_bu(11)
                            DLL_Zone_Ergebnisse.Q_h_f_BW_WE.Dezember = .Q_h_f_1(12) + .Q_h_f_bu(12)
                            DLL_Zone_Ergebnisse.Q_h_f_BW_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_h_f_BW_WE)

                            DLL_Zone_Ergebnisse.Q_h_Arbeitszahl_WE.Jahr = .SPFgen_t_a

                    End Select

                End With


            End With

        Catch ex As Exception

            ' Any exception is shown as a message box with message and stack trace, and the method
            ' then returns normally. Zone results written before the failure stay in place, later
            ' ones are not written, and the caller receives no error.
            MsgBox(ex.Message & "/" & ex.StackTrace)

        End Try

    End Sub

End Class
