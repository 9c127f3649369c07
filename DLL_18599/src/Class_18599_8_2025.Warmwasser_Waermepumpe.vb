' Computes the monthly and annual energy figures of a heat pump that supplies domestic hot water
' for one zone, for either the normal case or the WE case chosen by the Nutzung argument. It reads
' hot water demand and solar yield from DLL_Zone_Ergebnisse, generator settings from
' DLL_Zone.Warmwasser at index DLL_Anlagennummer, and day counts per month from Konstante. These
' inputs go into one Var_Erzeuger_Waermepumpe record, and rating data sets come from
' Class_18599_5_2025. A fixed chain of equation functions then turns them, month by month, into
' operating times, backup shares, auxiliary energy and supplied energy. The monthly results and an
' annual performance factor are written back into the result fields of the chosen case.
Imports DLL_Structure
Imports DLL_Structure.Class_Structure
Imports DLL_Structure.Class_Structure.VarAnlagentechnik
Imports DLL_Structure.Class_Structure.VarGebäude
Imports DLL_Structure.Class_Structure.VarZone

Partial Public Class Class_18599_8_2025

    ''' <summary>
    ''' Nutzung selects which group of result fields is read and written, and only VarNutzung.Nutz
    ''' and VarNutzung.WE have branches. DLL_Zone, DLL_Zone_Ergebnisse and DLL_Anlagennummer are
    ''' read directly, so they must be filled for the current zone and system before the call.
    ''' </summary>
    Public Sub Berechnung_Warmwasser_Waermepumpe(Nutzung As VarNutzung)

        ' Var holds every input, intermediate array and result of this calculation. Its arrays use
        ' indices 1 to 12 for January to December, and some also use index 0 for the annual value.
        Dim Var As Var_Erzeuger_Waermepumpe
        ' Holds the demand left after the solar deduction for the chosen case, and is then copied
        ' into Var.Q_w_Stern_outg.
        Dim Qw_outg As VarErgebnisse

        ' Supplies the standard and product data sets and equations 100, 101, 106 to 109, 111, 112
        ' and 174. The remaining equation functions are called on this class itself.
        Dim O_18599_5 As New Class_18599_5_2025

        Try
            With DLL_Zone_Ergebnisse
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' The demand left for the heat pump in each month is the demand without
                        ' solar minus the solar yield. For example, 500 minus 600 gives -100,
                        ' which the clamping block below turns into 0.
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

                        ' The solar yield can exceed the demand in a month. Negative remainders
                        ' are set to 0, so the equations below never receive a negative demand.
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

                        ' The annual value is summed from the clamped months, not taken as the
                        ' annual difference. With months of -100 and +300, the sum is 300, not
                        ' 200.
                        .Q_w_outg_mit_Solarabzug_Normal.Jahr = Jahressumme(.Q_w_outg_mit_Solarabzug_Normal)

                        ' Qw_outg only gets a value in the Nutz and WE branches, and every
                        ' Q_w_Stern_outg entry below is read from it.
                        Qw_outg = .Q_w_outg_mit_Solarabzug_Normal
                    Case VarNutzung.WE
                        ' Applies the same subtraction, clamping and annual sum as the Nutz
                        ' branch, but to the WE fields.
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

                        Qw_outg = .Q_w_outg_mit_Solarabzug_WE
                End Select

                ' In the monthly loop below, Art_Beheizung = 0 selects the output for hot water
                ' only. Any other value selects the combined heating and hot water output.
                Var.Art_Beheizung = DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_WP_Betriebsmodus
                ' Berechnungsart is fixed at 0 here, so the Case 0 branches below run, and they
                ' work with the standard data sets. Art_Betriebsart = 0 is passed to equation 84.
                Var.Art_Betriebsart = 0
                Var.Berechnungsart = 0

                ' Both build-year values are passed unchanged to all four data set lookups below.
                Var.Baujahr_Luft_Wasser = DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_WP_Baujahr_2026_Luft_Wasser
                Var.Baujahr_alle_anderen = DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_WP_Baujahr_2026_alle_anderen
                ' These are fixed values: 24 hours of hot water operation per day, 2 hours of heat
                ' pump off time per day, and -12 as the minimum outdoor temperature. They feed
                ' equations 82, 107, 100 and 106.
                Var.t_w_op_day = 24
                Var.t_off_hp_day = 2
                Var.theta_e_min = -12

                ' Only the January value is used, divided by 1000. For example, 12000 becomes 12.
                ' The result enters equation 106 as the maximum load.
                Var.Q_h_max = DLL_Zone.Q_h_max.Januar / 1000

                ' ReDim to 12 creates elements 0 to 12. The months occupy 1 to 12, and index 0 is
                ' not set here.
                ReDim Var.d_mth(12)

                Var.d_mth(1) = Konstante.Anzahl_Tage.Januar
                Var.d_mth(2) = Konstante.Anzahl_Tage.Februar
                Var.d_mth(3) = Konstante.Anzahl_Tage.Maerz
                Var.d_mth(4) = Konstante.Anzahl_Tage.April
                Var.d_mth(5) = Konstante.Anzahl_Tage.Mai
                Var.d_mth(6) = Konstante.Anzahl_Tage.Juni
                Var.d_mth(7) = Konstante.Anzahl_Tage.Juli
                Var.d_mth(8) = Konstante.Anzahl_Tage.August
                Var.d_mth(9) = Konstante.Anzahl_Tage.September
                Var.d_mth(10) = Konstante.Anzahl_Tage.Oktober
                Var.d_mth(11) = Konstante.Anzahl_Tage.November
                Var.d_mth(12) = Konstante.Anzahl_Tage.Dezember

                ' Index 0 takes the annual demand and indices 1 to 12 the months. The performance
                ' factor at the end divides by this index 0 value.
                ReDim Var.Q_w_Stern_outg(12)

                Var.Q_w_Stern_outg(0) = Qw_outg.Jahr
                Var.Q_w_Stern_outg(1) = Qw_outg.Januar
                Var.Q_w_Stern_outg(2) = Qw_outg.Februar
                Var.Q_w_Stern_outg(3) = Qw_outg.Maerz
                Var.Q_w_Stern_outg(4) = Qw_outg.April
                Var.Q_w_Stern_outg(5) = Qw_outg.Mai
                Var.Q_w_Stern_outg(6) = Qw_outg.Juni
                Var.Q_w_Stern_outg(7) = Qw_outg.Juli
                Var.Q_w_Stern_outg(8) = Qw_outg.August
                Var.Q_w_Stern_outg(9) = Qw_outg.September
                Var.Q_w_Stern_outg(10) = Qw_outg.Oktober
                Var.Q_w_Stern_outg(11) = Qw_outg.November
                Var.Q_w_Stern_outg(12) = Qw_outg.Dezember

                ' Every array is redimensioned without Preserve, so each call starts from zeroed
                ' arrays. This matters for W_w_gen(0) and Q_w_f(0), which are built with +=. It
                ' also matters for W_w_gen entries that some generator types never assign.
                ReDim Var.Heizleistung_W_sng(12)
                ReDim Var.Heizleistung_W_combi(12)

                ReDim Var.COP_W_sng(12)
                ReDim Var.COP_W_combi(12)

                ReDim Var.theta_Quelle(12)
                ReDim Var.f_T(12)

                ReDim Var.Heizleistung_W_sng_corr(12)
                ReDim Var.Heizleistung_W_combi_corr(12)

                ReDim Var.COP_W_sng_corr(12)
                ReDim Var.COP_W_combi_corr(12)

                ReDim Var.Q_w_outg_bu(12)
                ReDim Var.t_op_max(12)
                ReDim Var.t_w_gen_prel_combi(12)
                ReDim Var.t_w_gen_op_combi(12)

                ReDim Var.t_w_gen_op_sng(12)

                ReDim Var.Q_w_f_bu_t(12)
                ReDim Var.K_bu_w(12)

                ReDim Var.Q_w_f_1(12)
                ReDim Var.Q_w_f(12)
                ReDim Var.Q_w_f_bu(12)

                ReDim Var.W_w_gen(12)

                ' Loads the standard data sets in an "ntn" and an "mtn" variant. Most values are
                ' taken from the nTn set, while the mTn set feeds Heizleistung_F_mtn and the
                ' PP_C_Theta_VL argument of f_T.
                Var.Datensatz_Standard_nTn = O_18599_5.Waermepumpe_Datensatz_Standard(DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ, Var.Baujahr_Luft_Wasser, Var.Baujahr_alle_anderen, "ntn")
                Var.Datensatz_Standard_mTn = O_18599_5.Waermepumpe_Datensatz_Standard(DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ, Var.Baujahr_Luft_Wasser, Var.Baujahr_alle_anderen, "mtn")

                ' The product value sets become the sets in use only in the Case 1 branches.
                Var.Datensatz_Produktwerte_nTn = O_18599_5.Waermepumpe_Datensatz_Produktwerte(DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ, Var.Baujahr_Luft_Wasser, Var.Baujahr_alle_anderen, "ntn")
                Var.Datensatz_Produktwerte_mTn = O_18599_5.Waermepumpe_Datensatz_Produktwerte(DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ, Var.Baujahr_Luft_Wasser, Var.Baujahr_alle_anderen, "mtn")

                ' Erzeuger_Typ decides how the bivalence point and the outputs are found. Type 125
                ' uses equation 100, while 126, 127, 133, 128 and 134 use equation 101. The
                ' branches for 129 to 136 assign nothing, so output and COP keep whatever Var
                ' already holds.
                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ
                    Case 125

                        Select Case Var.Berechnungsart

                            Case 0
                                Var.Datensatz_Verwendet_nTn = Var.Datensatz_Standard_nTn
                                Var.Datensatz_Verwendet_mTn = Var.Datensatz_Standard_mTn

                                ' Each step uses the one before, so the order is fixed: bivalence
                                ' temperature from equation 100, load at that point (106), heat
                                ' pump output at that point (107) and rated power (108). Equation
                                ' 107 also takes January's demand, its day count and the daily off
                                ' time.
                                Var.theta_e_biv = O_18599_5.Function_WP14825_Gleichung_100(Var.Datensatz_Verwendet_nTn.PP_E_Theta_e, Var.theta_e_min, Var.Betriebsart)
                                Var.Heizleistung_HL_biv = O_18599_5.Function_WP14825_Gleichung_106(Var.Q_h_max, Var.theta_e_min, Var.theta_HG_18599, Var.theta_e_biv)
                                Var.Heizleistung_HP_biv = O_18599_5.Function_WP14825_Gleichung_107(Var.Art_Beheizung, Var.t_off_hp_day, Var.Q_w_Stern_outg(1), Var.d_mth(1), Var.Heizleistung_HL_biv)
                                Var.P_Rated = O_18599_5.Function_WP14825_Gleichung_108(Var.theta_HG_18599, Var.theta_e_biv, Var.Heizleistung_HP_biv)

                                ' Outputs at -7, +2 and +7 are read from the nTn output curve with
                                ' Heizleistung_HP_biv. Only the +7 value is carried on, as the
                                ' combined heating and hot water output.
                                Var.Heizleistung_minus_7_100_Prozent = O_18599_5.Function_WP14825_Gleichung_109(-7, Var.Datensatz_Verwendet_nTn.PP_F_Theta_e, Var.Heizleistung_HP_biv)
                                Var.Heizleistung_plus_2_100_Prozent = O_18599_5.Function_WP14825_Gleichung_109(2, Var.Datensatz_Verwendet_nTn.PP_F_Theta_e, Var.Heizleistung_HP_biv)
                                Var.Heizleistung_plus_7_100_Prozent = O_18599_5.Function_WP14825_Gleichung_109(7, Var.Datensatz_Verwendet_nTn.PP_F_Theta_e, Var.Heizleistung_HP_biv)
                                Var.Heizleistung_Trinkwarmwasser_Heizung_WP = Var.Heizleistung_plus_7_100_Prozent

                                ' The output for hot water only is derived from January's demand
                                ' and day count. The third argument selects the test point named
                                ' in the trailing comment, and types 126 to 134 pass a different
                                ' value.
                                Var.Heizleistung_Trinkwarmwasser_WP = Function_WP14825_Gleichung_6_5_5_3(Var.Q_w_Stern_outg(1), Var.d_mth(1), 8) ' A1 W45W55
                                ' This COP is used every month, whatever the value of
                                ' Art_Beheizung.
                                Var.COP_Trinkwarmwasser_WP = Var.Datensatz_Verwendet_nTn.PP_C_COP

                            Case 1
                                ' This branch only switches to the product data sets and computes
                                ' no outputs.
                                Var.Datensatz_Verwendet_nTn = Var.Datensatz_Produktwerte_nTn
                                Var.Datensatz_Verwendet_mTn = Var.Datensatz_Produktwerte_mTn
                        End Select

                    Case 126, 127, 133
                        Select Case Var.Berechnungsart

                            Case 0
                                Var.Datensatz_Verwendet_nTn = Var.Datensatz_Standard_nTn
                                Var.Datensatz_Verwendet_mTn = Var.Datensatz_Standard_mTn

                                ' Unlike type 125, this takes the bivalence temperature from the
                                ' data set's output curve through equation 101. The steps that
                                ' follow match type 125 up to P_Rated.
                                Var.theta_e_biv = O_18599_5.Function_WP14825_Gleichung_101(Var.Datensatz_Verwendet_nTn.PP_F_Theta_e, Var.Datensatz_Verwendet_nTn.PP_F_Heizleistung)
                                Var.Heizleistung_HL_biv = O_18599_5.Function_WP14825_Gleichung_106(Var.Q_h_max, Var.theta_e_min, Var.theta_HG_18599, Var.theta_e_biv)
                                Var.Heizleistung_HP_biv = O_18599_5.Function_WP14825_Gleichung_107(Var.Art_Beheizung, Var.t_off_hp_day, Var.Q_w_Stern_outg(1), Var.d_mth(1), Var.Heizleistung_HL_biv)
                                Var.P_Rated = O_18599_5.Function_WP14825_Gleichung_108(Var.theta_HG_18599, Var.theta_e_biv, Var.Heizleistung_HP_biv)

                                ' Scales the relative building loads of both data sets by P_Rated.
                                ' Only the nTn result feeds equation 111 below.
                                Var.Heizleistung_F_ntn = O_18599_5.Function_WP14825_Gleichung_112(Var.Datensatz_Verwendet_nTn.PP_F_rel_Heizlast_Geb, Var.P_Rated)
                                Var.Heizleistung_F_mtn = O_18599_5.Function_WP14825_Gleichung_112(Var.Datensatz_Verwendet_mTn.PP_F_rel_Heizlast_Geb, Var.P_Rated)

                                ' The result of equation 111 becomes the combined output that the
                                ' monthly loop uses when Art_Beheizung is not 0.
                                Var.Heizleistung_0_100_Prozent = O_18599_5.Function_WP14825_Gleichung_111(Var.Heizleistung_F_ntn)
                                Var.Heizleistung_Trinkwarmwasser_Heizung_WP = Var.Heizleistung_0_100_Prozent

                                ' The third argument is 3, not the 8 used for type 125.
                                Var.Heizleistung_Trinkwarmwasser_WP = Function_WP14825_Gleichung_6_5_5_3(Var.Q_w_Stern_outg(1), Var.d_mth(1), 3) ' A2 W35W45
                                Var.COP_Trinkwarmwasser_WP = Var.Datensatz_Verwendet_nTn.PP_C_COP

                            Case 1
                                Var.Datensatz_Verwendet_nTn = Var.Datensatz_Produktwerte_nTn
                                Var.Datensatz_Verwendet_mTn = Var.Datensatz_Produktwerte_mTn

                        End Select

                    Case 128, 134
                        Select Case Var.Berechnungsart

                            Case 0
                                Var.Datensatz_Verwendet_nTn = Var.Datensatz_Standard_nTn
                                Var.Datensatz_Verwendet_mTn = Var.Datensatz_Standard_mTn

                                ' The calculation matches the 126, 127, 133 branch. These types
                                ' differ only later, in the divisor used for the auxiliary flow.
                                Var.theta_e_biv = O_18599_5.Function_WP14825_Gleichung_101(Var.Datensatz_Verwendet_nTn.PP_F_Theta_e, Var.Datensatz_Verwendet_nTn.PP_F_Heizleistung)
                                Var.Heizleistung_HL_biv = O_18599_5.Function_WP14825_Gleichung_106(Var.Q_h_max, Var.theta_e_min, Var.theta_HG_18599, Var.theta_e_biv)
                                Var.Heizleistung_HP_biv = O_18599_5.Function_WP14825_Gleichung_107(Var.Art_Beheizung, Var.t_off_hp_day, Var.Q_w_Stern_outg(1), Var.d_mth(1), Var.Heizleistung_HL_biv)
                                Var.P_Rated = O_18599_5.Function_WP14825_Gleichung_108(Var.theta_HG_18599, Var.theta_e_biv, Var.Heizleistung_HP_biv)

                                Var.Heizleistung_F_ntn = O_18599_5.Function_WP14825_Gleichung_112(Var.Datensatz_Verwendet_nTn.PP_F_rel_Heizlast_Geb, Var.P_Rated)
                                Var.Heizleistung_F_mtn = O_18599_5.Function_WP14825_Gleichung_112(Var.Datensatz_Verwendet_mTn.PP_F_rel_Heizlast_Geb, Var.P_Rated)

                                Var.Heizleistung_0_100_Prozent = O_18599_5.Function_WP14825_Gleichung_111(Var.Heizleistung_F_ntn)
                                Var.Heizleistung_Trinkwarmwasser_Heizung_WP = Var.Heizleistung_0_100_Prozent

                                Var.Heizleistung_Trinkwarmwasser_WP = Function_WP14825_Gleichung_6_5_5_3(Var.Q_w_Stern_outg(1), Var.d_mth(1), 3) ' A2 W35W45
                                Var.COP_Trinkwarmwasser_WP = Var.Datensatz_Verwendet_nTn.PP_C_COP

                            Case 1
                                Var.Datensatz_Verwendet_nTn = Var.Datensatz_Produktwerte_nTn
                                Var.Datensatz_Verwendet_mTn = Var.Datensatz_Produktwerte_mTn

                        End Select

                    ' Types 129 to 132 get no output, COP or data set assignment in this Select.
                    Case 129, 130, 131, 132
                        ' Berechnung der elektrischen Leistungsaufnahme und Arbeitzahl keine Angabe im Regelwerk in EnEV Kap5 S.8

                    Case 135

                    Case 136

                End Select

                ' Output and COP are the same in every month, and the sng and combi arrays get the
                ' same value. As a result, the corrected sng and combi outputs below are also
                ' equal.
                For I As Integer = 1 To 12

                    If Var.Art_Beheizung = 0 Then
                        Var.Heizleistung_W_sng(I) = Var.Heizleistung_Trinkwarmwasser_WP
                        Var.Heizleistung_W_combi(I) = Var.Heizleistung_Trinkwarmwasser_WP
                    Else
                        Var.Heizleistung_W_sng(I) = Var.Heizleistung_Trinkwarmwasser_Heizung_WP
                        Var.Heizleistung_W_combi(I) = Var.Heizleistung_Trinkwarmwasser_Heizung_WP
                    End If

                    Var.COP_W_sng(I) = Var.COP_Trinkwarmwasser_WP
                    Var.COP_W_combi(I) = Var.COP_Trinkwarmwasser_WP

                Next

                ' These fixed temperatures (upper heat pump temperature, hot water set point and
                ' the cold water value of the circuit) feed equation 83. The upper temperature
                ' also feeds f_T.
                Var.theta_upper_HP = 60          ' Regel
                Var.theta_ww_Soll = 50           ' Regel
                Var.theta_K = 10                 ' Regel WW-Kreislauf

                For I As Integer = 1 To 12
                    ' The source temperature depends on the generator type and the month index.
                    Var.theta_Quelle(I) = Function_WP14825_Tabelle_22(DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ, I) ' Tabelle sagt, daß theta_Quelle aus DIN EN 16147-2011-11 zu verwenden ist

                    ' f_T is a monthly correction factor that combines the source temperature, the
                    ' upper temperature, the temperature fields of both data sets and the fixed
                    ' exponent m = 4.
                    Var.f_T(I) = Function_WP14825_Gleichung_B_72(Var.theta_Quelle(I), Var.theta_upper_HP, Var.Datensatz_Verwendet_nTn.PP_C_Theta_e, Var.Datensatz_Verwendet_mTn.PP_C_Theta_VL, 4) ' m = 4 nach DIN-Okt-2018, S.109
                Next

                For I As Integer = 1 To 12

                    ' Only the COP is corrected, and outputs are copied unchanged. For example, a
                    ' COP of 3.0 with f_T = 0.9 becomes 2.7.
                    Var.Heizleistung_W_sng_corr(I) = Var.Heizleistung_W_sng(I)
                    Var.Heizleistung_W_combi_corr(I) = Var.Heizleistung_W_combi(I)
                    Var.COP_W_sng_corr(I) = Var.COP_W_sng(I) * Var.f_T(I)
                    Var.COP_W_combi_corr(I) = Var.COP_W_combi(I) * Var.f_T(I)
                Next

                For I As Integer = 1 To 12
                    ' Gives the part of each month's demand that is assigned to backup, from the
                    ' demand and the three fixed temperatures.
                    Var.Q_w_outg_bu(I) = Function_WP14825_Gleichung_83(Var.Q_w_Stern_outg(I), Var.theta_upper_HP, Var.theta_ww_Soll, Var.theta_K)
                Next

                For I As Integer = 1 To 12

                    ' The order inside this loop is required. t_op_max feeds the preliminary combi
                    ' time, that feeds the combi time, and the combi time feeds the sng time.
                    ' Reordering would pass in values still zero from ReDim.
                    Var.t_op_max(I) = Function_WP14825_Gleichung_82(Var.d_mth(I), Var.t_off_hp_day, Var.t_w_op_day)
                    ' Art_Betriebsart is 0 here, which sets how equation 84 treats the combi
                    ' operation.
                    Var.t_w_gen_prel_combi(I) = Function_WP14825_Gleichung_84(Var.Art_Betriebsart, Var.Q_w_Stern_outg(I), Var.Heizleistung_W_combi_corr(I), Var.Q_w_outg_bu(I))
                    Var.t_w_gen_op_combi(I) = Function_WP14825_Gleichung_85(Var.Q_w_Stern_outg(I), Var.Heizleistung_W_sng_corr(I), Var.Heizleistung_W_combi_corr(I), Var.Q_w_outg_bu(I), Var.t_op_max(I), Var.t_w_gen_prel_combi(I))
                    Var.t_w_gen_op_sng(I) = Function_WP14825_Gleichung_87(Var.Q_w_Stern_outg(I), Var.Heizleistung_W_sng_corr(I), Var.Heizleistung_W_combi_corr(I), Var.Q_w_outg_bu(I), Var.t_op_max(I), Var.t_w_gen_op_combi(I))
                Next

                For I As Integer = 1 To 12

                    ' Needs both operating times from the previous loop. K_bu_w is then derived
                    ' from this result, so these two lines must stay in this order.
                    Var.Q_w_f_bu_t(I) = Function_WP14825_Gleichung_89(Var.Q_w_Stern_outg(I), Var.Heizleistung_W_sng_corr(I), Var.Heizleistung_W_combi_corr(I), Var.Q_w_outg_bu(I), Var.t_w_gen_op_sng(I), Var.t_w_gen_op_combi(I))
                    Var.K_bu_w(I) = Function_WP14825_Gleichung_88(Var.Q_w_Stern_outg(I), Var.Q_w_outg_bu(I), Var.Q_w_f_bu_t(I))

                Next

                ' Auxiliary electrical energy depends on the generator type again. Types without a
                ' branch here leave W_w_gen at zero.
                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ
                    Case 125
                        ' Berechnung der elektrischen Leistungsaufnahme und Arbeitzahl keine Angabe im Regelwerk in EnEV Kap5 S.8
                        For I As Integer = 1 To 12
                            ' Type 125 sets the auxiliary energy to 0 in every month.
                            Var.W_w_gen(I) = 0
                        Next

                    Case 126, 127, 133
                        For I As Integer = 1 To 12
                            ' delta_p, V and n_aux do not depend on the month, so P_prim_aux comes
                            ' out the same each time. W_w_gen differs between months only through
                            ' the two operating times.
                            Var.delta_p = 40 ' Pa   CR-bedingt: 25 Pa
                            Select Case Var.Berechnungsart
                                Case 0
                                    ' With Berechnungsart 0, the flow comes from the bivalence
                                    ' output. For example, 10 divided by 3.33 gives about 3.0.
                                    Var.V = (Var.Heizleistung_HP_biv / 3.33) ' pauschalieren
                                Case 1
                                    Var.V = (Var.Datensatz_Verwendet_nTn.PP_A_Heizleistung / 3.33) ' gemessene Werte Produktblatt
                            End Select
                            Var.n_aux = 0.3

                            Var.P_prim_aux = O_18599_5.Function_WP14825_Gleichung_174(Var.delta_p, Var.V, Var.n_aux)

                            ' Equation 93 combines the auxiliary power with the month's sng and
                            ' combi operating times.
                            Var.W_w_gen(I) = Function_WP14825_Gleichung_93(Var.P_prim_aux, Var.t_w_gen_op_sng(I), Var.t_w_gen_op_combi(I)) ' t_w_gen(WP)_i-1 + t_w_gen(WP)_op sng
                        Next

                    Case 128, 134
                        For I As Integer = 1 To 12
                            Var.delta_p = 40 ' Pa
                            Select Case Var.Berechnungsart
                                Case 0
                                    ' These types use a divisor of 3.49. For example, 10 divided
                                    ' by 3.49 gives about 2.87.
                                    Var.V = (Var.Heizleistung_HP_biv / 3.49)
                                Case 1
                                    Var.V = (Var.Datensatz_Verwendet_nTn.PP_A_Heizleistung / 3.49)
                            End Select
                            Var.n_aux = 0.3

                            Var.P_prim_aux = O_18599_5.Function_WP14825_Gleichung_174(Var.delta_p, Var.V, Var.n_aux)
                            Var.W_w_gen(I) = Function_WP14825_Gleichung_93(Var.P_prim_aux, Var.t_w_gen_op_sng(I), Var.t_w_gen_op_combi(I))
                        Next

                    ' Types 129 to 136 leave W_w_gen at its zeroed values.
                    Case 129, 130, 131, 132
                        ' Berechnung der elektrischen Leistungsaufnahme und Arbeitzahl keine Angabe im Regelwerk in EnEV Kap5 S.8

                    Case 135
                        ' Berechnung der elektrischen Leistungsaufnahme und Arbeitzahl keine Angabe im Regelwerk in EnEV Kap5 S.8


                    Case 136
                        ' Berechnung der elektrischen Leistungsaufnahme und Arbeitzahl keine Angabe im Regelwerk in EnEV Kap5 S.8


                End Select
                ' Gleichung 76 Zugeführte Energie
                ' Q_w_f
                Var.faktor_n = 1
                ' Q_w_f_1 is the heat pump's input energy from corrected COP, output and operating
                ' times, with faktor_n = 1. Q_w_f_bu is the backup input, taken from the demand
                ' and K_bu_w.
                For I As Integer = 1 To 12
                    Var.Q_w_f_1(I) = Function_WP14825_Gleichung_90(Var.COP_W_sng_corr(I), Var.Heizleistung_W_sng_corr(I), Var.COP_W_combi_corr(I), Var.Heizleistung_W_combi_corr(I), Var.t_w_gen_op_sng(I), Var.t_w_gen_op_combi(I), Var.faktor_n)
                    Var.Q_w_f_bu(I) = Function_WP14825_Gleichung_95(Var.Q_w_Stern_outg(I), Var.K_bu_w(I))
                Next

                ' Annual totals go into index 0, which starts at 0 after the ReDim above, so
                ' repeated calls do not carry totals over.
                For I As Integer = 1 To 12
                    Var.W_w_gen(0) += Var.W_w_gen(I)
                    Var.Q_w_f(0) += Var.Q_w_f_1(I) + Var.Q_w_f_bu(I)
                Next

                ' The annual performance factor is the annual demand divided by the supplied
                ' energy plus auxiliary energy. For example, 3000 / (1000 + 100) is about 2.73.
                ' When the denominator is 0 or less, the factor is set to 0 instead of dividing.
                If Var.Q_w_f(0) + Var.W_w_gen(0) > 0 Then
                    Var.SPFgen_t_a = Var.Q_w_Stern_outg(0) / (Var.Q_w_f(0) + Var.W_w_gen(0))
                Else
                    Var.SPFgen_t_a = 0
                End If

                ' Writes the monthly results back into the fields of the same case that was read
                ' at the top.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Sets the generator output and generator loss fields to Nullnummer(0).
                        .Q_w_g_Normal = Nullnummer(0)
                        .Q_w_g_l_Normal = Nullnummer(0)
                        ' Monthly auxiliary energy, with its annual value summed from the months.
                        .Q_w_g_aux_Normal.Januar = Var.W_w_gen(1)
                        .Q_w_g_aux_Normal.Februar = Var.W_w_gen(2)
                        .Q_w_g_aux_Normal.Maerz = Var.W_w_gen(3)
                        .Q_w_g_aux_Normal.April = Var.W_w_gen(4)
                        .Q_w_g_aux_Normal.Mai = Var.W_w_gen(5)
                        .Q_w_g_aux_Normal.Juni = Var.W_w_gen(6)
                        .Q_w_g_aux_Normal.Juli = Var.W_w_gen(7)
                        .Q_w_g_aux_Normal.August = Var.W_w_gen(8)
                        .Q_w_g_aux_Normal.September = Var.W_w_gen(9)
                        .Q_w_g_aux_Normal.Oktober = Var.W_w_gen(10)
                        .Q_w_g_aux_Normal.November = Var.W_w_gen(11)
                        .Q_w_g_aux_Normal.Dezember = Var.W_w_gen(12)
                        .Q_w_g_aux_Normal.Jahr = Jahressumme(.Q_w_g_aux_Normal)
                        ' Each month's supplied energy is the heat pump part plus the backup part,
                        ' the same two terms that made up Q_w_f(0).
                        .Q_w_f_BW_Normal.Januar = Var.Q_w_f_1(1) + Var.Q_w_f_bu(1)
                        .Q_w_f_BW_Normal.Februar = Var.Q_w_f_1(2) + Var.Q_w_f_bu(2)
                        .Q_w_f_BW_Normal.Maerz = Var.Q_w_f_1(3) + Var.Q_w_f_bu(3)
                        .Q_w_f_BW_Normal.April = Var.Q_w_f_1(4) + Var.Q_w_f_bu(4)
                        .Q_w_f_BW_Normal.Mai = Var.Q_w_f_1(5) + Var.Q_w_f_bu(5)
                        .Q_w_f_BW_Normal.Juni = Var.Q_w_f_1(6) + Var.Q_w_f_bu(6)
                        .Q_w_f_BW_Normal.Juli = Var.Q_w_f_1(7) + Var.Q_w_f_bu(7)
                        .Q_w_f_BW_Normal.August = Var.Q_w_f_1(8) + Var.Q_w_f_bu(8)
                        .Q_w_f_BW_Normal.September = Var.Q_w_f_1(9) + Var.Q_w_f_bu(9)
                        .Q_w_f_BW_Normal.Oktober = Var.Q_w_f_1(10) + Var.Q_w_f_bu(10)
                        .Q_w_f_BW_Normal.November = Var.Q_w_f_1(11) + Var.Q_w_f_bu(11)
                        .Q_w_f_BW_Normal.Dezember = Var.Q_w_f_1(12) + Var.Q_w_f_bu(12)
                        .Q_w_f_BW_Normal.Jahr = Jahressumme(.Q_w_f_BW_Normal)

                        ' Operating times are stored per month only, and no annual value is set
                        ' for them.
                        .t_w_gen_op_sng_Normal.Januar = Var.t_w_gen_op_sng(1)
                        .t_w_gen_op_sng_Normal.Februar = Var.t_w_gen_op_sng(2)
                        .t_w_gen_op_sng_Normal.Maerz = Var.t_w_gen_op_sng(3)
                        .t_w_gen_op_sng_Normal.April = Var.t_w_gen_op_sng(4)
                        .t_w_gen_op_sng_Normal.Mai = Var.t_w_gen_op_sng(5)
                        .t_w_gen_op_sng_Normal.Juni = Var.t_w_gen_op_sng(6)
                        .t_w_gen_op_sng_Normal.Juli = Var.t_w_gen_op_sng(7)
                        .t_w_gen_op_sng_Normal.August = Var.t_w_gen_op_sng(8)
                        .t_w_gen_op_sng_Normal.September = Var.t_w_gen_op_sng(9)
                        .t_w_gen_op_sng_Normal.Oktober = Var.t_w_gen_op_sng(10)
                        .t_w_gen_op_sng_Normal.November = Var.t_w_gen_op_sng(11)
                        .t_w_gen_op_sng_Normal.Dezember = Var.t_w_gen_op_sng(12)

                        .t_w_gen_op_combi_Normal.Januar = Var.t_w_gen_op_combi(1)
                        .t_w_gen_op_combi_Normal.Februar = Var.t_w_gen_op_combi(2)
                        .t_w_gen_op_combi_Normal.Maerz = Var.t_w_gen_op_combi(3)
                        .t_w_gen_op_combi_Normal.April = Var.t_w_gen_op_combi(4)
                        .t_w_gen_op_combi_Normal.Mai = Var.t_w_gen_op_combi(5)
                        .t_w_gen_op_combi_Normal.Juni = Var.t_w_gen_op_combi(6)
                        .t_w_gen_op_combi_Normal.Juli = Var.t_w_gen_op_combi(7)
                        .t_w_gen_op_combi_Normal.August = Var.t_w_gen_op_combi(8)
                        .t_w_gen_op_combi_Normal.September = Var.t_w_gen_op_combi(9)
                        .t_w_gen_op_combi_Normal.Oktober = Var.t_w_gen_op_combi(10)
                        .t_w_gen_op_combi_Normal.November = Var.t_w_gen_op_combi(11)
                        .t_w_gen_op_combi_Normal.Dezember = Var.t_w_gen_op_combi(12)

                        ' Only the annual field of the performance factor is written.
                        .Q_w_Arbeitszahl_Normal.Jahr = Var.SPFgen_t_a


                    Case VarNutzung.WE
                        ' Writes the same results as the Nutz branch, into the WE fields.
                        .Q_w_g_WE = Nullnummer(0)
                        .Q_w_g_l_WE = Nullnummer(0)
                        .Q_w_g_aux_WE.Januar = Var.W_w_gen(1)
                        .Q_w_g_aux_WE.Februar = Var.W_w_gen(2)
                        .Q_w_g_aux_WE.Maerz = Var.W_w_gen(3)
                        .Q_w_g_aux_WE.April = Var.W_w_gen(4)
                        .Q_w_g_aux_WE.Mai = Var.W_w_gen(5)
                        .Q_w_g_aux_WE.Juni = Var.W_w_gen(6)
                        .Q_w_g_aux_WE.Juli = Var.W_w_gen(7)
                        .Q_w_g_aux_WE.August = Var.W_w_gen(8)
                        .Q_w_g_aux_WE.September = Var.W_w_gen(9)
                        .Q_w_g_aux_WE.Oktober = Var.W_w_gen(10)
                        .Q_w_g_aux_WE.November = Var.W_w_gen(11)
                        .Q_w_g_aux_WE.Dezember = Var.W_w_gen(12)
                        .Q_w_g_aux_WE.Jahr = Jahressumme(.Q_w_g_aux_WE)
                        .Q_w_f_BW_WE.Januar = Var.Q_w_f_1(1) + Var.Q_w_f_bu(1)
                        .Q_w_f_BW_WE.Februar = Var.Q_w_f_1(2) + Var.Q_w_f_bu(2)
                        .Q_w_f_BW_WE.Maerz = Var.Q_w_f_1(3) + Var.Q_w_f_bu(3)
                        .Q_w_f_BW_WE.April = Var.Q_w_f_1(4) + Var.Q_w_f_bu(4)
                        .Q_w_f_BW_WE.Mai = Var.Q_w_f_1(5) + Var.Q_w_f_bu(5)
                        .Q_w_f_BW_WE.Juni = Var.Q_w_f_1(6) + Var.Q_w_f_bu(6)
                        .Q_w_f_BW_WE.Juli = Var.Q_w_f_1(7) + Var.Q_w_f_bu(7)
                        .Q_w_f_BW_WE.August = Var.Q_w_f_1(8) + Var.Q_w_f_bu(8)
                        .Q_w_f_BW_WE.September = Var.Q_w_f_1(9) + Var.Q_w_f_bu(9)
                        .Q_w_f_BW_WE.Oktober = Var.Q_w_f_1(10) + Var.Q_w_f_bu(10)
                        .Q_w_f_BW_WE.November = Var.Q_w_f_1(11) + Var.Q_w_f_bu(11)
                        .Q_w_f_BW_WE.Dezember = Var.Q_w_f_1(12) + Var.Q_w_f_bu(12)
                        .Q_w_f_BW_WE.Jahr = Jahressumme(.Q_w_f_BW_WE)

                        .t_w_gen_op_sng_WE.Januar = Var.t_w_gen_op_sng(1)
                        .t_w_gen_op_sng_WE.Februar = Var.t_w_gen_op_sng(2)
                        .t_w_gen_op_sng_WE.Maerz = Var.t_w_gen_op_sng(3)
                        .t_w_gen_op_sng_WE.April = Var.t_w_gen_op_sng(4)
                        .t_w_gen_op_sng_WE.Mai = Var.t_w_gen_op_sng(5)
                        .t_w_gen_op_sng_WE.Juni = Var.t_w_gen_op_sng(6)
                        .t_w_gen_op_sng_WE.Juli = Var.t_w_gen_op_sng(7)
                        .t_w_gen_op_sng_WE.August = Var.t_w_gen_op_sng(8)
                        .t_w_gen_op_sng_WE.September = Var.t_w_gen_op_sng(9)
                        .t_w_gen_op_sng_WE.Oktober = Var.t_w_gen_op_sng(10)
                        .t_w_gen_op_sng_WE.November = Var.t_w_gen_op_sng(11)
                        .t_w_gen_op_sng_WE.Dezember = Var.t_w_gen_op_sng(12)

                        .t_w_gen_op_combi_WE.Januar = Var.t_w_gen_op_combi(1)
                        .t_w_gen_op_combi_WE.Februar = Var.t_w_gen_op_combi(2)
                        .t_w_gen_op_combi_WE.Maerz = Var.t_w_gen_op_combi(3)
                        .t_w_gen_op_combi_WE.April = Var.t_w_gen_op_combi(4)
                        .t_w_gen_op_combi_WE.Mai = Var.t_w_gen_op_combi(5)
                        .t_w_gen_op_combi_WE.Juni = Var.t_w_gen_op_combi(6)
                        .t_w_gen_op_combi_WE.Juli = Var.t_w_gen_op_combi(7)
                        .t_w_gen_op_combi_WE.August = Var.t_w_gen_op_combi(8)
                        .t_w_gen_op_combi_WE.September = Var.t_w_gen_op_combi(9)
                        .t_w_gen_op_combi_WE.Oktober = Var.t_w_gen_op_combi(10)
                        .t_w_gen_op_combi_WE.November = Var.t_w_gen_op_combi(11)
                        .t_w_gen_op_combi_WE.Dezember = Var.t_w_gen_op_combi(12)

                        .Q_w_Arbeitszahl_WE.Jahr = Var.SPFgen_t_a
                End Select

            End With

        Catch ex As Exception
            ' Any exception shows its message and stack trace in a message box and ends the
            ' method. Result fields written before the failure keep their new values, and the rest
            ' keep their old ones.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try


    End Sub

End Class
