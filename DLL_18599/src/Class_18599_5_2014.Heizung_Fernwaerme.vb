Imports DLL_Structure

Partial Public Class Class_18599_5_2014

    ''' <summary>
    ''' Computes the monthly losses Q_h_g, aux energy and Q_h_g_l of a district-heating generator
    ''' for one use profile. Results go into the Normal or WE fields of DLL_Zone_Ergebnisse. Only
    ''' Erzeuger_Typ 100 writes anything. Any exception ends the method silently, and fields already
    ''' written stay as they are.
    ''' </summary>
    Public Sub Berechnung_Heizung_Fernwaerme(ByVal Nutzung As VarNutzung)
        ' Monthly comparison values that are subtracted from the norm values in the loss formula.
        ' When Erzeuger_Zone is 0 they come from Tabelle_20_unbeheizt(), whatever the use profile.
        Dim v_i_Erzeuger As Class_Structure.VarErgebnisse
        ' Monthly norm values produced by the blend below. Each month depends only on that month's
        ' floored building value, so the months never affect each other.
        Dim v_i_f_h_g_Norm As Class_Structure.VarErgebnisse
        ' Monthly building values for the chosen profile. Only the flooring step reads them, and
        ' they are never written back to DLL_Zone_Ergebnisse.
        Dim v_f_h_Gebaeude As Class_Structure.VarErgebnisse
        ' Holds v_f_h_Gebaeude month by month with the floor of 20 applied. The blend is its only
        ' reader.
        Dim a_F_Einsparung As Class_Structure.VarErgebnisse
        ' As VB locals, V_h_W_v_i_Erzeuger and a_F_1_Bedarfsermittlung stay 0 unless a listed
        ' station type sets them. In that case the blend reduces to 0 * 0 + 1 * floored value, so
        ' the norm equals the floored building value alone.
        Dim V_h_W_v_i_Erzeuger As Single
        Dim a_F_1_Bedarfsermittlung As Single
        ' Eta reaches the results only through Faktor_Q_h_g, so it scales all twelve monthly
        ' losses of one call by the same ratio. Under station type 0, class 3 instead of class 0
        ' multiplies every loss by 4.9 / 3.5 = 1.4.
        Dim Eta_ce_h_g_a_dKn As Single
        ' One factor serves the whole year. Only the norm-minus-zone difference and the day count
        ' change from month to month.
        Dim Faktor_Q_h_g As Single
        ' Holds a copy of .Q_N. With Q_N = 0 the factor and every loss are 0. A negative Q_N makes
        ' the fractional power NaN in .NET instead of raising an error, and that NaN reaches every
        ' month that the share rule does not zero.
        Dim Q_N_Zone As Single

        ' Nothing in DLL_Zone_Ergebnisse is written before the first monthly Q_h_g assignment. A
        ' failure in the table lookups, the flooring or the blend therefore changes no result.
        Try
            ' Every name that starts with a dot refers to DLL_Zone_Ergebnisse. It supplies the
            ' inputs .Q_N, .V_HK_m_g_* and .Q_h_b_Anteil_* and receives every output.
            With DLL_Zone_Ergebnisse
                ' The use profile decides which zone profile and which building values are
                ' compared. A value other than Nutz or WE writes no results below.
                Select Case Nutzung
                    ' The Normal profile must pair with the Normal building values here, because
                    ' the second Select on Nutzung further down writes only Normal fields from
                    ' them.
                    Case VarNutzung.Nutz
                        v_i_Erzeuger = DLL_v_i_Erzeuger_Normal
                        v_f_h_Gebaeude = .V_HK_m_g_Normal
                    ' Mirrors the Nutz branch. The two branches differ only in which profile and
                    ' which building values they pick.
                    Case VarNutzung.WE
                        v_i_Erzeuger = DLL_v_i_Erzeuger_WE
                        v_f_h_Gebaeude = .V_HK_m_g_WE
                End Select

                ' Erzeuger_Zone = 0 replaces the profile chosen above with Tabelle_20_unbeheizt()
                ' for both Normal and WE.
                If DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Zone = 0 Then v_i_Erzeuger = Tabelle_20_unbeheizt()
                ' Any generator type other than 100 skips every calculation, so the profile chosen
                ' above then goes unused.
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ
                    Case 100 'Fernwärme
                        ' Each station type fixes the station value V_h_W and the weight a_F_1.
                        ' Station types outside 0 to 3 leave all three values at 0.
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Fernwaerme_Hausstation
                            ' Station type 0 gives its station value the largest weight, 0.6, so
                            ' its norm values move least with the building value. A change of 10
                            ' in a floored month moves the norm by only 4.
                            Case 0
                                V_h_W_v_i_Erzeuger = 105
                                a_F_1_Bedarfsermittlung = 0.6
                                ' Eta grows with the insulation class within each station type.
                                ' Classes outside 0 to 3 leave Eta at 0.
                                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Fernwaerme_Daemmklasse
                                    ' With Q_N 27 (cube root 3), class 1 instead of class 0 raises
                                    ' the factor from 10.5 to 12, and class 3 raises it to 14.7.
                                    Case 0
                                        Eta_ce_h_g_a_dKn = 3.5
                                    Case 1
                                        Eta_ce_h_g_a_dKn = 4
                                    Case 2
                                        Eta_ce_h_g_a_dKn = 4.4
                                    Case 3
                                        Eta_ce_h_g_a_dKn = 4.9
                                End Select
                            ' Under station type 1 the fixed part of every norm value is 0.4 * 150
                            ' = 60. A floored month of 50 adds 0.6 * 50 = 30, giving 90.
                            Case 1
                                V_h_W_v_i_Erzeuger = 150
                                a_F_1_Bedarfsermittlung = 0.4
                                ' Each class adds 0.4 to Eta under type 1. With Q_N 27 the factor
                                ' therefore rises from 9.3 at class 0 to 12.9 at class 3.
                                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Fernwaerme_Daemmklasse
                                    Case 0
                                        Eta_ce_h_g_a_dKn = 3.1
                                    Case 1
                                        Eta_ce_h_g_a_dKn = 3.5
                                    Case 2
                                        Eta_ce_h_g_a_dKn = 3.9
                                    Case 3
                                        Eta_ce_h_g_a_dKn = 4.3
                                End Select
                            ' Station type 2 weights both parts equally: 0.5 * 110 + 0.5 * 50 =
                            ' 80. The lowest possible norm value, for a month floored at 20, is 55
                            ' + 10 = 65.
                            Case 2
                                V_h_W_v_i_Erzeuger = 110
                                a_F_1_Bedarfsermittlung = 0.5
                                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Fernwaerme_Daemmklasse
                                    Case 0
                                        Eta_ce_h_g_a_dKn = 2.8
                                    Case 1
                                        Eta_ce_h_g_a_dKn = 3.2
                                    Case 2
                                        Eta_ce_h_g_a_dKn = 3.5
                                    Case 3
                                        Eta_ce_h_g_a_dKn = 3.9
                                End Select
                            ' Station type 3 has the largest station value: 0.4 * 180 + 0.6 * 50 =
                            ' 102. None of its months can fall below 72 + 12 = 84.
                            Case 3
                                V_h_W_v_i_Erzeuger = 180
                                a_F_1_Bedarfsermittlung = 0.4
                                ' At every insulation class, type 3 has the lowest Eta of the four
                                ' station types. At class 0, for example, it has 2.6 against 3.5,
                                ' 3.1 and 2.8.
                                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Fernwaerme_Daemmklasse
                                    Case 0
                                        Eta_ce_h_g_a_dKn = 2.6
                                    Case 1
                                        Eta_ce_h_g_a_dKn = 3
                                    Case 2
                                        Eta_ce_h_g_a_dKn = 3.3
                                    Case 3
                                        Eta_ce_h_g_a_dKn = 3.7
                                End Select
                        End Select
                        ' .Q_N is read once here and feeds only the factor. Another example: Q_N 8
                        ' has a cube root of 2, so Eta 3.1 gives a factor of 6.2.
                        Q_N_Zone = .Q_N
                        ' The loss factor scales with the cube root of Q_N, so doubling Q_N raises
                        ' it only by about 26 %. Example: Eta 4 and Q_N 27 give 4 * 3 = 12. An
                        ' unlisted station type or insulation class leaves Eta at 0, so every
                        ' monthly loss becomes 0.
                        Faktor_Q_h_g = Eta_ce_h_g_a_dKn * (Q_N_Zone) ^ (1 / 3)

                        ' Floors each month at 20 before the blend, so very low months all end up
                        ' with the same norm value.
                        a_F_Einsparung.Januar = Math.Max(v_f_h_Gebaeude.Januar, 20)
                        a_F_Einsparung.Februar = Math.Max(v_f_h_Gebaeude.Februar, 20)
                        a_F_Einsparung.Maerz = Math.Max(v_f_h_Gebaeude.Maerz, 20)
                        a_F_Einsparung.April = Math.Max(v_f_h_Gebaeude.April, 20)
                        a_F_Einsparung.Mai = Math.Max(v_f_h_Gebaeude.Mai, 20)
                        a_F_Einsparung.Juni = Math.Max(v_f_h_Gebaeude.Juni, 20)
                        a_F_Einsparung.Juli = Math.Max(v_f_h_Gebaeude.Juli, 20)
                        a_F_Einsparung.August = Math.Max(v_f_h_Gebaeude.August, 20)
                        a_F_Einsparung.September = Math.Max(v_f_h_Gebaeude.September, 20)
                        a_F_Einsparung.Oktober = Math.Max(v_f_h_Gebaeude.Oktober, 20)
                        a_F_Einsparung.November = Math.Max(v_f_h_Gebaeude.November, 20)
                        a_F_Einsparung.Dezember = Math.Max(v_f_h_Gebaeude.Dezember, 20)

                        ' Blends the fixed station value with the floored monthly value, weighted
                        ' by a_F_1. Example for station type 0: 0.6 * 105 + 0.4 * 50 = 83, and a
                        ' month below 20 counts as 20, giving 71.
                        v_i_f_h_g_Norm.Januar = a_F_1_Bedarfsermittlung * V_h_W_v_i_Erzeuger + (1 - a_F_1_Bedarfsermittlung) * a_F_Einsparung.Januar
                        ' Each month of the norm uses only its own floored value. For an unlisted
                        ' station type the norm values are still computed, but the zero factor
                        ' cancels them in the loss lines.
                        v_i_f_h_g_Norm.Februar = a_F_1_Bedarfsermittlung * V_h_W_v_i_Erzeuger + (1 - a_F_1_Bedarfsermittlung) * a_F_Einsparung.Februar
                        v_i_f_h_g_Norm.Maerz = a_F_1_Bedarfsermittlung * V_h_W_v_i_Erzeuger + (1 - a_F_1_Bedarfsermittlung) * a_F_Einsparung.Maerz
                        v_i_f_h_g_Norm.April = a_F_1_Bedarfsermittlung * V_h_W_v_i_Erzeuger + (1 - a_F_1_Bedarfsermittlung) * a_F_Einsparung.April
                        v_i_f_h_g_Norm.Mai = a_F_1_Bedarfsermittlung * V_h_W_v_i_Erzeuger + (1 - a_F_1_Bedarfsermittlung) * a_F_Einsparung.Mai
                        v_i_f_h_g_Norm.Juni = a_F_1_Bedarfsermittlung * V_h_W_v_i_Erzeuger + (1 - a_F_1_Bedarfsermittlung) * a_F_Einsparung.Juni
                        v_i_f_h_g_Norm.Juli = a_F_1_Bedarfsermittlung * V_h_W_v_i_Erzeuger + (1 - a_F_1_Bedarfsermittlung) * a_F_Einsparung.Juli
                        v_i_f_h_g_Norm.August = a_F_1_Bedarfsermittlung * V_h_W_v_i_Erzeuger + (1 - a_F_1_Bedarfsermittlung) * a_F_Einsparung.August
                        v_i_f_h_g_Norm.September = a_F_1_Bedarfsermittlung * V_h_W_v_i_Erzeuger + (1 - a_F_1_Bedarfsermittlung) * a_F_Einsparung.September
                        v_i_f_h_g_Norm.Oktober = a_F_1_Bedarfsermittlung * V_h_W_v_i_Erzeuger + (1 - a_F_1_Bedarfsermittlung) * a_F_Einsparung.Oktober
                        v_i_f_h_g_Norm.November = a_F_1_Bedarfsermittlung * V_h_W_v_i_Erzeuger + (1 - a_F_1_Bedarfsermittlung) * a_F_Einsparung.November
                        v_i_f_h_g_Norm.Dezember = a_F_1_Bedarfsermittlung * V_h_W_v_i_Erzeuger + (1 - a_F_1_Bedarfsermittlung) * a_F_Einsparung.Dezember

                        ' This second Select on Nutzung keeps the Normal and WE results apart. A
                        ' call writes only the fields of its own profile, so filling both sets
                        ' takes one call per profile.
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                ' Monthly loss = factor * (norm value - zone value) * days / 365.
                                ' Example: factor 12, norm 83, zone value 60, 31 days gives 12 *
                                ' 23 * 31 / 365 ≈ 23.4. Nothing clamps the difference, so a zone
                                ' value above the norm value yields a negative loss.
                                .Q_h_g_Normal.Januar = Faktor_Q_h_g * (v_i_f_h_g_Norm.Januar - v_i_Erzeuger.Januar) * Konstante.Anzahl_Tage.Januar / 365
                                ' The day count from Konstante.Anzahl_Tage sets each month's share
                                ' of the year. With factor 12 and a difference of 23, a 28-day
                                ' February gives about 21.2 against 23.4 for a 31-day January. If
                                ' the difference were the same all year, the twelve months would
                                ' sum to factor * difference * total days / 365.
                                .Q_h_g_Normal.Februar = Faktor_Q_h_g * (v_i_f_h_g_Norm.Februar - v_i_Erzeuger.Februar) * Konstante.Anzahl_Tage.Februar / 365
                                .Q_h_g_Normal.Maerz = Faktor_Q_h_g * (v_i_f_h_g_Norm.Maerz - v_i_Erzeuger.Maerz) * Konstante.Anzahl_Tage.Maerz / 365
                                .Q_h_g_Normal.April = Faktor_Q_h_g * (v_i_f_h_g_Norm.April - v_i_Erzeuger.April) * Konstante.Anzahl_Tage.April / 365
                                .Q_h_g_Normal.Mai = Faktor_Q_h_g * (v_i_f_h_g_Norm.Mai - v_i_Erzeuger.Mai) * Konstante.Anzahl_Tage.Mai / 365
                                .Q_h_g_Normal.Juni = Faktor_Q_h_g * (v_i_f_h_g_Norm.Juni - v_i_Erzeuger.Juni) * Konstante.Anzahl_Tage.Juni / 365
                                .Q_h_g_Normal.Juli = Faktor_Q_h_g * (v_i_f_h_g_Norm.Juli - v_i_Erzeuger.Juli) * Konstante.Anzahl_Tage.Juli / 365
                                .Q_h_g_Normal.August = Faktor_Q_h_g * (v_i_f_h_g_Norm.August - v_i_Erzeuger.August) * Konstante.Anzahl_Tage.August / 365
                                .Q_h_g_Normal.September = Faktor_Q_h_g * (v_i_f_h_g_Norm.September - v_i_Erzeuger.September) * Konstante.Anzahl_Tage.September / 365
                                .Q_h_g_Normal.Oktober = Faktor_Q_h_g * (v_i_f_h_g_Norm.Oktober - v_i_Erzeuger.Oktober) * Konstante.Anzahl_Tage.Oktober / 365
                                .Q_h_g_Normal.November = Faktor_Q_h_g * (v_i_f_h_g_Norm.November - v_i_Erzeuger.November) * Konstante.Anzahl_Tage.November / 365
                                .Q_h_g_Normal.Dezember = Faktor_Q_h_g * (v_i_f_h_g_Norm.Dezember - v_i_Erzeuger.Dezember) * Konstante.Anzahl_Tage.Dezember / 365

                                ' With values 0 or 2, months whose Q_h_b_Anteil_Normal is at most
                                ' 1 get no loss. With value 1, the loss stays in every month. Any
                                ' other value also keeps all losses.
                                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).gleicher_Erzeuger_wie_Trinkwarmwasser
                                    ' The zeroing must follow the loss lines because it overwrites
                                    ' them. A share of exactly 1 already zeroes the month, while
                                    ' 1.01 keeps it. This method only reads Q_h_b_Anteil_Normal,
                                    ' so its values come from earlier work on DLL_Zone_Ergebnisse.
                                    Case 0, 2
                                        If .Q_h_b_Anteil_Normal.Januar <= 1 Then .Q_h_g_Normal.Januar = 0
                                        If .Q_h_b_Anteil_Normal.Februar <= 1 Then .Q_h_g_Normal.Februar = 0
                                        If .Q_h_b_Anteil_Normal.Maerz <= 1 Then .Q_h_g_Normal.Maerz = 0
                                        If .Q_h_b_Anteil_Normal.April <= 1 Then .Q_h_g_Normal.April = 0
                                        If .Q_h_b_Anteil_Normal.Mai <= 1 Then .Q_h_g_Normal.Mai = 0
                                        If .Q_h_b_Anteil_Normal.Juni <= 1 Then .Q_h_g_Normal.Juni = 0
                                        If .Q_h_b_Anteil_Normal.Juli <= 1 Then .Q_h_g_Normal.Juli = 0
                                        If .Q_h_b_Anteil_Normal.August <= 1 Then .Q_h_g_Normal.August = 0
                                        If .Q_h_b_Anteil_Normal.September <= 1 Then .Q_h_g_Normal.September = 0
                                        If .Q_h_b_Anteil_Normal.Oktober <= 1 Then .Q_h_g_Normal.Oktober = 0
                                        If .Q_h_b_Anteil_Normal.November <= 1 Then .Q_h_g_Normal.November = 0
                                        If .Q_h_b_Anteil_Normal.Dezember <= 1 Then .Q_h_g_Normal.Dezember = 0
                                    Case 1
                                End Select
                            Case VarNutzung.WE
                                ' Repeats the Normal formula with the factor, norm values and zone
                                ' profile picked for WE. Only the target field differs, so a
                                ' change to the formula has to be made in both blocks.
                                .Q_h_g_WE.Januar = Faktor_Q_h_g * (v_i_f_h_g_Norm.Januar - v_i_Erzeuger.Januar) * Konstante.Anzahl_Tage.Januar / 365
                                .Q_h_g_WE.Februar = Faktor_Q_h_g * (v_i_f_h_g_Norm.Februar - v_i_Erzeuger.Februar) * Konstante.Anzahl_Tage.Februar / 365
                                .Q_h_g_WE.Maerz = Faktor_Q_h_g * (v_i_f_h_g_Norm.Maerz - v_i_Erzeuger.Maerz) * Konstante.Anzahl_Tage.Maerz / 365
                                .Q_h_g_WE.April = Faktor_Q_h_g * (v_i_f_h_g_Norm.April - v_i_Erzeuger.April) * Konstante.Anzahl_Tage.April / 365
                                .Q_h_g_WE.Mai = Faktor_Q_h_g * (v_i_f_h_g_Norm.Mai - v_i_Erzeuger.Mai) * Konstante.Anzahl_Tage.Mai / 365
                                .Q_h_g_WE.Juni = Faktor_Q_h_g * (v_i_f_h_g_Norm.Juni - v_i_Erzeuger.Juni) * Konstante.Anzahl_Tage.Juni / 365
                                .Q_h_g_WE.Juli = Faktor_Q_h_g * (v_i_f_h_g_Norm.Juli - v_i_Erzeuger.Juli) * Konstante.Anzahl_Tage.Juli / 365
                                .Q_h_g_WE.August = Faktor_Q_h_g * (v_i_f_h_g_Norm.August - v_i_Erzeuger.August) * Konstante.Anzahl_Tage.August / 365
                                .Q_h_g_WE.September = Faktor_Q_h_g * (v_i_f_h_g_Norm.September - v_i_Erzeuger.September) * Konstante.Anzahl_Tage.September / 365
                                .Q_h_g_WE.Oktober = Faktor_Q_h_g * (v_i_f_h_g_Norm.Oktober - v_i_Erzeuger.Oktober) * Konstante.Anzahl_Tage.Oktober / 365
                                .Q_h_g_WE.November = Faktor_Q_h_g * (v_i_f_h_g_Norm.November - v_i_Erzeuger.November) * Konstante.Anzahl_Tage.November / 365
                                .Q_h_g_WE.Dezember = Faktor_Q_h_g * (v_i_f_h_g_Norm.Dezember - v_i_Erzeuger.Dezember) * Konstante.Anzahl_Tage.Dezember / 365

                                ' Same zeroing rule as for normal use, driven by Q_h_b_Anteil_WE.
                                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).gleicher_Erzeuger_wie_Trinkwarmwasser
                                    Case 0, 2
                                        ' WE months zeroed here stay 0 when the transfer-station
                                        ' step below copies them into Q_h_g_l_WE.
                                        If .Q_h_b_Anteil_WE.Januar <= 1 Then .Q_h_g_WE.Januar = 0
                                        If .Q_h_b_Anteil_WE.Februar <= 1 Then .Q_h_g_WE.Februar = 0
                                        If .Q_h_b_Anteil_WE.Maerz <= 1 Then .Q_h_g_WE.Maerz = 0
                                        If .Q_h_b_Anteil_WE.April <= 1 Then .Q_h_g_WE.April = 0
                                        If .Q_h_b_Anteil_WE.Mai <= 1 Then .Q_h_g_WE.Mai = 0
                                        If .Q_h_b_Anteil_WE.Juni <= 1 Then .Q_h_g_WE.Juni = 0
                                        If .Q_h_b_Anteil_WE.Juli <= 1 Then .Q_h_g_WE.Juli = 0
                                        If .Q_h_b_Anteil_WE.August <= 1 Then .Q_h_g_WE.August = 0
                                        If .Q_h_b_Anteil_WE.September <= 1 Then .Q_h_g_WE.September = 0
                                        If .Q_h_b_Anteil_WE.Oktober <= 1 Then .Q_h_g_WE.Oktober = 0
                                        If .Q_h_b_Anteil_WE.November <= 1 Then .Q_h_g_WE.November = 0
                                        If .Q_h_b_Anteil_WE.Dezember <= 1 Then .Q_h_g_WE.Dezember = 0
                                    Case 1
                                End Select
                        End Select

                        ' Value 0 stores Nullnummer(10) and value 1 stores Nullnummer(0) as
                        ' auxiliary energy. Any other value leaves the previous aux result in
                        ' place.
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Fernwaerme_Vorlauftemperaturregelung
                            ' Auxiliary energy depends only on
                            ' Erzeuger_Fernwaerme_Vorlauftemperaturregelung and the profile, not
                            ' on Q_N, Eta or the losses. It is therefore written even when an
                            ' unlisted station type left every loss at 0.
                            Case 0
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        ' Nullnummer is called with 10 here and with 0 in the next
                                        ' case. Its result replaces the profile's whole aux record
                                        ' at once, not single months.
                                        .Q_h_g_aux_Normal = Nullnummer(10)
                                    Case VarNutzung.WE
                                        .Q_h_g_aux_WE = Nullnummer(10)
                                End Select
                            Case 1
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        .Q_h_g_aux_Normal = Nullnummer(0)
                                    Case VarNutzung.WE
                                        .Q_h_g_aux_WE = Nullnummer(0)
                                End Select
                        End Select

                        ' Must run after the Q_h_g block because value 0 takes over the losses
                        ' just computed. Value 1 stores Nullnummer(0). Any other value leaves the
                        ' earlier Q_h_g_l result in place.
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Fernwaerme_Hausuebergabestation
                            ' Value 0 passes the generator losses on as Q_h_g_l unchanged. That
                            ' includes months zeroed by the share rule and any negative months.
                            Case 0
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        .Q_h_g_l_Normal = .Q_h_g_Normal
                                    Case VarNutzung.WE
                                        .Q_h_g_l_WE = .Q_h_g_WE
                                End Select
                            ' Value 1 clears Q_h_g_l, while Q_h_g itself keeps the losses computed
                            ' above.
                            Case 1
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        .Q_h_g_l_Normal = Nullnummer(0)
                                    Case VarNutzung.WE
                                        .Q_h_g_l_WE = Nullnummer(0)
                                End Select
                        End Select
                End Select
            End With
        Catch Ex As Exception

        End Try
    End Sub


End Class
