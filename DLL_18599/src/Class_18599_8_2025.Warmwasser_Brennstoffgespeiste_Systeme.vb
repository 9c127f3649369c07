Imports System.Math
Partial Public Class Class_18599_8_2025

    ''' <summary>
    ''' Works out, for one zone and the use given by Nutzung, the monthly hot-water demand after
    ''' solar gains, daily full-load hours, generator output Q_w_g, generator loss Q_w_g_l and
    ''' auxiliary energy Q_w_g_aux, all written into DLL_Zone_Ergebnisse. Only the _Normal or
    ''' only the _WE result fields are written in one call, so each use needs its own call. Q_N,
    ''' the generator's heat output, is read from the results and must be greater than 0 for
    ''' every formula below to stay finite.
    ''' </summary>
    Public Sub Berechnung_Warmwasser_Brennstoffgespeiste_Systeme(ByVal Nutzung As VarNutzung)

        ' Bilanzanteil is read only after the first Select. Every later reader divides it by 365
        ' before multiplying by the month's day count, so the factor 365 set here cancels out. A
        ' share of 1 gives 365 and makes the active days equal to the calendar days, for example
        ' 31 in January.
        Dim Bilanzanteil As Single

        ' NutzungsdauerEnergieerzeugung is one number for the whole year. In the local Q_w_g_l and
        ' in Q_w_g_l_Normal/WE, the standby hours per day are NutzungsdauerEnergieerzeugung minus
        ' t_w_Pn_day, so they change from month to month only through the full-load hours.
        ' Example: 10 usage hours with 0.806 full-load hours leave 9.194 standby hours.
        Dim NutzungsdauerEnergieerzeugung, Fkorr_ha As Single
        ' Kesselverluste is the only month-dependent input to Q_w_ls. If all twelve of its values
        ' were equal, Q_w_ls, Q_W_w_ref and the per-day local loss would be the same number in
        ' every month. Only the demand-driven full-load hours would still vary.
        Dim Kesselverluste As DLL_Structure.Class_Structure.VarErgebnisse
        ' As locals, these coefficients start at 0 on every call. The generator-type Select below
        ' is the only place that assigns them, and every loss, output and auxiliary formula after
        ' it reads them unchanged. Q_N enters with exponents ak and dk, as a logarithm multiplied
        ' by C_w, and raised to t_min_w for the Q_min term.
        Dim B_w, C_w, D_w, ak, bk, ck, dk, Q_max, Q_min, t_min_w As Single
        Dim WarmwasserSpeicherung, Zirkulation As Boolean
        ' Korrekturfaktor_A_f_flow is True only for types 5, 6, 30, 31 and 32. A_speicher_Korr is
        ' True only for types 8, 27, 28 and 29. Every other listed type sets both to False.
        Dim Korrekturfaktor_A_f_flow As Boolean, A_speicher_Korr As Boolean

        Dim Bezugsflaeche As Single

        ' Despite the _Normal suffix, these values do not depend on Nutzung. The WE branches below
        ' divide by the same Deltat_w_l_Normal and use the same Kv1_w_l_Normal and
        ' Deltat_w_g_Normal. Tges_Komfort and Tges_normal are fixed at 50 and 40 on each call.
        Dim Verteilung_z_Normal, Verteilung_aus_z_Normal, Tges_Komfort, Tges_normal, theta_w_L_Normal, Deltat_w_l_Normal, Kv1_w_l_Normal, Deltat_w_g_Normal As Single
        ' Betriebstage is set from the use's own monthly table only after all t_w_Pn_day values
        ' exist. It is then subtracted from day counts in Q_w_g, in Q_w_g_l_Normal/WE and in
        ' Q_w_g_aux_Normal/WE.
        Dim Betriebstage As DLL_Structure.Class_Structure.VarErgebnisse
        ' This local Q_w_g_l is a per-day standby loss used only inside Q_w_g. It is a different
        ' quantity from the result fields .Q_w_g_l_Normal and .Q_w_g_l_WE, which hold the monthly
        ' generator loss and are built from Q_W_w_ref instead.
        Dim Q_w_g_l As DLL_Structure.Class_Structure.VarErgebnisse
        ' Q_w_ls holds the monthly standby coefficient. Q_W_GEN_Heizung_WW holds a per-day
        ' full-load value that is the same in all twelve months. Neither is written to
        ' DLL_Zone_Ergebnisse, so their effect outlives the call only through Q_w_g and
        ' Q_w_g_l_Normal/WE.
        Dim Q_w_ls, Q_W_GEN_Heizung_WW As DLL_Structure.Class_Structure.VarErgebnisse
        ' Q_W_w_ref is Referenzfaktor times Q_w_ls for each month. Only the Q_w_g_l_Normal and
        ' Q_w_g_l_WE formulas read it; Q_w_g and Q_w_g_aux do not.
        Dim Q_W_w_ref As DLL_Structure.Class_Structure.VarErgebnisse

        ' theta_w_a_Norm_WW only sets the bracket (50 - theta_w_a_Norm_WW) that scales the K value
        ' in theta_w_a. Nothing else in the method reads it.
        Dim theta_w_a_Norm_WW As Single
        ' Waermeueberg_Regelung multiplies only the standby part of Q_w_g_aux_Normal/WE, and
        ' Referenzfaktor enters only Q_W_w_ref. Neither one touches Q_w_g.
        Dim Waermeueberg_Regelung, Referenzfaktor As Single
        ' theta_w_a is a divisor twice: in Q_W_GEN_Heizung_WW and in the local Q_w_g_l.
        ' Circulation code 1 combined with an unlisted generator type gives Deltat_w_l_Normal 0
        ' and a zero bracket, so theta_w_a is 0 and Q_W_GEN_Heizung_WW divides by 0.
        Dim theta_w_a As Single
        ' Primaerenergiefaktor holds the table's Faktor_fHS_HI for the energy carrier. It appears
        ' twice on the way to Q_w_g: as the minuend in Q_W_GEN_Heizung_WW and as the last factor
        ' of the local Q_w_g_l.
        Dim Primaerenergiefaktor As Single

        ' An exception at any step skips every step after it, for example an index outside
        ' DLL_Zone.Warmwasser or outside Konstante.Primaerenergiefaktor. The result fields of
        ' those later steps then keep the values they had before this call.
        Try

            ' Every member written with a leading dot in this block belongs to
            ' DLL_Zone_Ergebnisse, including Q_N, which is read here and never changed by this
            ' method.
            With DLL_Zone_Ergebnisse

                Bezugsflaeche = DLL_Zone.Nettoflaeche
                If DLL_Zone.RichtwerteWW_Bezugsflaeche_Aktiv = True Then
                    Bezugsflaeche = DLL_Zone.RichtwerteWW_Bezugsflaeche
                End If

                ' A Nutzung value other than Nutz or WE matches no branch here or in the later
                ' Selects on Nutzung, so Bilanzanteil stays 0 and no result field is written.
                Select Case Nutzung

                    ' Bilanzanteil holds the use's share of the year in days. Example: a share
                    ' of 0.6 gives 219 days. Later formulas divide it by 365 again and
                    ' multiply by the month's days, so January then counts 0.6 * 31 = 18.6
                    ' active days.
                    Case VarNutzung.Nutz

                        'Bilanzanteil der Zone oder Gruppe auf das Jahr 
                        Bilanzanteil = 365 * DLL_Zone.Bilanzanteil_Normal 'Normale Betriebsdauer
                        ' This value enters the formulas below as hours per day, from which
                        ' the daily full-load hours are subtracted to give standby hours.
                        NutzungsdauerEnergieerzeugung = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)
                        ' The monthly values of Kesselverluste are subtracted from
                        ' theta_w_L_Normal in Q_w_ls, so their scale must match that
                        ' temperature.
                        Kesselverluste = DLL_v_i_Erzeuger_Normal
                        Fkorr_ha = DLL_Zone.Bilanzanteil_Normal

                    Case VarNutzung.WE

                        'Wohnungen
                        'Bilanzanteil der Zone oder Gruppe auf das Jahr 
                        Bilanzanteil = 365 * DLL_Zone.Bilanzanteil_WE
                        ' The residential profile's daily window goes into the same helper as in
                        ' the normal case. The two uses can therefore have different standby hours
                        ' per day even when their demand is identical.
                        NutzungsdauerEnergieerzeugung = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)
                        ' The residential monthly values reach Q_w_ls, and through it both
                        ' Q_W_w_ref and the local standby loss used in Q_w_g_WE.
                        Kesselverluste = DLL_v_i_Erzeuger_WE
                        Fkorr_ha = DLL_Zone.Bilanzanteil_WE

                End Select

                ' This check must follow the use-specific assignment so that it wins. With
                ' Erzeuger_Zone exactly 0, Tabelle_9_unbeheizt replaces the monthly values
                ' from DLL_v_i_Erzeuger_Normal or DLL_v_i_Erzeuger_WE.
                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Zone = 0 Then
                    ' With Erzeuger_Zone 0, the later Erzeuger_Zone > 0 test fails, so
                    ' Q_w_g_l_Normal or Q_w_g_l_WE is replaced by Nullnummer(0). The table's
                    ' values then reach the results only through Q_w_ls and the local standby loss
                    ' inside Q_w_g.
                    Kesselverluste = Tabelle_9_unbeheizt()
                End If

                ' This Select fills the demand after solar gains. Every later monthly formula
                ' reads these clamped values, so it must run before the full-load hours are worked
                ' out.
                Select Case Nutzung

                    ' Demand after solar gains is worked out month by month. Only this output
                    ' gets its Jahr value in this method. Q_w_g, Q_w_g_l and Q_w_g_aux get
                    ' monthly values only.
                    Case VarNutzung.Nutz

                        'Wärmebedarf mit Abzug von Solar, siehe DIN V 18599-8:2011-12, Absatz 7.3
                        .Q_w_outg_mit_Solarabzug_Normal.Januar = .Q_w_outg_ohne_Solarabzug_Normal.Januar - .Q_w_sol_Normal.Januar
                        ' Each month subtracts only its own solar gain. This method reads
                        ' .Q_w_outg_ohne_Solarabzug_Normal and .Q_w_sol_Normal but never writes
                        ' them, so they must be filled before it is called.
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
                        ' The clamps run before the Jahr line, so the Jahr value is built from
                        ' months that are already floored at 0, and a month with surplus solar
                        ' gain cannot lower it.
                        .Q_w_outg_mit_Solarabzug_Normal.Dezember = .Q_w_outg_ohne_Solarabzug_Normal.Dezember - .Q_w_sol_Normal.Dezember

                        'Falls Wärmebedarf negativ setze ihn Null
                        If .Q_w_outg_mit_Solarabzug_Normal.Januar < 0 Then
                            ' Without the clamp, a month where solar gains exceed demand would
                            ' give negative full-load hours. With it, such a month counts as
                            ' having no demand in the "> 0" checks for Q_w_g and Q_w_g_l.
                            ' Example: 300 demand with 350 solar gives -50, stored as 0.
                            .Q_w_outg_mit_Solarabzug_Normal.Januar = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_Normal.Februar < 0 Then
                            .Q_w_outg_mit_Solarabzug_Normal.Februar = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_Normal.Maerz < 0 Then
                            .Q_w_outg_mit_Solarabzug_Normal.Maerz = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_Normal.April < 0 Then
                            .Q_w_outg_mit_Solarabzug_Normal.April = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_Normal.Mai < 0 Then
                            .Q_w_outg_mit_Solarabzug_Normal.Mai = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_Normal.Juni < 0 Then
                            .Q_w_outg_mit_Solarabzug_Normal.Juni = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_Normal.Juli < 0 Then
                            .Q_w_outg_mit_Solarabzug_Normal.Juli = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_Normal.August < 0 Then
                            .Q_w_outg_mit_Solarabzug_Normal.August = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_Normal.September < 0 Then
                            .Q_w_outg_mit_Solarabzug_Normal.September = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_Normal.Oktober < 0 Then
                            .Q_w_outg_mit_Solarabzug_Normal.Oktober = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_Normal.November < 0 Then
                            .Q_w_outg_mit_Solarabzug_Normal.November = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_Normal.Dezember < 0 Then
                            .Q_w_outg_mit_Solarabzug_Normal.Dezember = 0
                        End If

                        'Jahreswert aus zugehörigen Monatswerten berechnen
                        .Q_w_outg_mit_Solarabzug_Normal.Jahr = Jahressumme(.Q_w_outg_mit_Solarabzug_Normal)

                    ' This is the same solar deduction and clamp for residential use, writing
                    ' only the _WE fields and leaving the _Normal ones as they were.
                    Case VarNutzung.WE

                        'Wärmebedarf mit Abzug von Solar, siehe DIN V 18599-8:2011-12, Absatz 7.3
                        .Q_w_outg_mit_Solarabzug_WE.Januar = .Q_w_outg_ohne_Solarabzug_WE.Januar - .Q_w_sol_WE.Januar
                        ' As in the normal branch, .Q_w_outg_ohne_Solarabzug_WE and .Q_w_sol_WE
                        ' are only read here and must already hold this zone's monthly values.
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

                        'Falls Wärmebedarf negativ setze ihn Null
                        If .Q_w_outg_mit_Solarabzug_WE.Januar < 0 Then
                            ' With a nonzero divisor, a month clamped to 0 gets 0 full-load hours
                            ' and 0 in Q_w_g_WE and Q_w_g_l_WE. Q_w_g_aux_WE has no demand check,
                            ' so it still receives Waermeueberg_Regelung * 24 * (calendar days -
                            ' Betriebstage) whenever that difference is positive. Example: 0.015 *
                            ' 24 * 16 = 5.76.
                            .Q_w_outg_mit_Solarabzug_WE.Januar = 0
                        End If

                        If .Q_w_outg_mit_Solarabzug_WE.Februar < 0 Then
                            .Q_w_outg_mit_Solarabzug_WE.Februar = 0
                        End If

                        If .Q_w_outg_mit_Solarabzug_WE.Maerz < 0 Then
                            .Q_w_outg_mit_Solarabzug_WE.Maerz = 0
                        End If

                        If .Q_w_outg_mit_Solarabzug_WE.April < 0 Then
                            .Q_w_outg_mit_Solarabzug_WE.April = 0
                        End If

                        If .Q_w_outg_mit_Solarabzug_WE.Mai < 0 Then
                            .Q_w_outg_mit_Solarabzug_WE.Mai = 0
                        End If

                        If .Q_w_outg_mit_Solarabzug_WE.Juni < 0 Then
                            .Q_w_outg_mit_Solarabzug_WE.Juni = 0
                        End If

                        If .Q_w_outg_mit_Solarabzug_WE.Juli < 0 Then
                            .Q_w_outg_mit_Solarabzug_WE.Juli = 0
                        End If

                        If .Q_w_outg_mit_Solarabzug_WE.August < 0 Then
                            .Q_w_outg_mit_Solarabzug_WE.August = 0
                        End If

                        If .Q_w_outg_mit_Solarabzug_WE.September < 0 Then
                            .Q_w_outg_mit_Solarabzug_WE.September = 0
                        End If

                        If .Q_w_outg_mit_Solarabzug_WE.Oktober < 0 Then
                            .Q_w_outg_mit_Solarabzug_WE.Oktober = 0
                        End If

                        If .Q_w_outg_mit_Solarabzug_WE.November < 0 Then
                            .Q_w_outg_mit_Solarabzug_WE.November = 0
                        End If

                        If .Q_w_outg_mit_Solarabzug_WE.Dezember < 0 Then
                            .Q_w_outg_mit_Solarabzug_WE.Dezember = 0
                        End If


                        'Jahreswert aus zugehörigen Monatswerten berechnen
                        .Q_w_outg_mit_Solarabzug_WE.Jahr = Jahressumme(.Q_w_outg_mit_Solarabzug_WE)

                End Select

                ' This Select picks the coefficient set for the generator type. B_w and C_w
                ' give Deltat_w_l_Normal = (B_w + C_w * Log10(Q_N)) / 100. D_w and ak give
                ' Kv1_w_l_Normal = D_w * Q_N ^ ak / 100. bk, ck and dk give Deltat_w_g_Normal
                ' = (bk + ck * Q_N ^ dk) / 1000. Example for type 1 with Q_N 20:
                ' Deltat_w_g_Normal = (0 + 45 * 20 ^ 0.48) / 1000 = 45 * 4.212 / 1000 =
                ' 0.1895. Q_max, Q_min and t_min_w feed Waermeueberg_Regelung.
                ' Korrekturfaktor_A_f_flow picks Referenzfaktor, and A_speicher_Korr allows
                ' the electric-control override. A type number not listed here leaves every
                ' coefficient at 0 and every flag at False, so Deltat_w_l_Normal and
                ' Kv1_w_l_Normal both come out as 0.
                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ


                    ' With Q_min 0, the Q_N term of Waermeueberg_Regelung vanishes, so t_min_w has
                    ' no effect for this type or for any type with Q_min 0. Only types 20 to 26
                    ' set Q_min above 0.
                    Case 1 'Stand.Kessel (Auslegungstemperatur> 90 °C)

                        ' At Q_N 10, where Log10 gives 1, Deltat_w_l_Normal for this type is (89 +
                        ' 1 * 1) / 100 = 0.90. Doubling Q_N to 20 only raises it to 0.903, because
                        ' C_w multiplies a logarithm.
                        B_w = 89
                        C_w = 1
                        D_w = 7
                        ak = -0.37
                        bk = 0
                        ck = 45
                        dk = 0.48
                        Q_max = 15
                        Q_min = 0
                        t_min_w = 0
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = False
                        A_speicher_Korr = False


                    ' Case 2 differs from case 1 only in B_w, 91 instead of 89. Its
                    ' Deltat_w_l_Normal is therefore 0.02 higher at every Q_N, for example 0.923
                    ' at Q_N 20.
                    Case (2) 'Stand.Kessel (Auslegungstemperatur< 90 °C)

                        B_w = 91
                        C_w = 1
                        D_w = 7
                        ak = -0.37
                        bk = 0
                        ck = 45
                        dk = 0.48
                        Q_max = 15

                        Q_min = 0
                        t_min_w = 0
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = False
                        A_speicher_Korr = False

                    ' Compared with case 2, this type raises B_w to 92 and lowers the standby
                    ' coefficient. D_w 4 with ak -0.4 gives Kv1_w_l_Normal at Q_N 20 of 4 * 0.3017
                    ' / 100 = 0.01207, about half of type 1's 0.02311.
                    Case (3) 'NT-Kessel ab 1978'

                        B_w = 92
                        C_w = 1
                        D_w = 4
                        ak = -0.4
                        bk = 0
                        ck = 45
                        dk = 0.48
                        Q_max = 15

                        Q_min = 0
                        t_min_w = 0
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = False
                        A_speicher_Korr = False

                    ' Case 4 repeats case 3 except for B_w 94, which gives Deltat_w_l_Normal 0.953
                    ' at Q_N 20 instead of 0.933. A higher Deltat_w_l_Normal lowers
                    ' Q_w_g_l_Normal/WE, where it is the divisor.
                    Case (4) 'NT-Kessel ab 1995'

                        B_w = 94
                        C_w = 1
                        D_w = 4
                        ak = -0.4
                        bk = 0
                        ck = 45
                        dk = 0.48
                        Q_max = 15

                        Q_min = 0
                        t_min_w = 0
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = False
                        A_speicher_Korr = False

                    ' bk 40, ck 0.35 and dk 1 make Deltat_w_g_Normal linear in Q_N: at Q_N 20 it
                    ' is (40 + 0.35 * 20) / 1000 = 0.047. Korrekturfaktor_A_f_flow True switches
                    ' Referenzfaktor to 0.5. At Q_N 20, Deltat_w_l_Normal is (85.5 + 1.5 * 1.301)
                    ' / 100 = 0.8745 and Kv1_w_l_Normal is 6 * 0.3834 / 100 = 0.0230.
                    Case (5)

                        B_w = 85.5
                        C_w = 1.5
                        D_w = 6
                        ak = -0.32
                        bk = 40
                        ck = 0.35
                        dk = 1
                        Q_max = 15

                        Q_min = 0
                        t_min_w = 0
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = True
                        A_speicher_Korr = False

                    ' Case 6 keeps case 5's auxiliary coefficients and flag but sets B_w 88.5, D_w
                    ' 4.5 and ak -0.4. At Q_N 20, Deltat_w_l_Normal is 0.9045 and Kv1_w_l_Normal
                    ' is 4.5 * 0.3017 / 100 = 0.01358.
                    Case (6)

                        B_w = 88.5
                        C_w = 1.5
                        D_w = 4.5
                        ak = -0.4
                        bk = 40
                        ck = 0.35
                        dk = 1
                        Q_max = 15

                        Q_min = 0
                        t_min_w = 0
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = True
                        A_speicher_Korr = False

                    ' With B_w 84 and C_w 1.5, Deltat_w_l_Normal at Q_N 20 is (84 + 1.95) / 100 =
                    ' 0.8595, the lowest among types 1 to 12. Kv1_w_l_Normal equals type 1's
                    ' 0.02311 because D_w and ak match.
                    Case (7) 'Niedertemperaturkessel ‚prev‘: 1981 < BJ < 1995'

                        B_w = 84
                        C_w = 1.5
                        D_w = 7
                        ak = -0.37
                        bk = 0
                        ck = 45
                        dk = 0.48
                        Q_max = 15

                        Q_min = 0
                        t_min_w = 0
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = False
                        A_speicher_Korr = False


                    ' When Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung is True,
                    ' A_speicher_Korr makes Waermeueberg_Regelung 0. Q_w_g_aux then keeps only
                    ' Deltat_w_g_Normal * full-load hours * active days, while Q_w_g and
                    ' Q_w_g_l_Normal/WE stay unchanged.
                    Case (8) 'Niedertemperaturkessel ‚prev‘:  BJ  ca.1995'

                        B_w = 86
                        C_w = 1.5
                        D_w = 7
                        ak = -0.37
                        bk = 0
                        ck = 45
                        dk = 0.48
                        Q_max = 15

                        Q_min = 0
                        t_min_w = 0
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = False
                        A_speicher_Korr = True

                    ' At Q_N 20 this set gives Deltat_w_l_Normal (88.5 + 1.95) / 100 = 0.9045 and
                    ' Kv1_w_l_Normal 4.25 * 0.3017 / 100 = 0.01282.
                    Case (9) '  1981 < BJ < 1995'

                        B_w = 88.5
                        C_w = 1.5
                        D_w = 4.25
                        ak = -0.4
                        bk = 0
                        ck = 45
                        dk = 0.48
                        Q_max = 15

                        Q_min = 0
                        t_min_w = 0
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = False
                        A_speicher_Korr = False

                    ' At Q_N 20 this set gives Deltat_w_l_Normal 0.8795 and Kv1_w_l_Normal
                    ' 0.02311, the same standby coefficient as type 1, because D_w and ak match.
                    Case (10) ' alter Standardkessel prev: BJ ca.1995'

                        B_w = 86
                        C_w = 1.5
                        D_w = 7
                        ak = -0.37
                        bk = 0
                        ck = 45
                        dk = 0.48
                        Q_max = 15

                        Q_min = 0
                        t_min_w = 0
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = False
                        A_speicher_Korr = False
                    ' Cases 10 and 11 set identical values. Case 8 matches them except that
                    ' A_speicher_Korr is True.
                    Case (11) ' neuerer Standardkessel prev: BJ ca.1995'

                        B_w = 86
                        C_w = 1.5
                        D_w = 7
                        ak = -0.37
                        bk = 0
                        ck = 45
                        dk = 0.48
                        Q_max = 15

                        Q_min = 0
                        t_min_w = 0
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = False
                        A_speicher_Korr = False

                    ' Case 12 sets the same values as case 9, so a change to either one must be
                    ' repeated in the other to keep them equal.
                    Case (12) '1981 < BJ < 1995'
                        B_w = 88.5
                        C_w = 1.5
                        D_w = 4.25
                        ak = -0.4
                        bk = 0
                        ck = 45
                        dk = 0.48
                        Q_max = 15

                        Q_min = 0
                        t_min_w = 0
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = False
                        A_speicher_Korr = False

                    ' ak 0 turns Q_N ^ ak into 1 for any Q_N above 0. Kv1_w_l_Normal is therefore
                    ' fixed at 2.2 / 100 = 0.022 and does not scale with generator size.
                    Case (13) 'konventioneller Kombi'
                        B_w = 86
                        C_w = 1.5
                        D_w = 2.2
                        ak = 0
                        bk = 0
                        ck = 45
                        dk = 0.48
                        Q_max = 15

                        Q_min = 0
                        t_min_w = 0
                        WarmwasserSpeicherung = True
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = False
                        A_speicher_Korr = False

                    ' Same as case 13 apart from D_w 1.2, which fixes Kv1_w_l_Normal at 0.012 for
                    ' any positive Q_N. Q_w_ls and Q_W_w_ref are therefore 1.2 / 2.2 of case 13's
                    ' values in every month.
                    Case (14) 'Brennwert-Kombi (DIN 4702-8)'
                        B_w = 86
                        C_w = 1.5
                        D_w = 1.2
                        ak = 0
                        bk = 0
                        ck = 45
                        dk = 0.48
                        Q_max = 15


                        Q_min = 0
                        t_min_w = 0
                        WarmwasserSpeicherung = True
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = False
                        A_speicher_Korr = False

                    ' Types 20, 21 and 22 share one coefficient set. A change here applies to
                    ' all three.
                    Case 20, 21, 22 ' Gas-/Öl-Brennwertkessel mit Luft-/Abgas-Wärmeübertrager
                        ' No Case covers 15 to 19, so those numbers, like any above 39, keep every
                        ' coefficient at 0. For this set at Q_N 20, Deltat_w_l_Normal is (92 + 0.5
                        ' * 1.301) / 100 = 0.9265, Kv1_w_l_Normal is 3 * 0.5493 / 100 = 0.01648,
                        ' and Deltat_w_g_Normal is (40 + 2 * 20) / 1000 = 0.08.
                        B_w = 92
                        C_w = 0.5
                        D_w = 3
                        ak = -0.2
                        bk = 40
                        ck = 2
                        dk = 1
                        Q_max = 5

                        Q_min = 0.2
                        t_min_w = 1
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = False
                        A_speicher_Korr = False

                    ' Types 23, 24 and 25 share one coefficient set. A change here applies to
                    ' all three.
                    Case 23, 24, 25 '  Fern- und Nahwärme“, „Standardübergabestation, indirekt '

                        ' Q_min 0.1 with t_min_w 1 makes Waermeueberg_Regelung grow with Q_N: at
                        ' Q_N 20 it is (15 + 0.1 * 20) / 1000 = 0.017. Deltat_w_g_Normal there is
                        ' (40 + 3 * 20) / 1000 = 0.1.
                        B_w = 91.5
                        C_w = 0.5
                        D_w = 4
                        ak = -0.2
                        bk = 40
                        ck = 3
                        dk = 1
                        Q_max = 15

                        Q_min = 0.1
                        t_min_w = 1
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = False
                        A_speicher_Korr = False

                    ' Case 26 matches cases 20 to 22 except for B_w 100 and C_w 1. At Q_N 20,
                    ' Deltat_w_l_Normal is (100 + 1.301) / 100 = 1.013, above 1. With circulation
                    ' code 1, theta_w_a equals that value, and Q_W_GEN_Heizung_WW is then negative
                    ' for any Primaerenergiefaktor below 1.013.
                    Case (26) 'Fern- und Nahwärme „Standardübergabestation, direkt (mechanisch geregelt)“'

                        B_w = 100
                        C_w = 1
                        D_w = 3
                        ak = -0.2
                        bk = 40
                        ck = 2
                        dk = 1
                        Q_max = 5

                        Q_min = 0.2
                        t_min_w = 1
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = False
                        A_speicher_Korr = False

                    ' ck 0 removes Q_N from Deltat_w_g_Normal, which becomes bk / 1000 = 0.015 at
                    ' any size. With A_speicher_Korr True, the electric-control flag can zero
                    ' Waermeueberg_Regelung. At Q_N 20, Deltat_w_l_Normal is 0.806 and
                    ' Kv1_w_l_Normal is 12.5 * 0.4322 / 100 = 0.0540.
                    Case (27) 'Durchlauf-Gaswasserheizer (DIN 4705)'

                        B_w = 78
                        C_w = 2
                        D_w = 12.5
                        ak = -0.28
                        bk = 15
                        ck = 0
                        dk = 1
                        Q_max = 15

                        Q_min = 0
                        t_min_w = 0
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = False
                        A_speicher_Korr = True

                    ' Case 28 repeats case 27 with B_w 80 and D_w 10.5. At Q_N 20 this gives
                    ' Deltat_w_l_Normal 0.826 and Kv1_w_l_Normal 0.0454.
                    Case (28) 'Speicher-Gaswasserheizer'

                        B_w = 80
                        C_w = 2
                        D_w = 10.5
                        ak = -0.28
                        bk = 15
                        ck = 0
                        dk = 1
                        Q_max = 15

                        Q_min = 0
                        t_min_w = 0
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = False
                        A_speicher_Korr = True

                    ' The auxiliary values and flag match cases 27 and 28. The loss part is B_w
                    ' 81, D_w 8 and ak -0.2, so at Q_N 20 Deltat_w_l_Normal is 0.836 and
                    ' Kv1_w_l_Normal is 8 * 0.5493 / 100 = 0.0439.
                    Case (29) 'Kleinstgaskessel > 11 kW'
                        B_w = 81
                        C_w = 2
                        D_w = 8
                        ak = -0.2
                        bk = 15
                        ck = 0
                        dk = 1
                        Q_max = 15

                        Q_min = 0
                        t_min_w = 0
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = False
                        A_speicher_Korr = True

                    ' Like types 5 and 6, this type sets Korrekturfaktor_A_f_flow and the linear
                    ' auxiliary set 40, 0.35, 1. Q_W_w_ref is therefore half of Q_w_ls, and
                    ' Deltat_w_g_Normal is 0.047 at Q_N 20. Deltat_w_l_Normal there is 0.821 and
                    ' Kv1_w_l_Normal is 8 * 0.4454 / 100 = 0.0356.
                    Case (30) 'Wärmepumpen-Heizkessel sole/wasser (NT°)'

                        B_w = 79.5
                        C_w = 2
                        D_w = 8
                        ak = -0.27
                        bk = 40
                        ck = 0.35
                        dk = 1
                        Q_max = 15

                        Q_min = 0
                        t_min_w = 0
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = True
                        A_speicher_Korr = False


                    ' At Q_N 20, Deltat_w_l_Normal is (82.5 + 2.602) / 100 = 0.851 and
                    ' Kv1_w_l_Normal is 7 * 0.4071 / 100 = 0.0285. The auxiliary coefficients and
                    ' Referenzfaktor 0.5 are those of case 30.
                    Case (31) 'Wärmepumpen-Heizkessel luft/wasser (HT°)'

                        B_w = 82.5
                        C_w = 2
                        D_w = 7
                        ak = -0.3
                        bk = 40
                        ck = 0.35
                        dk = 1
                        Q_max = 15

                        Q_min = 0
                        t_min_w = 0
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = True
                        A_speicher_Korr = False

                    ' At Q_N 20, Deltat_w_l_Normal is 0.876 and Kv1_w_l_Normal is 8.5 * 0.3017 /
                    ' 100 = 0.0256. The auxiliary set and flag are as in cases 30 and 31.
                    Case (32) 'Wärmepumpen-Heizkessel luft/wasser (M°)'

                        B_w = 85
                        C_w = 2
                        D_w = 8.5
                        ak = -0.4
                        bk = 40
                        ck = 0.35
                        dk = 1
                        Q_max = 15

                        Q_min = 0
                        t_min_w = 0
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = True
                        A_speicher_Korr = False


                    ' At Q_N 20, Deltat_w_l_Normal is (80 + 2.602) / 100 = 0.826 and
                    ' Kv1_w_l_Normal is 9 * 0.4322 / 100 = 0.0389. The auxiliary set 0, 45, 0.48
                    ' gives Deltat_w_g_Normal 0.1895, as for type 1.
                    Case (33) 'Mini-BHKW (DIN 4709)'

                        B_w = 80
                        C_w = 2
                        D_w = 9
                        ak = -0.28
                        bk = 0
                        ck = 45
                        dk = 0.48
                        Q_max = 15

                        Q_min = 0
                        t_min_w = 0

                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = False
                        A_speicher_Korr = False

                    ' At Q_N 20, Deltat_w_l_Normal is (82 + 2.602) / 100 = 0.846 and
                    ' Kv1_w_l_Normal is 7.5 * 0.3951 / 100 = 0.0296.
                    Case (34) 'Brennstoffzelle + Spitzenkessel'

                        B_w = 82
                        C_w = 2
                        D_w = 7.5
                        ak = -0.31
                        bk = 0
                        ck = 45
                        dk = 0.48
                        Q_max = 15


                        Q_min = 0
                        t_min_w = 0
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = False
                        A_speicher_Korr = False

                    ' Case 35 differs from case 34 only in B_w, 84 instead of 82, which raises
                    ' Deltat_w_l_Normal by 0.02 at every Q_N and so lowers Q_w_g_l_Normal/WE
                    ' slightly.
                    Case (35) 'Brennstoffzelle + Spitzenkessel zentraler Trinkwasserspeicher'

                        B_w = 84
                        C_w = 2
                        D_w = 7.5
                        ak = -0.31
                        bk = 0
                        ck = 45
                        dk = 0.48
                        Q_max = 15

                        Q_min = 0
                        t_min_w = 0
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = False
                        A_speicher_Korr = False


                    ' Case 36 has the same loss coefficients as case 32 but uses the auxiliary set
                    ' 0, 45, 0.48 and Korrekturfaktor_A_f_flow False. At Q_N 20, Deltat_w_g_Normal
                    ' is therefore 0.1895 rather than 0.047, and Referenzfaktor is 0.75 rather
                    ' than 0.5.
                    Case (36)
                        B_w = 85
                        C_w = 2
                        D_w = 8.5
                        ak = -0.4
                        bk = 0
                        ck = 45
                        dk = 0.48
                        Q_max = 15

                        Q_min = 0
                        t_min_w = 0
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = False
                        A_speicher_Korr = False

                    ' Case 37 differs from case 33 only in B_w, 82.5 instead of 80, giving
                    ' Deltat_w_l_Normal 0.851 at Q_N 20.
                    Case (37)
                        B_w = 82.5
                        C_w = 2
                        D_w = 9
                        ak = -0.28
                        bk = 0
                        ck = 45
                        dk = 0.48
                        Q_max = 15

                        Q_min = 0
                        t_min_w = 0
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = False
                        A_speicher_Korr = False

                    ' Case 38 sets the same values as case 35.
                    Case (38) ' Brennstoffzelle + Spitzenkessel ( zentraler Trinkwasserspeicher)
                        B_w = 84
                        C_w = 2
                        D_w = 7.5
                        ak = -0.31
                        bk = 0
                        ck = 45
                        dk = 0.48
                        Q_max = 15

                        Q_min = 0
                        t_min_w = 0
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = False
                        A_speicher_Korr = False


                    ' Case 39 matches case 36 except that Q_max is 20 instead of 15.
                    Case (39) ' Brennstoffzelle + Spitzenkessel ( zentraler Trinkwasserspeicher)
                        B_w = 85
                        C_w = 2
                        D_w = 8.5
                        ak = -0.4
                        bk = 0
                        ck = 45
                        dk = 0.48
                        ' With Q_min 0, this gives Waermeueberg_Regelung 20 / 1000 = 0.02 instead
                        ' of 0.015, raising the standby part of Q_w_g_aux by a third. No other
                        ' formula reads Q_max.
                        Q_max = 20

                        Q_min = 0
                        t_min_w = 0
                        WarmwasserSpeicherung = False
                        Zirkulation = False
                        Korrekturfaktor_A_f_flow = False
                        A_speicher_Korr = False

                End Select


                ' Verteilung_z is read as the daily hours with distribution running, and the
                ' rest of the 24 hours count as off. Example: 16 gives 8 off hours.
                Verteilung_z_Normal = .Verteilung_z 'Anhang A.3.3

                ' If .Verteilung_z is above 24, this value goes negative. Example: 26 gives -2,
                ' and theta_w_L_Normal becomes 50 * 26 / 24 - 40 * 2 / 24 = 54.17 - 3.33 = 50.83.
                Verteilung_aus_z_Normal = 24 - Verteilung_z_Normal

                'Erzeugung
                Tges_Komfort = 50
                ' Both temperatures enter only theta_w_L_Normal, and that value enters only
                ' Q_w_ls. Changing either one moves Q_w_ls, Q_W_w_ref and the local loss in every
                ' month.
                Tges_normal = 40 'Anhang A.3.2
                ' The mean generator temperature is a time-weighted mix of 50 during the
                ' distribution hours and 40 for the rest of the day. Example: 16 distribution
                ' hours give 50 * 16 / 24 + 40 * 8 / 24 = 33.33 + 13.33 = 46.67. It stays
                ' between 40 and 50 only while Verteilung_z lies between 0 and 24. The same
                ' value serves both uses.
                theta_w_L_Normal = Tges_Komfort * Verteilung_z_Normal / 24 + Tges_normal * Verteilung_aus_z_Normal / 24 'Gl. (A.16) aus Gl. (A.17)

                '9.4.1 Leistungen
                Deltat_w_g_Normal = (bk + ck * .Q_N ^ dk) / 1000

                ' Waermeueberg_Regelung is (Q_max + Q_min * Q_N ^ t_min_w) / 1000. Example:
                ' type 1 gives 15 / 1000 = 0.015 whatever Q_N is, since Q_min is 0. Types 20
                ' to 22 with Q_N 20 give (5 + 0.2 * 20) / 1000 = 0.009. An electrically
                ' operated boiler control sets it to 0, but only for types that set
                ' A_speicher_Korr. For every other type the flag is ignored.
                If A_speicher_Korr = True Then
                    ' This flag is read only here. For types 8, 27, 28 and 29 it alone decides
                    ' whether auxiliary standby energy is counted.
                    If DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung = True Then
                        Waermeueberg_Regelung = 0
                    Else
                        ' This is the same formula as the Else branch below. A change to one must
                        ' be made to both, or types 8, 27, 28 and 29 would drift from the rest.
                        Waermeueberg_Regelung = (Q_max + Q_min * .Q_N ^ t_min_w) / 1000
                    End If
                Else
                    ' For types without A_speicher_Korr this runs whatever the electric-control
                    ' flag holds. Example for types 23 to 25 at Q_N 50: (15 + 0.1 * 50) / 1000 =
                    ' 0.02.
                    Waermeueberg_Regelung = (Q_max + Q_min * .Q_N ^ t_min_w) / 1000
                End If

                ' Example for type 1 with Q_N 20: Kv1_w_l_Normal = 7 * 20 ^ -0.37 / 100 = 7 *
                ' 0.3301 / 100 = 0.02311, and Deltat_w_l_Normal = (89 + 1 * 1.301) / 100 =
                ' 0.903. Q_N must be above 0. At 0, the ^ operator with a negative exponent
                ' returns positive infinity and Log10 returns negative infinity. Below 0,
                ' Log10 returns NaN.
                Kv1_w_l_Normal = D_w * .Q_N ^ ak / 100
                ' Log10 is the base-10 logarithm from the imported System.Math. Deltat_w_l_Normal
                ' divides every month of Q_w_g_l_Normal/WE and is the base of theta_w_a, so it
                ' affects both the generator loss and Q_w_g.
                Deltat_w_l_Normal = (B_w + C_w * Log10(.Q_N)) / 100

                theta_w_a_Norm_WW = 0
                ' Codes other than 0, 1 and 2 keep the 0 set above, which changes theta_w_a,
                ' as noted where theta_w_a is computed.
                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                    ' Codes 0 and 2 give 55, so the bracket in theta_w_a is 50 - 55 = -5. Example
                    ' with a K value of 0.002 and Deltat_w_l_Normal 0.903: theta_w_a = 0.903 -
                    ' 0.01 = 0.893.
                    Case 0, 2
                        theta_w_a_Norm_WW = 55
                    ' Code 1 gives 50, which cancels the K term, so theta_w_a depends on the
                    ' generator type only through Deltat_w_l_Normal.
                    Case 1
                        theta_w_a_Norm_WW = 50

                End Select

                ' theta_w_a is Deltat_w_l_Normal plus the K value from
                ' Function_Erzeuger_Kessel_K times (50 - theta_w_a_Norm_WW). With circulation
                ' code 1 the bracket is 0, so theta_w_a equals Deltat_w_l_Normal. With code 0
                ' or 2 the K value is taken -5 times. Any other code leaves theta_w_a_Norm_WW
                ' at 0, so the K value is taken 50 times.
                theta_w_a = Deltat_w_l_Normal + Function_Erzeuger_Kessel_K(CInt(DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ), CInt(DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Energietraeger)) * (50 - theta_w_a_Norm_WW)

                '7.2.1.3 Anlagenaufwandszahl, siehe DIN V 18599-8:2011-12
                Select Case Nutzung

                    Case VarNutzung.Nutz

                        ' Daily full-load hours equal the monthly demand divided by Q_N times
                        ' the active days of the month. Bilanzanteil / 365 gives back the
                        ' use's share, because Bilanzanteil was set to 365 times that share.
                        ' Example: 300 demand, Q_N 20, 31 days and share 0.6 give 300 / (20 *
                        ' 31 * 0.6) = 300 / 372 = 0.806 h per day. A share of 0 or Q_N of 0
                        ' makes the divisor 0, and floating-point division then gives infinity
                        ' or NaN rather than an error. A month clamped to 0 demand gets 0
                        ' hours.
                        .t_w_Pn_day_Normal.Januar = .Q_w_outg_mit_Solarabzug_Normal.Januar / (.Q_N * Konstante.Anzahl_Tage.Januar * (Bilanzanteil / 365))
                        ' February example with a 28-day table value, demand 300, Q_N 20 and share
                        ' 0.6: 300 / (20 * 28 * 0.6) = 300 / 336 = 0.893 h per day, higher than
                        ' January's 0.806 for the same demand.
                        .t_w_Pn_day_Normal.Februar = .Q_w_outg_mit_Solarabzug_Normal.Februar / (.Q_N * Konstante.Anzahl_Tage.Februar * (Bilanzanteil / 365))
                        .t_w_Pn_day_Normal.Maerz = .Q_w_outg_mit_Solarabzug_Normal.Maerz / (.Q_N * Konstante.Anzahl_Tage.Maerz * (Bilanzanteil / 365))
                        .t_w_Pn_day_Normal.April = .Q_w_outg_mit_Solarabzug_Normal.April / (.Q_N * Konstante.Anzahl_Tage.April * (Bilanzanteil / 365))
                        .t_w_Pn_day_Normal.Mai = .Q_w_outg_mit_Solarabzug_Normal.Mai / (.Q_N * Konstante.Anzahl_Tage.Mai * (Bilanzanteil / 365))
                        .t_w_Pn_day_Normal.Juni = .Q_w_outg_mit_Solarabzug_Normal.Juni / (.Q_N * Konstante.Anzahl_Tage.Juni * (Bilanzanteil / 365))
                        .t_w_Pn_day_Normal.Juli = .Q_w_outg_mit_Solarabzug_Normal.Juli / (.Q_N * Konstante.Anzahl_Tage.Juli * (Bilanzanteil / 365))
                        .t_w_Pn_day_Normal.August = .Q_w_outg_mit_Solarabzug_Normal.August / (.Q_N * Konstante.Anzahl_Tage.August * (Bilanzanteil / 365))
                        .t_w_Pn_day_Normal.September = .Q_w_outg_mit_Solarabzug_Normal.September / (.Q_N * Konstante.Anzahl_Tage.September * (Bilanzanteil / 365))
                        .t_w_Pn_day_Normal.Oktober = .Q_w_outg_mit_Solarabzug_Normal.Oktober / (.Q_N * Konstante.Anzahl_Tage.Oktober * (Bilanzanteil / 365))
                        .t_w_Pn_day_Normal.November = .Q_w_outg_mit_Solarabzug_Normal.November / (.Q_N * Konstante.Anzahl_Tage.November * (Bilanzanteil / 365))
                        .t_w_Pn_day_Normal.Dezember = .Q_w_outg_mit_Solarabzug_Normal.Dezember / (.Q_N * Konstante.Anzahl_Tage.Dezember * (Bilanzanteil / 365))

                    ' Bilanzanteil here came from Bilanzanteil_WE in the first Select. A
                    ' residential share of 0.5 makes the January divisor Q_N * 31 * 0.5, so demand
                    ' 300 with Q_N 20 gives 300 / 310 = 0.968 h per day.
                    Case VarNutzung.WE

                        .t_w_Pn_day_WE.Januar = .Q_w_outg_mit_Solarabzug_WE.Januar / (.Q_N * Konstante.Anzahl_Tage.Januar * (Bilanzanteil / 365))
                        .t_w_Pn_day_WE.Februar = .Q_w_outg_mit_Solarabzug_WE.Februar / (.Q_N * Konstante.Anzahl_Tage.Februar * (Bilanzanteil / 365))
                        .t_w_Pn_day_WE.Maerz = .Q_w_outg_mit_Solarabzug_WE.Maerz / (.Q_N * Konstante.Anzahl_Tage.Maerz * (Bilanzanteil / 365))
                        .t_w_Pn_day_WE.April = .Q_w_outg_mit_Solarabzug_WE.April / (.Q_N * Konstante.Anzahl_Tage.April * (Bilanzanteil / 365))
                        .t_w_Pn_day_WE.Mai = .Q_w_outg_mit_Solarabzug_WE.Mai / (.Q_N * Konstante.Anzahl_Tage.Mai * (Bilanzanteil / 365))
                        .t_w_Pn_day_WE.Juni = .Q_w_outg_mit_Solarabzug_WE.Juni / (.Q_N * Konstante.Anzahl_Tage.Juni * (Bilanzanteil / 365))
                        .t_w_Pn_day_WE.Juli = .Q_w_outg_mit_Solarabzug_WE.Juli / (.Q_N * Konstante.Anzahl_Tage.Juli * (Bilanzanteil / 365))
                        .t_w_Pn_day_WE.August = .Q_w_outg_mit_Solarabzug_WE.August / (.Q_N * Konstante.Anzahl_Tage.August * (Bilanzanteil / 365))
                        .t_w_Pn_day_WE.September = .Q_w_outg_mit_Solarabzug_WE.September / (.Q_N * Konstante.Anzahl_Tage.September * (Bilanzanteil / 365))
                        .t_w_Pn_day_WE.Oktober = .Q_w_outg_mit_Solarabzug_WE.Oktober / (.Q_N * Konstante.Anzahl_Tage.Oktober * (Bilanzanteil / 365))
                        .t_w_Pn_day_WE.November = .Q_w_outg_mit_Solarabzug_WE.November / (.Q_N * Konstante.Anzahl_Tage.November * (Bilanzanteil / 365))
                        .t_w_Pn_day_WE.Dezember = .Q_w_outg_mit_Solarabzug_WE.Dezember / (.Q_N * Konstante.Anzahl_Tage.Dezember * (Bilanzanteil / 365))
                End Select

                ' The monthly standby coefficient is Kv1_w_l_Normal scaled by the monthly
                ' value of Kesselverluste subtracted from theta_w_L_Normal, relative to 50.
                ' Example: 0.02311 * (46.67 - 20) / 50 = 0.01233. It is computed once from the
                ' _Normal temperature and used for either use. It turns negative in a month
                ' whose Kesselverluste value is above theta_w_L_Normal.
                Q_w_ls.Januar = Kv1_w_l_Normal * ((theta_w_L_Normal - Kesselverluste.Januar) / 50)
                ' Example for a month whose Kesselverluste value is 46.67, equal to
                ' theta_w_L_Normal: Q_w_ls is 0. Q_W_w_ref, the whole Q_w_g_l_Normal/WE value and
                ' the local standby term of Q_w_g are then 0 for that month.
                Q_w_ls.Februar = Kv1_w_l_Normal * ((theta_w_L_Normal - Kesselverluste.Februar) / 50)
                Q_w_ls.Maerz = Kv1_w_l_Normal * ((theta_w_L_Normal - Kesselverluste.Maerz) / 50)
                Q_w_ls.April = Kv1_w_l_Normal * ((theta_w_L_Normal - Kesselverluste.April) / 50)
                Q_w_ls.Mai = Kv1_w_l_Normal * ((theta_w_L_Normal - Kesselverluste.Mai) / 50)
                Q_w_ls.Juni = Kv1_w_l_Normal * ((theta_w_L_Normal - Kesselverluste.Juni) / 50)
                Q_w_ls.Juli = Kv1_w_l_Normal * ((theta_w_L_Normal - Kesselverluste.Juli) / 50)
                Q_w_ls.August = Kv1_w_l_Normal * ((theta_w_L_Normal - Kesselverluste.August) / 50)
                Q_w_ls.September = Kv1_w_l_Normal * ((theta_w_L_Normal - Kesselverluste.September) / 50)
                Q_w_ls.Oktober = Kv1_w_l_Normal * ((theta_w_L_Normal - Kesselverluste.Oktober) / 50)
                Q_w_ls.November = Kv1_w_l_Normal * ((theta_w_L_Normal - Kesselverluste.November) / 50)
                Q_w_ls.Dezember = Kv1_w_l_Normal * ((theta_w_L_Normal - Kesselverluste.Dezember) / 50)

                ' Types flagged with Korrekturfaktor_A_f_flow use 0.5, all others 0.75.
                ' Example: 0.75 * 0.01233 = 0.00924 for Q_W_w_ref.
                If Korrekturfaktor_A_f_flow = False Then
                    ' 0.75 applies to every listed type except 5, 6, 30, 31 and 32. It also
                    ' applies to unlisted types, whose flag stays False.
                    Referenzfaktor = 0.75
                Else
                    ' 0.5 halves Q_W_w_ref against Q_w_ls and lowers Q_w_g_l_Normal/WE by a third
                    ' compared with 0.75, since 0.5 / 0.75 = 2/3.
                    Referenzfaktor = 0.5
                End If

                'Gl. (A.4)
                Q_W_w_ref.Januar = Referenzfaktor * Q_w_ls.Januar
                ' Q_W_w_ref scales only the generator-loss results. Q_w_g uses Q_w_ls directly
                ' through the local loss, so Referenzfaktor has no effect on it.
                Q_W_w_ref.Februar = Referenzfaktor * Q_w_ls.Februar
                Q_W_w_ref.Maerz = Referenzfaktor * Q_w_ls.Maerz
                Q_W_w_ref.April = Referenzfaktor * Q_w_ls.April
                Q_W_w_ref.Mai = Referenzfaktor * Q_w_ls.Mai
                Q_W_w_ref.Juni = Referenzfaktor * Q_w_ls.Juni
                Q_W_w_ref.Juli = Referenzfaktor * Q_w_ls.Juli
                Q_W_w_ref.August = Referenzfaktor * Q_w_ls.August
                Q_W_w_ref.September = Referenzfaktor * Q_w_ls.September
                Q_W_w_ref.Oktober = Referenzfaktor * Q_w_ls.Oktober
                Q_W_w_ref.November = Referenzfaktor * Q_w_ls.November
                Q_W_w_ref.Dezember = Referenzfaktor * Q_w_ls.Dezember

                ' Erzeuger_Energietraeger is used as an index into
                ' Konstante.Primaerenergiefaktor and must lie within that table. Only
                ' Faktor_fHS_HI is read from the entry.
                Primaerenergiefaktor = Konstante.Primaerenergiefaktor(DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Energietraeger).Faktor_fHS_HI

                Select Case Nutzung

                    ' Q_W_GEN_Heizung_WW does not depend on the month: (Primaerenergiefaktor -
                    ' theta_w_a) / theta_w_a * Q_N * 24, the same number in all twelve fields.
                    ' theta_w_a is a divisor here and in the standby formula below, so it must
                    ' not be 0. Example: (1.11 - 0.903) / 0.903 * 20 * 24 = 0.2292 * 480,
                    ' about 110. It turns negative when theta_w_a is above
                    ' Primaerenergiefaktor.
                    Case VarNutzung.Nutz

                        ' Example with circulation code 0 or 2 and a K value that lowers theta_w_a
                        ' to 0.893: (1.11 - 0.893) / 0.893 * 20 * 24 = 0.243 * 480 = 116.6,
                        ' against about 110 with code 1.
                        Q_W_GEN_Heizung_WW.Januar = (Primaerenergiefaktor - theta_w_a) / theta_w_a * .Q_N * 24
                        Q_W_GEN_Heizung_WW.Februar = (Primaerenergiefaktor - theta_w_a) / theta_w_a * .Q_N * 24
                        Q_W_GEN_Heizung_WW.Maerz = (Primaerenergiefaktor - theta_w_a) / theta_w_a * .Q_N * 24
                        Q_W_GEN_Heizung_WW.April = (Primaerenergiefaktor - theta_w_a) / theta_w_a * .Q_N * 24
                        Q_W_GEN_Heizung_WW.Mai = (Primaerenergiefaktor - theta_w_a) / theta_w_a * .Q_N * 24
                        Q_W_GEN_Heizung_WW.Juni = (Primaerenergiefaktor - theta_w_a) / theta_w_a * .Q_N * 24
                        Q_W_GEN_Heizung_WW.Juli = (Primaerenergiefaktor - theta_w_a) / theta_w_a * .Q_N * 24
                        Q_W_GEN_Heizung_WW.August = (Primaerenergiefaktor - theta_w_a) / theta_w_a * .Q_N * 24
                        Q_W_GEN_Heizung_WW.September = (Primaerenergiefaktor - theta_w_a) / theta_w_a * .Q_N * 24
                        Q_W_GEN_Heizung_WW.Oktober = (Primaerenergiefaktor - theta_w_a) / theta_w_a * .Q_N * 24
                        Q_W_GEN_Heizung_WW.November = (Primaerenergiefaktor - theta_w_a) / theta_w_a * .Q_N * 24
                        Q_W_GEN_Heizung_WW.Dezember = (Primaerenergiefaktor - theta_w_a) / theta_w_a * .Q_N * 24

                        '6.5.9.3 Q_w_g_l
                        Q_w_g_l.Januar = Q_w_ls.Januar * (.Q_N / theta_w_a) * (NutzungsdauerEnergieerzeugung - .t_w_Pn_day_Normal.Januar) * Primaerenergiefaktor
                        ' The local standby loss per day is Q_w_ls * Q_N / theta_w_a *
                        ' (NutzungsdauerEnergieerzeugung - t_w_Pn_day) * Primaerenergiefaktor.
                        ' Example: 0.01233 * 20 / 0.903 * (10 - 0.806) * 1.11 = 2.78. The hour
                        ' difference is not clamped, so a month whose full-load hours exceed
                        ' the daily usage hours gives a negative value, and that value carries
                        ' into Q_w_g.
                        Q_w_g_l.Februar = Q_w_ls.Februar * (.Q_N / theta_w_a) * (NutzungsdauerEnergieerzeugung - .t_w_Pn_day_Normal.Februar) * Primaerenergiefaktor
                        ' Example for a month with 12 full-load hours and 10 usage hours: 0.01233
                        ' * 20 / 0.903 * (10 - 12) * 1.11 = -0.606. Q_w_g then multiplies this
                        ' per-day value by the standby days.
                        Q_w_g_l.Maerz = Q_w_ls.Maerz * (.Q_N / theta_w_a) * (NutzungsdauerEnergieerzeugung - .t_w_Pn_day_Normal.Maerz) * Primaerenergiefaktor
                        Q_w_g_l.April = Q_w_ls.April * (.Q_N / theta_w_a) * (NutzungsdauerEnergieerzeugung - .t_w_Pn_day_Normal.April) * Primaerenergiefaktor
                        Q_w_g_l.Mai = Q_w_ls.Mai * (.Q_N / theta_w_a) * (NutzungsdauerEnergieerzeugung - .t_w_Pn_day_Normal.Mai) * Primaerenergiefaktor
                        Q_w_g_l.Juni = Q_w_ls.Juni * (.Q_N / theta_w_a) * (NutzungsdauerEnergieerzeugung - .t_w_Pn_day_Normal.Juni) * Primaerenergiefaktor
                        Q_w_g_l.Juli = Q_w_ls.Juli * (.Q_N / theta_w_a) * (NutzungsdauerEnergieerzeugung - .t_w_Pn_day_Normal.Juli) * Primaerenergiefaktor
                        Q_w_g_l.August = Q_w_ls.August * (.Q_N / theta_w_a) * (NutzungsdauerEnergieerzeugung - .t_w_Pn_day_Normal.August) * Primaerenergiefaktor
                        Q_w_g_l.September = Q_w_ls.September * (.Q_N / theta_w_a) * (NutzungsdauerEnergieerzeugung - .t_w_Pn_day_Normal.September) * Primaerenergiefaktor
                        Q_w_g_l.Oktober = Q_w_ls.Oktober * (.Q_N / theta_w_a) * (NutzungsdauerEnergieerzeugung - .t_w_Pn_day_Normal.Oktober) * Primaerenergiefaktor
                        Q_w_g_l.November = Q_w_ls.November * (.Q_N / theta_w_a) * (NutzungsdauerEnergieerzeugung - .t_w_Pn_day_Normal.November) * Primaerenergiefaktor
                        Q_w_g_l.Dezember = Q_w_ls.Dezember * (.Q_N / theta_w_a) * (NutzungsdauerEnergieerzeugung - .t_w_Pn_day_Normal.Dezember) * Primaerenergiefaktor

                    ' The residential branch builds Q_W_GEN_Heizung_WW with the same expression,
                    ' so it equals the normal-use value. Only the local loss differs, through
                    ' t_w_Pn_day_WE and the residential NutzungsdauerEnergieerzeugung.
                    Case VarNutzung.WE

                        Q_W_GEN_Heizung_WW.Januar = (Primaerenergiefaktor - theta_w_a) / theta_w_a * .Q_N * 24
                        Q_W_GEN_Heizung_WW.Februar = (Primaerenergiefaktor - theta_w_a) / theta_w_a * .Q_N * 24
                        Q_W_GEN_Heizung_WW.Maerz = (Primaerenergiefaktor - theta_w_a) / theta_w_a * .Q_N * 24
                        Q_W_GEN_Heizung_WW.April = (Primaerenergiefaktor - theta_w_a) / theta_w_a * .Q_N * 24
                        Q_W_GEN_Heizung_WW.Mai = (Primaerenergiefaktor - theta_w_a) / theta_w_a * .Q_N * 24
                        Q_W_GEN_Heizung_WW.Juni = (Primaerenergiefaktor - theta_w_a) / theta_w_a * .Q_N * 24
                        Q_W_GEN_Heizung_WW.Juli = (Primaerenergiefaktor - theta_w_a) / theta_w_a * .Q_N * 24
                        Q_W_GEN_Heizung_WW.August = (Primaerenergiefaktor - theta_w_a) / theta_w_a * .Q_N * 24
                        Q_W_GEN_Heizung_WW.September = (Primaerenergiefaktor - theta_w_a) / theta_w_a * .Q_N * 24
                        Q_W_GEN_Heizung_WW.Oktober = (Primaerenergiefaktor - theta_w_a) / theta_w_a * .Q_N * 24
                        Q_W_GEN_Heizung_WW.November = (Primaerenergiefaktor - theta_w_a) / theta_w_a * .Q_N * 24
                        Q_W_GEN_Heizung_WW.Dezember = (Primaerenergiefaktor - theta_w_a) / theta_w_a * .Q_N * 24

                        '6.5.9.3 Q_w_g_l
                        Q_w_g_l.Januar = Q_w_ls.Januar * (.Q_N / theta_w_a) * (NutzungsdauerEnergieerzeugung - .t_w_Pn_day_WE.Januar) * Primaerenergiefaktor
                        ' Example with 14 residential usage hours and 0.968 full-load hours:
                        ' 0.01233 * 20 / 0.903 * 13.032 * 1.11 = 3.95 per standby day.
                        Q_w_g_l.Februar = Q_w_ls.Februar * (.Q_N / theta_w_a) * (NutzungsdauerEnergieerzeugung - .t_w_Pn_day_WE.Februar) * Primaerenergiefaktor
                        Q_w_g_l.Maerz = Q_w_ls.Maerz * (.Q_N / theta_w_a) * (NutzungsdauerEnergieerzeugung - .t_w_Pn_day_WE.Maerz) * Primaerenergiefaktor
                        Q_w_g_l.April = Q_w_ls.April * (.Q_N / theta_w_a) * (NutzungsdauerEnergieerzeugung - .t_w_Pn_day_WE.April) * Primaerenergiefaktor
                        Q_w_g_l.Mai = Q_w_ls.Mai * (.Q_N / theta_w_a) * (NutzungsdauerEnergieerzeugung - .t_w_Pn_day_WE.Mai) * Primaerenergiefaktor
                        Q_w_g_l.Juni = Q_w_ls.Juni * (.Q_N / theta_w_a) * (NutzungsdauerEnergieerzeugung - .t_w_Pn_day_WE.Juni) * Primaerenergiefaktor
                        Q_w_g_l.Juli = Q_w_ls.Juli * (.Q_N / theta_w_a) * (NutzungsdauerEnergieerzeugung - .t_w_Pn_day_WE.Juli) * Primaerenergiefaktor
                        Q_w_g_l.August = Q_w_ls.August * (.Q_N / theta_w_a) * (NutzungsdauerEnergieerzeugung - .t_w_Pn_day_WE.August) * Primaerenergiefaktor
                        Q_w_g_l.September = Q_w_ls.September * (.Q_N / theta_w_a) * (NutzungsdauerEnergieerzeugung - .t_w_Pn_day_WE.September) * Primaerenergiefaktor
                        Q_w_g_l.Oktober = Q_w_ls.Oktober * (.Q_N / theta_w_a) * (NutzungsdauerEnergieerzeugung - .t_w_Pn_day_WE.Oktober) * Primaerenergiefaktor
                        Q_w_g_l.November = Q_w_ls.November * (.Q_N / theta_w_a) * (NutzungsdauerEnergieerzeugung - .t_w_Pn_day_WE.November) * Primaerenergiefaktor
                        Q_w_g_l.Dezember = Q_w_ls.Dezember * (.Q_N / theta_w_a) * (NutzungsdauerEnergieerzeugung - .t_w_Pn_day_WE.Dezember) * Primaerenergiefaktor
                End Select

                ' Betriebstage holds per-month day counts, compared against active days or
                ' calendar days. Whenever it is larger, Max turns the difference into 0
                ' standby days instead of a negative count.
                Select Case Nutzung
                    ' For normal use the monthly counts come from Betriebstage_Normal. Example: 15
                    ' in January with share 0.6 leaves Max(18.6 - 15, 0) = 3.6 standby days in
                    ' Q_w_g and Q_w_g_l_Normal, but Max(31 - 15, 0) = 16 in Q_w_g_aux_Normal.
                    Case VarNutzung.Nutz
                        Betriebstage = DLL_Zone.Betriebstage_Normal
                    ' For residential use Betriebstage_WE is taken. With share 0.5 and 20 in
                    ' January, the 15.5 active days fall below it, so Q_w_g_WE and Q_w_g_l_WE
                    ' count no standby days that month. Q_w_g_aux_WE still counts 31 - 20 = 11.
                    Case VarNutzung.WE
                        Betriebstage = DLL_Zone.Betriebstage_WE
                End Select

                ' This Select must come after Betriebstage and the local Q_w_g_l are set, because
                ' each month of Q_w_g reads both.
                Select Case Nutzung

                    ' The normal branch reads t_w_Pn_day_Normal, which the earlier Select filled
                    ' only in a Nutz call, so the two uses never mix within one call.
                    Case VarNutzung.Nutz

                        ' Generator output per month is the full-load term plus the standby
                        ' term. The full-load term is Q_W_GEN_Heizung_WW * t_w_Pn_day / 24 *
                        ' active days. The standby term is the local Q_w_g_l times standby
                        ' days, floored at 0 when Betriebstage exceeds the active days.
                        ' Example: 110 * 0.806 / 24 * 18.6 = 68.7, plus 2.78 * (18.6 - 15) =
                        ' 10.0, gives 78.7. A month whose demand is 0 after the solar
                        ' deduction gets 0 here, the standby term included.
                        If .Q_w_outg_mit_Solarabzug_Normal.Januar > 0 Then
                            .Q_w_g_Normal.Januar = Q_W_GEN_Heizung_WW.Januar * (.t_w_Pn_day_Normal.Januar / 24) * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Januar) + Q_w_g_l.Januar * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Januar - Betriebstage.Januar, 0)
                        Else
                            .Q_w_g_Normal.Januar = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_Normal.Februar > 0 Then
                            ' February example with 28 days, share 0.6 and Betriebstage 20: the
                            ' 16.8 active days fall below 20, so only the full-load term remains,
                            ' 110 * 0.893 / 24 * 16.8 = 68.8.
                            .Q_w_g_Normal.Februar = Q_W_GEN_Heizung_WW.Februar * (.t_w_Pn_day_Normal.Februar / 24) * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Februar) + Q_w_g_l.Februar * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Februar - Betriebstage.Februar, 0)
                        Else
                            .Q_w_g_Normal.Februar = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_Normal.Maerz > 0 Then
                            .Q_w_g_Normal.Maerz = Q_W_GEN_Heizung_WW.Maerz * (.t_w_Pn_day_Normal.Maerz / 24) * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Maerz) + Q_w_g_l.Maerz * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Maerz - Betriebstage.Maerz, 0)
                        Else
                            .Q_w_g_Normal.Maerz = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_Normal.April > 0 Then
                            .Q_w_g_Normal.April = Q_W_GEN_Heizung_WW.April * (.t_w_Pn_day_Normal.April / 24) * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.April) + Q_w_g_l.April * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.April - Betriebstage.April, 0)
                        Else
                            .Q_w_g_Normal.April = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_Normal.Mai > 0 Then
                            .Q_w_g_Normal.Mai = Q_W_GEN_Heizung_WW.Mai * (.t_w_Pn_day_Normal.Mai / 24) * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Mai) + Q_w_g_l.Mai * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Mai - Betriebstage.Mai, 0)
                        Else
                            .Q_w_g_Normal.Mai = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_Normal.Juni > 0 Then
                            .Q_w_g_Normal.Juni = Q_W_GEN_Heizung_WW.Juni * (.t_w_Pn_day_Normal.Juni / 24) * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Juni) + Q_w_g_l.Juni * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Juni - Betriebstage.Juni, 0)
                        Else
                            .Q_w_g_Normal.Juni = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_Normal.Juli > 0 Then
                            .Q_w_g_Normal.Juli = Q_W_GEN_Heizung_WW.Juli * (.t_w_Pn_day_Normal.Juli / 24) * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Juli) + Q_w_g_l.Juli * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Juli - Betriebstage.Juli, 0)
                        Else
                            .Q_w_g_Normal.Juli = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_Normal.August > 0 Then
                            .Q_w_g_Normal.August = Q_W_GEN_Heizung_WW.August * (.t_w_Pn_day_Normal.August / 24) * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.August) + Q_w_g_l.August * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.August - Betriebstage.August, 0)
                        Else
                            .Q_w_g_Normal.August = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_Normal.September > 0 Then
                            .Q_w_g_Normal.September = Q_W_GEN_Heizung_WW.September * (.t_w_Pn_day_Normal.September / 24) * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.September) + Q_w_g_l.September * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.September - Betriebstage.September, 0)
                        Else
                            .Q_w_g_Normal.September = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_Normal.Oktober > 0 Then
                            .Q_w_g_Normal.Oktober = Q_W_GEN_Heizung_WW.Oktober * (.t_w_Pn_day_Normal.Oktober / 24) * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Oktober) + Q_w_g_l.Oktober * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Oktober - Betriebstage.Oktober, 0)
                        Else
                            .Q_w_g_Normal.Oktober = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_Normal.November > 0 Then
                            .Q_w_g_Normal.November = Q_W_GEN_Heizung_WW.November * (.t_w_Pn_day_Normal.November / 24) * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.November) + Q_w_g_l.November * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.November - Betriebstage.November, 0)
                        Else
                            .Q_w_g_Normal.November = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_Normal.Dezember > 0 Then
                            .Q_w_g_Normal.Dezember = Q_W_GEN_Heizung_WW.Dezember * (.t_w_Pn_day_Normal.Dezember / 24) * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Dezember) + Q_w_g_l.Dezember * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Dezember - Betriebstage.Dezember, 0)
                        Else
                            .Q_w_g_Normal.Dezember = 0
                        End If

                    ' This branch has the same structure as the normal one, using t_w_Pn_day_WE
                    ' and the Bilanzanteil from the residential share. Q_W_GEN_Heizung_WW and the
                    ' local Q_w_g_l were built for the residential case above.
                    Case VarNutzung.WE

                        If .Q_w_outg_mit_Solarabzug_WE.Januar > 0 Then
                            ' Example with share 0.5, Betriebstage 10, January, residential
                            ' full-load hours 0.968 and a local loss of 3.95: 110 * 0.968 / 24 *
                            ' 15.5 = 68.8, plus 3.95 * (15.5 - 10) = 21.7, gives 90.5.
                            .Q_w_g_WE.Januar = Q_W_GEN_Heizung_WW.Januar * (.t_w_Pn_day_WE.Januar / 24) * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Januar) + Q_w_g_l.Januar * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Januar - Betriebstage.Januar, 0)
                        Else
                            .Q_w_g_WE.Januar = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_WE.Februar > 0 Then
                            .Q_w_g_WE.Februar = Q_W_GEN_Heizung_WW.Februar * (.t_w_Pn_day_WE.Februar / 24) * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Februar) + Q_w_g_l.Februar * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Februar - Betriebstage.Februar, 0)
                        Else
                            .Q_w_g_WE.Februar = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_WE.Maerz > 0 Then
                            .Q_w_g_WE.Maerz = Q_W_GEN_Heizung_WW.Maerz * (.t_w_Pn_day_WE.Maerz / 24) * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Maerz) + Q_w_g_l.Maerz * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Maerz - Betriebstage.Maerz, 0)
                        Else
                            .Q_w_g_WE.Maerz = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_WE.April > 0 Then
                            .Q_w_g_WE.April = Q_W_GEN_Heizung_WW.April * (.t_w_Pn_day_WE.April / 24) * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.April) + Q_w_g_l.April * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.April - Betriebstage.April, 0)
                        Else
                            .Q_w_g_WE.April = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_WE.Mai > 0 Then
                            .Q_w_g_WE.Mai = Q_W_GEN_Heizung_WW.Mai * (.t_w_Pn_day_WE.Mai / 24) * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Mai) + Q_w_g_l.Mai * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Mai - Betriebstage.Mai, 0)
                        Else
                            .Q_w_g_WE.Mai = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_WE.Juni > 0 Then
                            .Q_w_g_WE.Juni = Q_W_GEN_Heizung_WW.Juni * (.t_w_Pn_day_WE.Juni / 24) * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Juni) + Q_w_g_l.Juni * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Juni - Betriebstage.Juni, 0)
                        Else
                            .Q_w_g_WE.Juni = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_WE.Juli > 0 Then
                            .Q_w_g_WE.Juli = Q_W_GEN_Heizung_WW.Juli * (.t_w_Pn_day_WE.Juli / 24) * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Juli) + Q_w_g_l.Juli * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Juli - Betriebstage.Juli, 0)
                        Else
                            .Q_w_g_WE.Juli = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_WE.August > 0 Then
                            .Q_w_g_WE.August = Q_W_GEN_Heizung_WW.August * (.t_w_Pn_day_WE.August / 24) * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.August) + Q_w_g_l.August * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.August - Betriebstage.August, 0)
                        Else
                            .Q_w_g_WE.August = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_WE.September > 0 Then
                            .Q_w_g_WE.September = Q_W_GEN_Heizung_WW.September * (.t_w_Pn_day_WE.September / 24) * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.September) + Q_w_g_l.September * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.September - Betriebstage.September, 0)
                        Else
                            .Q_w_g_WE.September = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_WE.Oktober > 0 Then
                            .Q_w_g_WE.Oktober = Q_W_GEN_Heizung_WW.Oktober * (.t_w_Pn_day_WE.Oktober / 24) * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Oktober) + Q_w_g_l.Oktober * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Oktober - Betriebstage.Oktober, 0)
                        Else
                            .Q_w_g_WE.Oktober = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_WE.November > 0 Then
                            .Q_w_g_WE.November = Q_W_GEN_Heizung_WW.November * (.t_w_Pn_day_WE.November / 24) * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.November) + Q_w_g_l.November * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.November - Betriebstage.November, 0)
                        Else
                            .Q_w_g_WE.November = 0
                        End If
                        If .Q_w_outg_mit_Solarabzug_WE.Dezember > 0 Then
                            .Q_w_g_WE.Dezember = Q_W_GEN_Heizung_WW.Dezember * (.t_w_Pn_day_WE.Dezember / 24) * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Dezember) + Q_w_g_l.Dezember * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Dezember - Betriebstage.Dezember, 0)
                        Else
                            .Q_w_g_WE.Dezember = 0
                        End If

                End Select

                ' This Select writes Q_w_g_l_Normal or Q_w_g_l_WE. These are the only outputs that
                ' use Q_W_w_ref and divide by Deltat_w_l_Normal.
                Select Case Nutzung

                    Case VarNutzung.Nutz

                        ' Only a positive Erzeuger_Zone gets the monthly loss formula. Zero
                        ' and negative values both fall to the Else branch. At the top of the
                        ' method only exactly 0 switches Kesselverluste to
                        ' Tabelle_9_unbeheizt, so a negative value keeps the use's own
                        ' Kesselverluste for Q_w_ls and Q_w_g and still drops the monthly loss
                        ' formula here.
                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Zone > 0 Then
                            ' The demand check sits inside the Erzeuger_Zone check, so it runs
                            ' only for a positive zone value. Otherwise the whole set is replaced
                            ' at once.
                            If .Q_w_outg_mit_Solarabzug_Normal.Januar > 0 Then
                                ' Generator loss per month is Q_W_w_ref * Q_N /
                                ' Deltat_w_l_Normal, times standby hours per day over standby
                                ' days plus full-load hours per day over active days. Active
                                ' days are Bilanzanteil / 365 * days of the month. Standby
                                ' days are active days minus Betriebstage, floored at 0 by
                                ' Max. Example: Q_W_w_ref 0.00924, Q_N 20 and
                                ' Deltat_w_l_Normal 0.903 give 0.2044. With 10 usage hours,
                                ' 0.806 full-load hours, 3.6 standby days and 18.6 active days
                                ' this is 0.2044 * (9.194 * 3.6 + 0.806 * 18.6) = 0.2044 *
                                ' 48.1, about 9.8. Deltat_w_l_Normal is a divisor here, so a
                                ' generator type that leaves it at 0 gives a non-finite
                                ' result.
                                .Q_w_g_l_Normal.Januar = Q_W_w_ref.Januar * .Q_N / Deltat_w_l_Normal * ((NutzungsdauerEnergieerzeugung - .t_w_Pn_day_Normal.Januar) * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Januar - Betriebstage.Januar, 0) + .t_w_Pn_day_Normal.Januar * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Januar))
                            Else
                                ' A month with no demand after solar gains gets no generator loss,
                                ' even when standby days remain after subtracting Betriebstage.
                                .Q_w_g_l_Normal.Januar = 0
                            End If
                            If .Q_w_outg_mit_Solarabzug_Normal.Februar > 0 Then
                                ' Example where Betriebstage covers all active days: Max gives 0,
                                ' so only the full-load part remains, 0.2044 * 0.806 * 18.6 =
                                ' 3.06.
                                .Q_w_g_l_Normal.Februar = Q_W_w_ref.Februar * .Q_N / Deltat_w_l_Normal * ((NutzungsdauerEnergieerzeugung - .t_w_Pn_day_Normal.Februar) * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Februar - Betriebstage.Februar, 0) + .t_w_Pn_day_Normal.Februar * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Februar))
                            Else
                                .Q_w_g_l_Normal.Februar = 0
                            End If
                            If .Q_w_outg_mit_Solarabzug_Normal.Maerz > 0 Then
                                .Q_w_g_l_Normal.Maerz = Q_W_w_ref.Maerz * .Q_N / Deltat_w_l_Normal * ((NutzungsdauerEnergieerzeugung - .t_w_Pn_day_Normal.Maerz) * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Maerz - Betriebstage.Maerz, 0) + .t_w_Pn_day_Normal.Maerz * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Maerz))
                            Else
                                .Q_w_g_l_Normal.Maerz = 0
                            End If
                            If .Q_w_outg_mit_Solarabzug_Normal.April > 0 Then
                                .Q_w_g_l_Normal.April = Q_W_w_ref.April * .Q_N / Deltat_w_l_Normal * ((NutzungsdauerEnergieerzeugung - .t_w_Pn_day_Normal.April) * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.April - Betriebstage.April, 0) + .t_w_Pn_day_Normal.April * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.April))
                            Else
                                .Q_w_g_l_Normal.April = 0
                            End If
                            If .Q_w_outg_mit_Solarabzug_Normal.Mai > 0 Then
                                .Q_w_g_l_Normal.Mai = Q_W_w_ref.Mai * .Q_N / Deltat_w_l_Normal * ((NutzungsdauerEnergieerzeugung - .t_w_Pn_day_Normal.Mai) * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Mai - Betriebstage.Mai, 0) + .t_w_Pn_day_Normal.Mai * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Mai))
                            Else
                                .Q_w_g_l_Normal.Mai = 0
                            End If
                            If .Q_w_outg_mit_Solarabzug_Normal.Juni > 0 Then
                                .Q_w_g_l_Normal.Juni = Q_W_w_ref.Juni * .Q_N / Deltat_w_l_Normal * ((NutzungsdauerEnergieerzeugung - .t_w_Pn_day_Normal.Juni) * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Juni - Betriebstage.Juni, 0) + .t_w_Pn_day_Normal.Juni * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Juni))
                            Else
                                .Q_w_g_l_Normal.Juni = 0
                            End If
                            If .Q_w_outg_mit_Solarabzug_Normal.Juli > 0 Then
                                .Q_w_g_l_Normal.Juli = Q_W_w_ref.Juli * .Q_N / Deltat_w_l_Normal * ((NutzungsdauerEnergieerzeugung - .t_w_Pn_day_Normal.Juli) * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Juli - Betriebstage.Juli, 0) + .t_w_Pn_day_Normal.Juli * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Juli))
                            Else
                                .Q_w_g_l_Normal.Juli = 0
                            End If
                            If .Q_w_outg_mit_Solarabzug_Normal.August > 0 Then
                                .Q_w_g_l_Normal.August = Q_W_w_ref.August * .Q_N / Deltat_w_l_Normal * ((NutzungsdauerEnergieerzeugung - .t_w_Pn_day_Normal.August) * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.August - Betriebstage.August, 0) + .t_w_Pn_day_Normal.August * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.August))
                            Else
                                .Q_w_g_l_Normal.August = 0
                            End If
                            If .Q_w_outg_mit_Solarabzug_Normal.September > 0 Then
                                .Q_w_g_l_Normal.September = Q_W_w_ref.September * .Q_N / Deltat_w_l_Normal * ((NutzungsdauerEnergieerzeugung - .t_w_Pn_day_Normal.September) * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.September - Betriebstage.September, 0) + .t_w_Pn_day_Normal.September * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.September))
                            Else
                                .Q_w_g_l_Normal.September = 0
                            End If
                            If .Q_w_outg_mit_Solarabzug_Normal.Oktober > 0 Then
                                .Q_w_g_l_Normal.Oktober = Q_W_w_ref.Oktober * .Q_N / Deltat_w_l_Normal * ((NutzungsdauerEnergieerzeugung - .t_w_Pn_day_Normal.Oktober) * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Oktober - Betriebstage.Oktober, 0) + .t_w_Pn_day_Normal.Oktober * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Oktober))
                            Else
                                .Q_w_g_l_Normal.Oktober = 0
                            End If
                            If .Q_w_outg_mit_Solarabzug_Normal.November > 0 Then
                                .Q_w_g_l_Normal.November = Q_W_w_ref.November * .Q_N / Deltat_w_l_Normal * ((NutzungsdauerEnergieerzeugung - .t_w_Pn_day_Normal.November) * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.November - Betriebstage.November, 0) + .t_w_Pn_day_Normal.November * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.November))
                            Else
                                .Q_w_g_l_Normal.November = 0
                            End If
                            If .Q_w_outg_mit_Solarabzug_Normal.Dezember > 0 Then
                                .Q_w_g_l_Normal.Dezember = Q_W_w_ref.Dezember * .Q_N / Deltat_w_l_Normal * ((NutzungsdauerEnergieerzeugung - .t_w_Pn_day_Normal.Dezember) * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Dezember - Betriebstage.Dezember, 0) + .t_w_Pn_day_Normal.Dezember * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Dezember))
                            Else
                                .Q_w_g_l_Normal.Dezember = 0
                            End If
                        Else
                            ' This replaces the whole monthly set at once with Nullnummer(0)
                            ' instead of running the monthly formula.
                            .Q_w_g_l_Normal = Nullnummer(0)
                        End If

                    ' The residential branch applies the same Erzeuger_Zone test. A zone value of
                    ' 0 or below therefore replaces Q_w_g_l_WE with Nullnummer(0), just as it does
                    ' Q_w_g_l_Normal.
                    Case VarNutzung.WE

                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Zone > 0 Then
                            If .Q_w_outg_mit_Solarabzug_WE.Januar > 0 Then
                                ' Residential use takes the same Q_W_w_ref and
                                ' Deltat_w_l_Normal as normal use, and only the full-load
                                ' hours and day counts differ.
                                .Q_w_g_l_WE.Januar = Q_W_w_ref.Januar * .Q_N / Deltat_w_l_Normal * ((NutzungsdauerEnergieerzeugung - .t_w_Pn_day_WE.Januar) * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Januar - Betriebstage.Januar, 0) + .t_w_Pn_day_WE.Januar * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Januar))
                            Else
                                .Q_w_g_l_WE.Januar = 0
                            End If
                            If .Q_w_outg_mit_Solarabzug_WE.Februar > 0 Then
                                ' February example with a 28-day table value, share 0.5,
                                ' Betriebstage 10, 14 usage hours and 1.071 full-load hours:
                                ' 0.2044 * (12.929 * 4 + 1.071 * 14) = 0.2044 * 66.71 = 13.6.
                                .Q_w_g_l_WE.Februar = Q_W_w_ref.Februar * .Q_N / Deltat_w_l_Normal * ((NutzungsdauerEnergieerzeugung - .t_w_Pn_day_WE.Februar) * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Februar - Betriebstage.Februar, 0) + .t_w_Pn_day_WE.Februar * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Februar))
                            Else
                                .Q_w_g_l_WE.Februar = 0
                            End If
                            If .Q_w_outg_mit_Solarabzug_WE.Maerz > 0 Then
                                .Q_w_g_l_WE.Maerz = Q_W_w_ref.Maerz * .Q_N / Deltat_w_l_Normal * ((NutzungsdauerEnergieerzeugung - .t_w_Pn_day_WE.Maerz) * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Maerz - Betriebstage.Maerz, 0) + .t_w_Pn_day_WE.Maerz * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Maerz))
                            Else
                                .Q_w_g_l_WE.Maerz = 0
                            End If
                            If .Q_w_outg_mit_Solarabzug_WE.April > 0 Then
                                .Q_w_g_l_WE.April = Q_W_w_ref.April * .Q_N / Deltat_w_l_Normal * ((NutzungsdauerEnergieerzeugung - .t_w_Pn_day_WE.April) * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.April - Betriebstage.April, 0) + .t_w_Pn_day_WE.April * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.April))
                            Else
                                .Q_w_g_l_WE.April = 0
                            End If
                            If .Q_w_outg_mit_Solarabzug_WE.Mai > 0 Then
                                .Q_w_g_l_WE.Mai = Q_W_w_ref.Mai * .Q_N / Deltat_w_l_Normal * ((NutzungsdauerEnergieerzeugung - .t_w_Pn_day_WE.Mai) * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Mai - Betriebstage.Mai, 0) + .t_w_Pn_day_WE.Mai * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Mai))
                            Else
                                .Q_w_g_l_WE.Mai = 0
                            End If
                            If .Q_w_outg_mit_Solarabzug_WE.Juni > 0 Then
                                .Q_w_g_l_WE.Juni = Q_W_w_ref.Juni * .Q_N / Deltat_w_l_Normal * ((NutzungsdauerEnergieerzeugung - .t_w_Pn_day_WE.Juni) * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Juni - Betriebstage.Juni, 0) + .t_w_Pn_day_WE.Juni * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Juni))
                            Else
                                .Q_w_g_l_WE.Juni = 0
                            End If
                            If .Q_w_outg_mit_Solarabzug_WE.Juli > 0 Then
                                .Q_w_g_l_WE.Juli = Q_W_w_ref.Juli * .Q_N / Deltat_w_l_Normal * ((NutzungsdauerEnergieerzeugung - .t_w_Pn_day_WE.Juli) * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Juli - Betriebstage.Juli, 0) + .t_w_Pn_day_WE.Juli * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Juli))
                            Else
                                .Q_w_g_l_WE.Juli = 0
                            End If
                            If .Q_w_outg_mit_Solarabzug_WE.August > 0 Then
                                .Q_w_g_l_WE.August = Q_W_w_ref.August * .Q_N / Deltat_w_l_Normal * ((NutzungsdauerEnergieerzeugung - .t_w_Pn_day_WE.August) * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.August - Betriebstage.August, 0) + .t_w_Pn_day_WE.August * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.August))
                            Else
                                .Q_w_g_l_WE.August = 0
                            End If
                            If .Q_w_outg_mit_Solarabzug_WE.September > 0 Then
                                .Q_w_g_l_WE.September = Q_W_w_ref.September * .Q_N / Deltat_w_l_Normal * ((NutzungsdauerEnergieerzeugung - .t_w_Pn_day_WE.September) * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.September - Betriebstage.September, 0) + .t_w_Pn_day_WE.September * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.September))
                            Else
                                .Q_w_g_l_WE.September = 0
                            End If
                            If .Q_w_outg_mit_Solarabzug_WE.Oktober > 0 Then
                                .Q_w_g_l_WE.Oktober = Q_W_w_ref.Oktober * .Q_N / Deltat_w_l_Normal * ((NutzungsdauerEnergieerzeugung - .t_w_Pn_day_WE.Oktober) * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Oktober - Betriebstage.Oktober, 0) + .t_w_Pn_day_WE.Oktober * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Oktober))
                            Else
                                .Q_w_g_l_WE.Oktober = 0
                            End If
                            If .Q_w_outg_mit_Solarabzug_WE.November > 0 Then
                                .Q_w_g_l_WE.November = Q_W_w_ref.November * .Q_N / Deltat_w_l_Normal * ((NutzungsdauerEnergieerzeugung - .t_w_Pn_day_WE.November) * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.November - Betriebstage.November, 0) + .t_w_Pn_day_WE.November * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.November))
                            Else
                                .Q_w_g_l_WE.November = 0
                            End If
                            If .Q_w_outg_mit_Solarabzug_WE.Dezember > 0 Then
                                .Q_w_g_l_WE.Dezember = Q_W_w_ref.Dezember * .Q_N / Deltat_w_l_Normal * ((NutzungsdauerEnergieerzeugung - .t_w_Pn_day_WE.Dezember) * Max(Bilanzanteil / 365 * Konstante.Anzahl_Tage.Dezember - Betriebstage.Dezember, 0) + .t_w_Pn_day_WE.Dezember * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Dezember))
                            Else
                                .Q_w_g_l_WE.Dezember = 0
                            End If
                        Else
                            .Q_w_g_l_WE = Nullnummer(0)
                        End If

                End Select

                'Q_w_g_aux   Gl. (A.8)
                Select Case Nutzung

                    ' Q_w_g_aux_Normal has no demand check and no Erzeuger_Zone check, so every
                    ' month gets a value. It uses Waermeueberg_Regelung, which depends on the
                    ' generator type and the electric-control flag.
                    Case VarNutzung.Nutz

                        ' Auxiliary energy for normal use is Deltat_w_g_Normal times full-load
                        ' hours times the active days, Bilanzanteil / 365 * days of the month,
                        ' plus Waermeueberg_Regelung times the remaining hours of the day times
                        ' calendar days minus Betriebstage, floored at 0. Example: 0.1895 *
                        ' 0.806 * 18.6 = 2.84, plus 0.015 * 23.19 * (31 - 15) = 5.57, gives
                        ' 8.4.
                        .Q_w_g_aux_Normal.Januar = Deltat_w_g_Normal * .t_w_Pn_day_Normal.Januar * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Januar) + Waermeueberg_Regelung * (24 - .t_w_Pn_day_Normal.Januar) * Max(Konstante.Anzahl_Tage.Januar - Betriebstage.Januar, 0)
                        ' February example with 28 days, share 0.6, Betriebstage 20 and 0.893
                        ' full-load hours: 0.1895 * 0.893 * 16.8 = 2.84, plus 0.015 * 23.107 * 8 =
                        ' 2.77, gives 5.61.
                        .Q_w_g_aux_Normal.Februar = Deltat_w_g_Normal * .t_w_Pn_day_Normal.Februar * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Februar) + Waermeueberg_Regelung * (24 - .t_w_Pn_day_Normal.Februar) * Max(Konstante.Anzahl_Tage.Februar - Betriebstage.Februar, 0)
                        .Q_w_g_aux_Normal.Maerz = Deltat_w_g_Normal * .t_w_Pn_day_Normal.Maerz * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Maerz) + Waermeueberg_Regelung * (24 - .t_w_Pn_day_Normal.Maerz) * Max(Konstante.Anzahl_Tage.Maerz - Betriebstage.Maerz, 0)
                        .Q_w_g_aux_Normal.April = Deltat_w_g_Normal * .t_w_Pn_day_Normal.April * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.April) + Waermeueberg_Regelung * (24 - .t_w_Pn_day_Normal.April) * Max(Konstante.Anzahl_Tage.April - Betriebstage.April, 0)
                        .Q_w_g_aux_Normal.Mai = Deltat_w_g_Normal * .t_w_Pn_day_Normal.Mai * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Mai) + Waermeueberg_Regelung * (24 - .t_w_Pn_day_Normal.Mai) * Max(Konstante.Anzahl_Tage.Mai - Betriebstage.Mai, 0)
                        .Q_w_g_aux_Normal.Juni = Deltat_w_g_Normal * .t_w_Pn_day_Normal.Juni * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Juni) + Waermeueberg_Regelung * (24 - .t_w_Pn_day_Normal.Juni) * Max(Konstante.Anzahl_Tage.Juni - Betriebstage.Juni, 0)
                        ' In a month clamped to 0 demand, the first term is 0 and the second is
                        ' Waermeueberg_Regelung * 24 * standby days. Example with 0.015 and 31 -
                        ' 15 = 16 days: 5.76.
                        .Q_w_g_aux_Normal.Juli = Deltat_w_g_Normal * .t_w_Pn_day_Normal.Juli * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Juli) + Waermeueberg_Regelung * (24 - .t_w_Pn_day_Normal.Juli) * Max(Konstante.Anzahl_Tage.Juli - Betriebstage.Juli, 0)
                        .Q_w_g_aux_Normal.August = Deltat_w_g_Normal * .t_w_Pn_day_Normal.August * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.August) + Waermeueberg_Regelung * (24 - .t_w_Pn_day_Normal.August) * Max(Konstante.Anzahl_Tage.August - Betriebstage.August, 0)
                        .Q_w_g_aux_Normal.September = Deltat_w_g_Normal * .t_w_Pn_day_Normal.September * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.September) + Waermeueberg_Regelung * (24 - .t_w_Pn_day_Normal.September) * Max(Konstante.Anzahl_Tage.September - Betriebstage.September, 0)
                        .Q_w_g_aux_Normal.Oktober = Deltat_w_g_Normal * .t_w_Pn_day_Normal.Oktober * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Oktober) + Waermeueberg_Regelung * (24 - .t_w_Pn_day_Normal.Oktober) * Max(Konstante.Anzahl_Tage.Oktober - Betriebstage.Oktober, 0)
                        .Q_w_g_aux_Normal.November = Deltat_w_g_Normal * .t_w_Pn_day_Normal.November * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.November) + Waermeueberg_Regelung * (24 - .t_w_Pn_day_Normal.November) * Max(Konstante.Anzahl_Tage.November - Betriebstage.November, 0)
                        ' The standby days here are the full calendar month minus Betriebstage,
                        ' not the active days, so Bilanzanteil affects only the first term. A
                        ' share of 0.6 or 1 leaves the second term the same.
                        .Q_w_g_aux_Normal.Dezember = Deltat_w_g_Normal * .t_w_Pn_day_Normal.Dezember * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Dezember) + Waermeueberg_Regelung * (24 - .t_w_Pn_day_Normal.Dezember) * Max(Konstante.Anzahl_Tage.Dezember - Betriebstage.Dezember, 0)

                    Case VarNutzung.WE

                        ' Auxiliary energy for residential use takes the first term over the
                        ' active days, Bilanzanteil / 365 * days of the month, and the second
                        ' term over calendar days minus Betriebstage, floored at 0. Example:
                        ' 0.1895 * 0.806 * 18.6 = 2.84, plus 5.57, gives 8.4.
                        .Q_w_g_aux_WE.Januar = Deltat_w_g_Normal * .t_w_Pn_day_WE.Januar * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Januar) + Waermeueberg_Regelung * (24 - .t_w_Pn_day_WE.Januar) * Max(Konstante.Anzahl_Tage.Januar - Betriebstage.Januar, 0)
                        ' February residential example with 28 days, share 0.5, Betriebstage 10
                        ' and 1.071 full-load hours: 0.1895 * 1.071 * 14 = 2.84, plus 0.015 *
                        ' 22.929 * 18 = 6.19, gives 9.03.
                        .Q_w_g_aux_WE.Februar = Deltat_w_g_Normal * .t_w_Pn_day_WE.Februar * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Februar) + Waermeueberg_Regelung * (24 - .t_w_Pn_day_WE.Februar) * Max(Konstante.Anzahl_Tage.Februar - Betriebstage.Februar, 0)
                        .Q_w_g_aux_WE.Maerz = Deltat_w_g_Normal * .t_w_Pn_day_WE.Maerz * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Maerz) + Waermeueberg_Regelung * (24 - .t_w_Pn_day_WE.Maerz) * Max(Konstante.Anzahl_Tage.Maerz - Betriebstage.Maerz, 0)
                        .Q_w_g_aux_WE.April = Deltat_w_g_Normal * .t_w_Pn_day_WE.April * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.April) + Waermeueberg_Regelung * (24 - .t_w_Pn_day_WE.April) * Max(Konstante.Anzahl_Tage.April - Betriebstage.April, 0)
                        .Q_w_g_aux_WE.Mai = Deltat_w_g_Normal * .t_w_Pn_day_WE.Mai * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Mai) + Waermeueberg_Regelung * (24 - .t_w_Pn_day_WE.Mai) * Max(Konstante.Anzahl_Tage.Mai - Betriebstage.Mai, 0)
                        .Q_w_g_aux_WE.Juni = Deltat_w_g_Normal * .t_w_Pn_day_WE.Juni * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Juni) + Waermeueberg_Regelung * (24 - .t_w_Pn_day_WE.Juni) * Max(Konstante.Anzahl_Tage.Juni - Betriebstage.Juni, 0)
                        .Q_w_g_aux_WE.Juli = Deltat_w_g_Normal * .t_w_Pn_day_WE.Juli * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Juli) + Waermeueberg_Regelung * (24 - .t_w_Pn_day_WE.Juli) * Max(Konstante.Anzahl_Tage.Juli - Betriebstage.Juli, 0)
                        .Q_w_g_aux_WE.August = Deltat_w_g_Normal * .t_w_Pn_day_WE.August * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.August) + Waermeueberg_Regelung * (24 - .t_w_Pn_day_WE.August) * Max(Konstante.Anzahl_Tage.August - Betriebstage.August, 0)
                        .Q_w_g_aux_WE.September = Deltat_w_g_Normal * .t_w_Pn_day_WE.September * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.September) + Waermeueberg_Regelung * (24 - .t_w_Pn_day_WE.September) * Max(Konstante.Anzahl_Tage.September - Betriebstage.September, 0)
                        .Q_w_g_aux_WE.Oktober = Deltat_w_g_Normal * .t_w_Pn_day_WE.Oktober * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Oktober) + Waermeueberg_Regelung * (24 - .t_w_Pn_day_WE.Oktober) * Max(Konstante.Anzahl_Tage.Oktober - Betriebstage.Oktober, 0)
                        .Q_w_g_aux_WE.November = Deltat_w_g_Normal * .t_w_Pn_day_WE.November * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.November) + Waermeueberg_Regelung * (24 - .t_w_Pn_day_WE.November) * Max(Konstante.Anzahl_Tage.November - Betriebstage.November, 0)
                        ' For types 8, 27, 28 and 29 with the electric control set,
                        ' Waermeueberg_Regelung is 0 and only the first term is left. In the
                        ' February example above that is 2.84.
                        .Q_w_g_aux_WE.Dezember = Deltat_w_g_Normal * .t_w_Pn_day_WE.Dezember * (Bilanzanteil / 365 * Konstante.Anzahl_Tage.Dezember) + Waermeueberg_Regelung * (24 - .t_w_Pn_day_WE.Dezember) * Max(Konstante.Anzahl_Tage.Dezember - Betriebstage.Dezember, 0)

                End Select

                If Not DLL_Referenzgebaeude Then
                    Dim Nennleistung As Integer = CInt(DLL_Zone_Ergebnisse.Q_N)
                End If

            End With

        Catch ex As Exception
            ' The exception is shown and not rethrown, so the caller goes on with whatever
            ' result fields were written before the failure.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

End Class
