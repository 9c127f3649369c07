' Computes, for one zone and one usage case (Nutz or WE), the monthly hot-water figures of a
' fuel-fired boiler and writes them into the zone result record DLL_Zone_Ergebnisse. It first
' removes the solar yield from the generator output, clamps each month at zero and sums the year.
' A coefficient row chosen by Erzeuger_Typ then turns the nominal power .Q_N into efficiency,
' distribution and auxiliary figures. Daily run hours come next; they feed the three monthly
' records Q_w_g, Q_w_g_l and Q_w_g_aux, so the run-hour step must come before those three. Inputs
' are shared state: DLL_Zone with its Warmwasser entry at DLL_Anlagennummer, the per-usage
' v_i_Erzeuger values, and earlier results such as .Q_w_outg_ohne_Solarabzug_*, .Q_w_sol_*, .Q_N
' and .Verteilung_z.
Imports DLL_Structure
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_8_2018

    ''' <summary>
    ''' Fills the Q_w_* monthly result fields for the usage case named by Nutzung, which chooses the
    ''' _Normal or the _WE fields as both inputs and outputs throughout.
    ''' .Q_w_outg_ohne_Solarabzug_*, .Q_w_sol_*, .Q_N and .Verteilung_z must hold values before the
    ''' call. Call it once per usage case to fill both halves. If Nutzung matches neither case, no
    ''' Select Case finds a branch, so no result field is written and only local zeros pass through
    ''' the arithmetic.
    ''' </summary>
    Sub Berechnung_Warmwasser_Brennstoffgespeiste_Systeme(ByVal Nutzung As VarNutzung)
        ' Any exception raised in the body is shown in a message box with its stack trace, and the
        ' sub then returns. Months and records already written keep their new values, and later
        ' ones keep their old values. Division by zero in Single arithmetic raises no exception:
        ' it yields Infinity or NaN, which flows into the results and never reaches this handler.
        Try
            ' Every leading-dot member reads or writes the zone result record. DLL_Zone and the
            ' v_i_Erzeuger sets are only read, never written, in this sub.
            With DLL_Zone_Ergebnisse

                Dim Warmwasser_Bezugsflaeche As Single = DLL_Zone.Nettoflaeche : If DLL_Zone.RichtwerteWW_Bezugsflaeche_Aktiv Then Warmwasser_Bezugsflaeche = DLL_Zone.RichtwerteWW_Bezugsflaeche

                ''''''''''''''''''''''''''''
                Dim Anteil As Single
                ' Beheizungstage_Jahr and Nutzungsdauer_Tag are set only inside the Nutzung
                ' branches, so an unmatched Nutzung leaves both at 0.
                Dim Beheizungstage_Jahr As Single
                Dim Nutzungsdauer_Tag As Single
                Dim v_i_Erzeuger As VarErgebnisse
                ' Both branches fill the same locals from the matching usage profile, so the rest
                ' of the sub works on one set of values whatever Nutzung is. Beheizungstage_Jahr
                ' is the year scaled by the usage share: a Bilanzanteil of 0.7 gives 255.5 days.
                ' Each later Beheizungstage_Jahr / 365 * Anzahl_Tage term turns this back into 0.7
                ' of a month, e.g. 21.7 of January's 31 days.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        Beheizungstage_Jahr = 365 * DLL_Zone.Bilanzanteil_Normal
                        ' Nutzungsdauer_Tag is the number of daily hours that
                        ' Berechnung_Nutzungsdauer derives from the profile's start and end times.
                        ' Later steps subtract the daily run hours from it, so a value smaller
                        ' than the run hours makes the standby and idle terms negative.
                        Nutzungsdauer_Tag = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)
                        ' v_i_Erzeuger supplies the twelve monthly values that theta_i_p_b
                        ' subtracts from the mixed distribution temperature. It starts as the
                        ' usage-specific set and may be replaced just below.
                        v_i_Erzeuger = DLL_v_i_Erzeuger_Normal
                        Anteil = DLL_Zone.Bilanzanteil_Normal
                    Case VarNutzung.WE
                        ' The WE branch uses the WE share for both the day count and the usage
                        ' profile. The same share therefore scales every monthly day term in the
                        ' WE outputs.
                        Beheizungstage_Jahr = 365 * DLL_Zone.Bilanzanteil_WE
                        Nutzungsdauer_Tag = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)
                        v_i_Erzeuger = DLL_v_i_Erzeuger_WE
                        Anteil = DLL_Zone.Bilanzanteil_WE
                End Select
                '' Anpassung für unbeheizte Zone
                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Zone = 0 Then
                    ' A generator zone number of exactly 0 replaces all twelve values with those
                    ' from Tabelle_9_unbeheizt. The Q_w_g_l step tests for a zone number above 0,
                    ' so 0 also zeroes that record. A negative zone number zeroes Q_w_g_l as well
                    ' but keeps the usage-specific values here.
                    v_i_Erzeuger = Tabelle_9_unbeheizt()
                End If
                ''''''''''''''''''''''''''''

                ''''''''''''''''''''''''''''
                '    "4.5.2	Nutzwärmebedarf für Warmwasser", S.116
                '4.2.9.11 Solaranlage :S.139
                '    Berücksichtigung von 4.2.9.11 Solaranlage. Nach Norm werden nun in der Endenergiebedarf Berechnung de 
                'solaren Gewinne Q_w_Sol abgezogen. Dies muss berücksichtigt werden.
                Select Case Nutzung
                    ' Solar yield is subtracted from the generator output month by month. Each
                    ' negative difference is then set to 0 before the year is summed, so a month
                    ' with more solar yield than demand counts as zero demand and does not reduce
                    ' other months. Example: 300 minus 120 leaves 180, while 80 minus 120 gives
                    ' -40, which is stored as 0.
                    Case VarNutzung.Nutz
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
                        ' The clamp must run after all twelve subtractions and before the annual
                        ' sum; summing first would let negative months lower the year. All later
                        ' steps read only these clamped values, and their > 0 tests treat 0 as a
                        ' month with no remaining demand.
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
                        ' Jahr is taken from the twelve months after clamping, so it is never
                        ' smaller than the sum of the positive months.
                        .Q_w_outg_mit_Solarabzug_Normal.Jahr = Jahressumme(.Q_w_outg_mit_Solarabzug_Normal)
                    ' This branch repeats the subtraction, clamp and annual sum field for field on
                    ' the _WE fields. A change to one branch needs the matching change in the
                    ' other, or the two usage cases will follow different rules.
                    Case VarNutzung.WE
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
                        ' As in the Nutz branch, the WE annual value is summed only after the
                        ' clamp.
                        .Q_w_outg_mit_Solarabzug_WE.Jahr = Jahressumme(.Q_w_outg_mit_Solarabzug_WE)
                End Select
                ''''''''''''''''''''''''''''

                ''''''''''''''''''''''''''''
                '    "6.9 Energieträger", S.161 ff.
                '    "10.4 Warmwasser", S.175

                ' Tabelle 35 – Kesselgeraden zur Berechnung der Bereitstellungsverluste beheizter Zonen nach EnEV 2009, S.176
                '(a,b,a1,b1,thetta_1,thetta_2,c,thetta_3,zf,zg)
                Dim a As Single
                Dim b As Single
                Dim a1 As Single
                Dim b1 As Single
                Dim thetta_1 As Single
                Dim thetta_2 As Single
                Dim c As Single
                Dim thetta_3 As Single
                Dim zf As Single
                Dim zg As Single
                Dim gh As Boolean
                Dim zg_aus_Liste As Boolean
                ' Dammung selects the factor fc further down: False gives 0.75 and True gives 0.5.
                ' Only cases 5, 6 and 30 to 32 set it to True.
                Dim Dammung As Boolean
                ' sk is True only for cases 8 and 27 to 29. For those cases the zone's electric
                ' boiler control flag can set the pump and burner auxiliary figure to 0.
                Dim sk As Boolean

                ' Erzeuger_Typ selects one row of coefficients, each used as a function of .Q_N: a
                ' and b feed Q_H_ce_d_b, a1 and b1 feed Q_H_ce_i_b, thetta_1, thetta_2 and c feed
                ' Hilfsenergie_Kessel, and thetta_3, zf and zg feed Hilfsenergie_Pumpe_Brenner. A
                ' type with no Case here, such as 0, 15 to 19 or above 39, leaves every
                ' coefficient at 0. Both auxiliary figures are then 0 and Q_H_ce_d_b is 0, so the
                ' Q_w_g_l division yields NaN.
                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ
                    Case 1 '	Konstanttemperaturkessel ab Baujahr 1994
                        ' Case 1 example with .Q_N = 20. Q_H_ce_d_b = (89 + 1 * log10 20) / 100 =
                        ' 0.903, and Q_H_ce_i_b = 7 * 20^-0.37 / 100 ≈ 0.0231. Hilfsenergie_Kessel
                        ' = 45 * 20^0.48 / 1000 ≈ 0.190, and Hilfsenergie_Pumpe_Brenner = (15 + 0
                        ' * 20^0) / 1000 = 0.015.
                        a = 89 : b = 1 : a1 = 7 : b1 = -0.37 : thetta_1 = 0 : thetta_2 = 45 : c = 0.48 : thetta_3 = 15
                        zf = 0 : zg = 0 : gh = False : zg_aus_Liste = False : Dammung = False : sk = False

                    Case 2 '	Konstanttemperaturkessel Baujahr 1987 bis 1994
                        ' Cases 1 to 4 differ only in a, a1 and b1. Along these rows Q_H_ce_d_b
                        ' steps from 0.89 to 0.94 plus log10(Q_N) / 100, while both auxiliary
                        ' figures stay the same.
                        a = 91 : b = 1 : a1 = 7 : b1 = -0.37 : thetta_1 = 0 : thetta_2 = 45 : c = 0.48 : thetta_3 = 15
                        zf = 0 : zg = 0 : gh = False : zg_aus_Liste = False : Dammung = False : sk = False

                    Case 3 '	Konstanttemperaturkessel Baujahr 1978 bis 1986
                        a = 92 : b = 1 : a1 = 4 : b1 = -0.4 : thetta_1 = 0 : thetta_2 = 45 : c = 0.48 : thetta_3 = 15
                        zf = 0 : zg = 0 : gh = False : zg_aus_Liste = False : Dammung = False : sk = False

                    Case 4 '	Konstanttemperaturkessel Baujahr bis 1977
                        a = 94 : b = 1 : a1 = 4 : b1 = -0.4 : thetta_1 = 0 : thetta_2 = 45 : c = 0.48 : thetta_3 = 15
                        zf = 0 : zg = 0 : gh = False : zg_aus_Liste = False : Dammung = False : sk = False

                    Case 5 '	NT-Heizwertkessel ab Baujahr 1994 (Eintrag in Geraden auf KV004) oder mit W-Schalter oder mit W-Marke
                        ' With thetta_1 = 40, thetta_2 = 0.35 and c = 1, the boiler auxiliary is
                        ' linear in power: at .Q_N = 20 it is (40 + 0.35 * 20) / 1000 = 0.047.
                        ' Dammung = True here selects fc = 0.5.
                        a = 85.5 : b = 1.5 : a1 = 6 : b1 = -0.32 : thetta_1 = 40 : thetta_2 = 0.35 : c = 1 : thetta_3 = 15
                        zf = 0 : zg = 0 : gh = False : zg_aus_Liste = False : Dammung = True : sk = False

                    Case 6 '	NT-Heizwertkessel Baujahr 1987 bis 1993 (Eintrag in Geraden auf KV004) oder alte 3-Speichenmarke
                        a = 88.5 : b = 1.5 : a1 = 4.5 : b1 = -0.4 : thetta_1 = 40 : thetta_2 = 0.35 : c = 1 : thetta_3 = 15
                        zf = 0 : zg = 0 : gh = False : zg_aus_Liste = False : Dammung = True : sk = False

                    Case 7 '	Brennwertkessel
                        ' Case 7 shares every coefficient with case 10 except a, which is 84
                        ' instead of 86. This lowers Q_H_ce_d_b by 0.02 at any power.
                        a = 84 : b = 1.5 : a1 = 7 : b1 = -0.37 : thetta_1 = 0 : thetta_2 = 45 : c = 0.48 : thetta_3 = 15
                        zf = 0 : zg = 0 : gh = False : zg_aus_Liste = False : Dammung = False : sk = False

                    Case 8 '	Brennwertkessel mit W-Marke Baujahr ab 1994 oder ohne B
                        ' Case 8 carries the case 10 coefficients but sets sk. Among cases 1 to 14
                        ' it is the only row where the electric control flag can set the pump and
                        ' burner auxiliary to 0.
                        a = 86 : b = 1.5 : a1 = 7 : b1 = -0.37 : thetta_1 = 0 : thetta_2 = 45 : c = 0.48 : thetta_3 = 15
                        zf = 0 : zg = 0 : gh = False : zg_aus_Liste = False : Dammung = False : sk = True

                    Case 9 '	NT-Kessel mit W-Schalter oder W-Marke oder ab 1994 mit Niedertemperaturkessel-Eintrag oder NT-Kessel Baujahr 1987 bis 1993 ohne Eintrag auf KV004
                        ' Cases 9 and 12 hold identical values, and so do cases 10 and 11. Editing
                        ' one row of a pair does not change its twin.
                        a = 88.5 : b = 1.5 : a1 = 4.25 : b1 = -0.4 : thetta_1 = 0 : thetta_2 = 45 : c = 0.48 : thetta_3 = 15
                        zf = 0 : zg = 0 : gh = False : zg_aus_Liste = False : Dammung = False : sk = False

                    Case 10 '	Konstanttemperaturkessel mit W-Marke oder ab 1994 ohne Eintrag auf KV004
                        a = 86 : b = 1.5 : a1 = 7 : b1 = -0.37 : thetta_1 = 0 : thetta_2 = 45 : c = 0.48 : thetta_3 = 15
                        zf = 0 : zg = 0 : gh = False : zg_aus_Liste = False : Dammung = False : sk = False

                    Case 11 '	Konstanttemperaturkessel mit W-Schalter oder mit W-Marke oder ab 1994 mit Kessel-Eintrag auf KV004
                        a = 86 : b = 1.5 : a1 = 7 : b1 = -0.37 : thetta_1 = 0 : thetta_2 = 45 : c = 0.48 : thetta_3 = 15
                        zf = 0 : zg = 0 : gh = False : zg_aus_Liste = False : Dammung = False : sk = False

                    Case 12 '	NT-Kessel mit W-Schalter oder mit W-Marke oder ab 1994 mit Niedertemperaturkessel-Eintrag auf KV004 oder NT-Kessel Baujahr 1987 bis 1993 ohne Eintrag auf KV004
                        a = 88.5 : b = 1.5 : a1 = 4.25 : b1 = -0.4 : thetta_1 = 0 : thetta_2 = 45 : c = 0.48 : thetta_3 = 15
                        zf = 0 : zg = 0 : gh = False : zg_aus_Liste = False : Dammung = False : sk = False

                    Case 13 '	Schwerölkessel (mit W-Schalter oder W-Marke, oder ab 1994 ohne Eintrag auf KV004)
                        ' For cases 13 and 14 b1 is 0, so Q_H_ce_i_b is a1 / 100 at any power
                        ' because Q_N^0 is 1. That gives 0.022 for case 13 and 0.012 for case 14.
                        a = 86 : b = 1.5 : a1 = 2.2 : b1 = 0 : thetta_1 = 0 : thetta_2 = 45 : c = 0.48 : thetta_3 = 15
                        zf = 0 : zg = 0 : gh = True : zg_aus_Liste = False : Dammung = False : sk = False

                    Case 14 '	Leichtölkessel (mit W-Schalter oder W-Marke oder ab 1994 ohne Eintrag auf KV004 )
                        a = 86 : b = 1.5 : a1 = 1.2 : b1 = 0 : thetta_1 = 0 : thetta_2 = 45 : c = 0.48 : thetta_3 = 15
                        zf = 0 : zg = 0 : gh = True : zg_aus_Liste = False : Dammung = False : sk = False

                    Case 20, 21, 22 '	Spezialkessel für Gas Baujahr <= 1989: Standardheizkessel (ab Baujahr 1989 siehe 23/24/25), mit W-Schalter oder W.Marke)
                        ' Cases 20 to 22 share one row. zf = 0.2 and zg = 1 make the pump and
                        ' burner auxiliary grow with power: (5 + 0.2 * 20) / 1000 = 0.009 at .Q_N
                        ' = 20. The boiler auxiliary is (40 + 2 * 20) / 1000 = 0.08.
                        a = 92 : b = 0.5 : a1 = 3 : b1 = -0.2 : thetta_1 = 40 : thetta_2 = 2 : c = 1 : thetta_3 = 5
                        zf = 0.2 : zg = 1 : gh = False : zg_aus_Liste = False : Dammung = False : sk = False

                    Case 23, 24, 25 '	Spezialkessel für Gas Baujahr 1989-1993, bzw. mit W-Schalter oder mit W.Marke des alten Typs
                        ' Cases 23 to 25 differ from 20 to 22 in a, a1, thetta_2, thetta_3 and zf.
                        ' At .Q_N = 20 the boiler auxiliary becomes (40 + 3 * 20) / 1000 = 0.1,
                        ' and the pump and burner auxiliary becomes (15 + 0.1 * 20) / 1000 =
                        ' 0.017.
                        a = 91.5 : b = 0.5 : a1 = 4 : b1 = -0.2 : thetta_1 = 40 : thetta_2 = 3 : c = 1 : thetta_3 = 15
                        zf = 0.1 : zg = 1 : gh = False : zg_aus_Liste = False : Dammung = False : sk = False

                    Case 26 '	Spezialkessel für Gas Baujahr ab 1994
                        ' With a = 100 and b = 1, Q_H_ce_d_b is exactly 1 at .Q_N = 1 and exceeds
                        ' 1 above it, e.g. (100 + 1.301) / 100 = 1.013 at 20.
                        a = 100 : b = 1 : a1 = 3 : b1 = -0.2 : thetta_1 = 40 : thetta_2 = 2 : c = 1 : thetta_3 = 5
                        zf = 0.2 : zg = 1 : gh = False : zg_aus_Liste = False : Dammung = False : sk = False

                    Case 27 '	Spezialkessel für Gas Baujahr <= 1986: Konstanttemperaturkessel (ab Baujahr 1987 siehe 28,29)
                        ' In cases 27 to 29 thetta_2 = 0, so the boiler auxiliary is a fixed 15 /
                        ' 1000 = 0.015 at any power. These three rows also set sk.
                        a = 78 : b = 2 : a1 = 12.5 : b1 = -0.28 : thetta_1 = 15 : thetta_2 = 0 : c = 1 : thetta_3 = 15
                        zf = 0 : zg = 0 : gh = False : zg_aus_Liste = False : Dammung = False : sk = True

                    Case 28 '	Spezialkessel für Gas Baujahr 1987-1989: Konstanttemperaturkessel (ab Baujahr 1990 siehe 29)
                        a = 80 : b = 2 : a1 = 10.5 : b1 = -0.28 : thetta_1 = 15 : thetta_2 = 0 : c = 1 : thetta_3 = 15
                        zf = 0 : zg = 0 : gh = False : zg_aus_Liste = False : Dammung = False : sk = True

                    Case 29 '	Spezialkessel für Gas Konstanttemperatur Baujahr >= 1990
                        a = 81 : b = 2 : a1 = 8 : b1 = -0.2 : thetta_1 = 15 : thetta_2 = 0 : c = 1 : thetta_3 = 15
                        zf = 0 : zg = 0 : gh = False : zg_aus_Liste = False : Dammung = False : sk = True

                    Case 30 '	Spezialkessel für Gas NT Baujahr <= 1989
                        ' Cases 30 to 32 use the linear boiler auxiliary of cases 5 and 6 and set
                        ' Dammung, so their Q_w_g_l values use fc = 0.5. Case 32 has the same a,
                        ' b, a1 and b1 as cases 36 and 39.
                        a = 79.5 : b = 2 : a1 = 8 : b1 = -0.27 : thetta_1 = 40 : thetta_2 = 0.35 : c = 1 : thetta_3 = 15
                        zf = 0 : zg = 0 : gh = False : zg_aus_Liste = False : Dammung = True : sk = False

                    Case 31 '	Spezialkessel für Gas NT Baujahr 1990-1993
                        a = 82.5 : b = 2 : a1 = 7 : b1 = -0.3 : thetta_1 = 40 : thetta_2 = 0.35 : c = 1 : thetta_3 = 15
                        zf = 0 : zg = 0 : gh = False : zg_aus_Liste = False : Dammung = True : sk = False

                    Case 32 '	Spezialkessel für Gas NT Baujahr >= 1993
                        a = 85 : b = 2 : a1 = 8.5 : b1 = -0.4 : thetta_1 = 40 : thetta_2 = 0.35 : c = 1 : thetta_3 = 15
                        zf = 0 : zg = 0 : gh = False : zg_aus_Liste = False : Dammung = True : sk = False

                    Case 33 '	Spezialkessel für Gas NT mit W-Marke Baujahr <= 1986
                        a = 80 : b = 2 : a1 = 9 : b1 = -0.28 : thetta_1 = 0 : thetta_2 = 45 : c = 0.48 : thetta_3 = 15
                        zf = 0 : zg = 0 : gh = False : zg_aus_Liste = False : Dammung = False : sk = False

                    Case 34 '	Spezialkessel für Gas NT mit W-Marke Baujahr 1987-1993
                        a = 82 : b = 2 : a1 = 7.5 : b1 = -0.31 : thetta_1 = 0 : thetta_2 = 45 : c = 0.48 : thetta_3 = 15
                        zf = 0 : zg = 0 : gh = False : zg_aus_Liste = False : Dammung = False : sk = False

                    Case 35
                        ' Case 35 carries exactly the coefficients of case 38.
                        a = 84 : b = 2 : a1 = 7.5 : b1 = -0.31 : thetta_1 = 0 : thetta_2 = 45 : c = 0.48 : thetta_3 = 15
                        zf = 0 : zg = 0 : gh = False : zg_aus_Liste = False : Dammung = False : sk = False

                    Case 36 '	Spezialkessel für Gas NT mit W-Marke Baujahr >= 1994
                        a = 85 : b = 2 : a1 = 8.5 : b1 = -0.4 : thetta_1 = 0 : thetta_2 = 45 : c = 0.48 : thetta_3 = 15
                        zf = 0 : zg = 0 : gh = False : zg_aus_Liste = False : Dammung = False : sk = False

                    Case 37 '	Spezialkessel für Gas Brennwert, Baujahr <= 1986
                        a = 82.5 : b = 2 : a1 = 9 : b1 = -0.28 : thetta_1 = 0 : thetta_2 = 45 : c = 0.48 : thetta_3 = 15
                        zf = 0 : zg = 0 : gh = False : zg_aus_Liste = False : Dammung = False : sk = False

                    Case 38 '	Spezialkessel für Gas Brennwert, Baujahr 1987-1993
                        a = 84 : b = 2 : a1 = 7.5 : b1 = -0.31 : thetta_1 = 0 : thetta_2 = 45 : c = 0.48 : thetta_3 = 15
                        zf = 0 : zg = 0 : gh = False : zg_aus_Liste = False : Dammung = False : sk = False

                    Case 39 '	Spezialkessel für Gas Brennwert, Baujahr >= 1994
                        ' Case 39 equals case 36 except for thetta_3 = 20. Because zf is 0, this
                        ' raises the pump and burner auxiliary from 0.015 to 0.02.
                        a = 85 : b = 2 : a1 = 8.5 : b1 = -0.4 : thetta_1 = 0 : thetta_2 = 45 : c = 0.48 : thetta_3 = 20
                        zf = 0 : zg = 0 : gh = False : zg_aus_Liste = False : Dammung = False : sk = False

                End Select
                ''''''''''''''''''''''''''''

                ''''''''''''''''''''''''''''
                ' Mittlere Verteilung
                'Diese Angaben sind im Rahmen der Energiebilanzierung für den Normalbetrieb von Kaminen, Schornsteinen und Fernheizungen zu verwenden.(Tabelle 6.9-6 S.117).
                ' Häkische Interpretation:
                'beheizte Zone: für die Berechnung wird das Jahr als "Normalbetrieb" interpretiert. Zudem interpretiere ich das als
                'die Jahreswerte,da es sich bei der Tabelle 6.9-6 um Jahreswerte handelt.(Berechnungskem für Kesselverluste Bereitstellung ist aber Monat!)
                'Normalbetrieb bedeutet Tabelle 34, also brennstoffgespeiste Kessel. In Tabelle 34 wiederum ist die Tabelle 35
                'bei den speicherbeheizten Zonen angegeben. Also ist von der Tabelle 35 bei den speicherbeheizten Zonen:
                'Mittlere Zeit ohne Warmwasserzirkulation: 24 Stunden minus Verteilung einmal Speicher,einmal Wand
                'Undämmte Verteilung: (50 °C einmal Speicher, 40 °C Wand)
                Dim Verteilung_z As Single
                Dim Verteilung_ohne_z As Single
                Dim unged_Verteilung_Speicher As Single
                Dim unged_Verteilung_Wand As Single
                Dim unged_Verteilung As Single
                ' Verteilung_z is read from the result record and must be set before this sub
                ' runs. The hours with and without circulation weight the two temperatures into
                ' one mix: 16 hours give 50 * 16 / 24 + 40 * 8 / 24 = 46.67. 24 hours give 50 and
                ' 0 hours give 40. A value above 24 makes the second weight negative and pushes
                ' the mix above 50.
                Verteilung_z = .Verteilung_z
                Verteilung_ohne_z = 24 - Verteilung_z
                unged_Verteilung_Speicher = 50 : unged_Verteilung_Wand = 40
                unged_Verteilung = unged_Verteilung_Speicher * Verteilung_z / 24 + unged_Verteilung_Wand * Verteilung_ohne_z / 24
                ''''''''''''''''''''''''''''

                ''''''''''''''''''''''''''''
                ' "6.9-26	Hilfsenergiebedarf für den Betrieb des Wärmeerzeugers", S.161
                Dim Hilfsenergie_Kessel As Single
                ' The ^ operator works in Double, and the result is narrowed to Single on
                ' assignment. At .Q_N = 0 with c = 0.48 the power term is 0, leaving thetta_1 /
                ' 1000. This value multiplies only the run-hour part of Q_w_g_aux.
                Hilfsenergie_Kessel = (thetta_1 + thetta_2 * .Q_N ^ c) / 1000
                '
                Dim Hilfsenergie_Pumpe_Brenner As Single
                ' The sk branch differs from the plain branch only when the zone's Warmwasser
                ' entry reports electric boiler control. Then the pump and burner auxiliary is 0,
                ' and the standby term of every monthly Q_w_g_aux for this usage case drops out.
                If sk Then
                    'Elektrisch betriebene Kesselregelung        

                    If DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung Then
                        Hilfsenergie_Pumpe_Brenner = 0
                    Else
                        ' With zg = 0 the power term is just zf, since Q_N^0 is 1 even at 0. With
                        ' zf = 0, as in every row outside cases 20 to 26, only thetta_3 / 1000
                        ' remains.
                        Hilfsenergie_Pumpe_Brenner = (thetta_3 + zf * .Q_N ^ zg) / 1000
                    End If

                Else
                    ' The same formula appears in the sk branch, so a change to it must be made in
                    ' both places to keep the two paths equal.
                    Hilfsenergie_Pumpe_Brenner = (thetta_3 + zf * .Q_N ^ zg) / 1000
                End If
                ' Berechnung Q_H_ce_i_b
                Dim Q_H_ce_i_b As Single
                ' Q_H_ce_i_b scales the monthly distribution values theta_i_p_b. With a negative
                ' b1 it falls as power rises: case 1 gives 0.0231 at 20 and about 0.0179 at 40. At
                ' .Q_N = 0 it becomes Infinity.
                Q_H_ce_i_b = a1 * .Q_N ^ b1 / 100
                'Berechnung Q_H_ce_d_b
                Dim Q_H_ce_d_b As Single
                ' Q_H_ce_d_b grows with the logarithm of power. It is the base of
                ' Wassertemperatur_e and the divisor in Q_w_g_l. Math.Log10 returns negative
                ' infinity for 0 and NaN for negative input, so .Q_N must be positive for finite
                ' results.
                Q_H_ce_d_b = (a + b * Math.Log10(.Q_N)) / 100
                '
                '''''''''''''''''

                ''''''''''''''''''''''''''''
                ''6.9-22	Brennstoffgespeiste Systeme, S. 159
                'Benötigt wird hier die Temperaturdifferenz, nicht das Temperaturniveau
                Dim thetta_5 As Single = 0
                ' Circulation settings 0 and 2 give 55, setting 1 gives 50, and any other setting
                ' leaves 0. Only the difference 50 - thetta_5 is used, which is -5, 0 or 50 for
                ' these three outcomes.
                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Verteilung_Zirkulation
                    Case 0, 2
                        thetta_5 = 55
                    Case 1
                        thetta_5 = 50
                End Select

                Dim Wassertemperatur_e As Single
                ' Wassertemperatur_e adds to Q_H_ce_d_b a factor from Function_Erzeuger_Kessel_K
                ' for the boiler type and energy carrier, multiplied by 50 - thetta_5. With
                ' circulation setting 1 that product is 0, so case 1 at .Q_N = 20 keeps 0.903. The
                ' result divides in both Q_w_outg_Bel_b_Aux and W_gen_aux_bel, so a sum of 0
                ' produces Infinity or NaN there.
                Wassertemperatur_e = Q_H_ce_d_b + Function_Erzeuger_Kessel_K(DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ,
                                                                             DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Energietraeger) *
                                                                             (50 - thetta_5)
                ''''''''''''''''''''''''''''

                ''''''''''''''''''''''''''''
                'Berechnung der Betriebszeit"6.9-14, 15 : Betriebsstunden der Wärmeerzeugung je Tag", S. 155
                'Tagesbetriebszeit der Wärmeerzeuger 
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Daily run hours are the clamped monthly output divided by power times
                        ' the month's usage days. Example: 300 / (20 * 31 * 1) = 0.484 hours,
                        ' while a share of 0.7 gives 300 / 434 = 0.691. A zero month gives 0. A
                        ' zero .Q_N or zero share gives Infinity, or NaN when the output is also
                        ' 0. The Q_w_g, Q_w_g_l and Q_w_g_aux steps all read these values.
                        .t_w_Pn_day_Normal.Januar = .Q_w_outg_mit_Solarabzug_Normal.Januar / (.Q_N * Konstante.Anzahl_Tage.Januar * (Beheizungstage_Jahr / 365))
                        .t_w_Pn_day_Normal.Februar = .Q_w_outg_mit_Solarabzug_Normal.Februar / (.Q_N * Konstante.Anzahl_Tage.Februar * (Beheizungstage_Jahr / 365))
                        .t_w_Pn_day_Normal.Maerz = .Q_w_outg_mit_Solarabzug_Normal.Maerz / (.Q_N * Konstante.Anzahl_Tage.Maerz * (Beheizungstage_Jahr / 365))
                        .t_w_Pn_day_Normal.April = .Q_w_outg_mit_Solarabzug_Normal.April / (.Q_N * Konstante.Anzahl_Tage.April * (Beheizungstage_Jahr / 365))
                        .t_w_Pn_day_Normal.Mai = .Q_w_outg_mit_Solarabzug_Normal.Mai / (.Q_N * Konstante.Anzahl_Tage.Mai * (Beheizungstage_Jahr / 365))
                        .t_w_Pn_day_Normal.Juni = .Q_w_outg_mit_Solarabzug_Normal.Juni / (.Q_N * Konstante.Anzahl_Tage.Juni * (Beheizungstage_Jahr / 365))
                        .t_w_Pn_day_Normal.Juli = .Q_w_outg_mit_Solarabzug_Normal.Juli / (.Q_N * Konstante.Anzahl_Tage.Juli * (Beheizungstage_Jahr / 365))
                        .t_w_Pn_day_Normal.August = .Q_w_outg_mit_Solarabzug_Normal.August / (.Q_N * Konstante.Anzahl_Tage.August * (Beheizungstage_Jahr / 365))
                        .t_w_Pn_day_Normal.September = .Q_w_outg_mit_Solarabzug_Normal.September / (.Q_N * Konstante.Anzahl_Tage.September * (Beheizungstage_Jahr / 365))
                        .t_w_Pn_day_Normal.Oktober = .Q_w_outg_mit_Solarabzug_Normal.Oktober / (.Q_N * Konstante.Anzahl_Tage.Oktober * (Beheizungstage_Jahr / 365))
                        .t_w_Pn_day_Normal.November = .Q_w_outg_mit_Solarabzug_Normal.November / (.Q_N * Konstante.Anzahl_Tage.November * (Beheizungstage_Jahr / 365))
                        .t_w_Pn_day_Normal.Dezember = .Q_w_outg_mit_Solarabzug_Normal.Dezember / (.Q_N * Konstante.Anzahl_Tage.Dezember * (Beheizungstage_Jahr / 365))
                    Case VarNutzung.WE
                        ' Same rule on the WE fields; Beheizungstage_Jahr already holds the WE
                        ' share at this point.
                        .t_w_Pn_day_WE.Januar = .Q_w_outg_mit_Solarabzug_WE.Januar / (.Q_N * Konstante.Anzahl_Tage.Januar * (Beheizungstage_Jahr / 365))
                        .t_w_Pn_day_WE.Februar = .Q_w_outg_mit_Solarabzug_WE.Februar / (.Q_N * Konstante.Anzahl_Tage.Februar * (Beheizungstage_Jahr / 365))
                        .t_w_Pn_day_WE.Maerz = .Q_w_outg_mit_Solarabzug_WE.Maerz / (.Q_N * Konstante.Anzahl_Tage.Maerz * (Beheizungstage_Jahr / 365))
                        .t_w_Pn_day_WE.April = .Q_w_outg_mit_Solarabzug_WE.April / (.Q_N * Konstante.Anzahl_Tage.April * (Beheizungstage_Jahr / 365))
                        .t_w_Pn_day_WE.Mai = .Q_w_outg_mit_Solarabzug_WE.Mai / (.Q_N * Konstante.Anzahl_Tage.Mai * (Beheizungstage_Jahr / 365))
                        .t_w_Pn_day_WE.Juni = .Q_w_outg_mit_Solarabzug_WE.Juni / (.Q_N * Konstante.Anzahl_Tage.Juni * (Beheizungstage_Jahr / 365))
                        .t_w_Pn_day_WE.Juli = .Q_w_outg_mit_Solarabzug_WE.Juli / (.Q_N * Konstante.Anzahl_Tage.Juli * (Beheizungstage_Jahr / 365))
                        .t_w_Pn_day_WE.August = .Q_w_outg_mit_Solarabzug_WE.August / (.Q_N * Konstante.Anzahl_Tage.August * (Beheizungstage_Jahr / 365))
                        .t_w_Pn_day_WE.September = .Q_w_outg_mit_Solarabzug_WE.September / (.Q_N * Konstante.Anzahl_Tage.September * (Beheizungstage_Jahr / 365))
                        .t_w_Pn_day_WE.Oktober = .Q_w_outg_mit_Solarabzug_WE.Oktober / (.Q_N * Konstante.Anzahl_Tage.Oktober * (Beheizungstage_Jahr / 365))
                        .t_w_Pn_day_WE.November = .Q_w_outg_mit_Solarabzug_WE.November / (.Q_N * Konstante.Anzahl_Tage.November * (Beheizungstage_Jahr / 365))
                        .t_w_Pn_day_WE.Dezember = .Q_w_outg_mit_Solarabzug_WE.Dezember / (.Q_N * Konstante.Anzahl_Tage.Dezember * (Beheizungstage_Jahr / 365))
                End Select
                ''''''''''''''''''''''''''''

                ''''''''''''''''''''''''''''
                'Berechnung der Umgebungstemperatur der Heizzentrale "10.4-1b: Monatlicher Wärmeabgabe der Verteilung der Kessel", S. 178
                Dim theta_i_p_b As VarErgebnisse
                ' Each month scales Q_H_ce_i_b by how far the mixed distribution temperature lies
                ' above that month's v_i_Erzeuger value, relative to 50. Example: 0.0231 * (46.67
                ' - 20) / 50 = 0.0123. If a month's v_i_Erzeuger value exceeds unged_Verteilung,
                ' the result is negative and lowers the Q_w_g and Q_w_g_l figures built on it.
                ' These values feed both W_gen_aux_bel and Q_w_i_p_trans_b.
                theta_i_p_b.Januar = Q_H_ce_i_b * ((unged_Verteilung - v_i_Erzeuger.Januar) / 50)
                theta_i_p_b.Februar = Q_H_ce_i_b * ((unged_Verteilung - v_i_Erzeuger.Februar) / 50)
                theta_i_p_b.Maerz = Q_H_ce_i_b * ((unged_Verteilung - v_i_Erzeuger.Maerz) / 50)
                theta_i_p_b.April = Q_H_ce_i_b * ((unged_Verteilung - v_i_Erzeuger.April) / 50)
                theta_i_p_b.Mai = Q_H_ce_i_b * ((unged_Verteilung - v_i_Erzeuger.Mai) / 50)
                theta_i_p_b.Juni = Q_H_ce_i_b * ((unged_Verteilung - v_i_Erzeuger.Juni) / 50)
                theta_i_p_b.Juli = Q_H_ce_i_b * ((unged_Verteilung - v_i_Erzeuger.Juli) / 50)
                theta_i_p_b.August = Q_H_ce_i_b * ((unged_Verteilung - v_i_Erzeuger.August) / 50)
                theta_i_p_b.September = Q_H_ce_i_b * ((unged_Verteilung - v_i_Erzeuger.September) / 50)
                theta_i_p_b.Oktober = Q_H_ce_i_b * ((unged_Verteilung - v_i_Erzeuger.Oktober) / 50)
                theta_i_p_b.November = Q_H_ce_i_b * ((unged_Verteilung - v_i_Erzeuger.November) / 50)
                theta_i_p_b.Dezember = Q_H_ce_i_b * ((unged_Verteilung - v_i_Erzeuger.Dezember) / 50)
                Dim fc As Single
                ' By the code, Dammung = False selects 0.75 and Dammung = True selects 0.5. fc
                ' scales only Q_w_g_l, through Q_w_i_p_trans_b. Q_w_g uses theta_i_p_b unscaled.
                If Not Dammung Then 'gedämmte Verteilung
                    fc = 0.75 '(praxisübliche Dämmung entsprechend EnEV oder besser),s.178 unten
                Else 'ungedämmte Verteilung
                    fc = 0.5 '(einfach wärmegedämmt,s.178 unten links)
                End If
                Dim Q_w_i_p_trans_b As VarErgebnisse
                ' Each month is theta_i_p_b times fc, e.g. 0.75 * 0.0123 = 0.0092. Only the
                ' Q_w_g_l step reads these values.
                Q_w_i_p_trans_b.Januar = fc * theta_i_p_b.Januar
                Q_w_i_p_trans_b.Februar = fc * theta_i_p_b.Februar
                Q_w_i_p_trans_b.Maerz = fc * theta_i_p_b.Maerz
                Q_w_i_p_trans_b.April = fc * theta_i_p_b.April
                Q_w_i_p_trans_b.Mai = fc * theta_i_p_b.Mai
                Q_w_i_p_trans_b.Juni = fc * theta_i_p_b.Juni
                Q_w_i_p_trans_b.Juli = fc * theta_i_p_b.Juli
                Q_w_i_p_trans_b.August = fc * theta_i_p_b.August
                Q_w_i_p_trans_b.September = fc * theta_i_p_b.September
                Q_w_i_p_trans_b.Oktober = fc * theta_i_p_b.Oktober
                Q_w_i_p_trans_b.November = fc * theta_i_p_b.November
                Q_w_i_p_trans_b.Dezember = fc * theta_i_p_b.Dezember
                ''''''''''''''''''''''''''''

                ''''''''''''''''''''''''''''
                '6.9-26 Hilfsenergiebedarf für den Betrieb des Wärmeerzeugers, S. 161 u.
                '10.4-14
                Dim f_p As Single
                ' f_p is the Faktor_fHS_HI entry of Konstante.Primaerenergiefaktor for the
                ' generator's energy carrier. The same value enters both Q_w_outg_Bel_b_Aux and
                ' W_gen_aux_bel.
                f_p = Konstante.Primaerenergiefaktor(DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Energietraeger).Faktor_fHS_HI
                ' Both records are locals that feed only Q_w_g. Months left unfilled when Nutzung
                ' matches no case stay 0.
                Dim Q_w_outg_Bel_b_Aux As VarErgebnisse
                Dim W_gen_aux_bel As VarErgebnisse
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' The month's clamped output is spread over 24 hours of each usage day and
                        ' scaled by (f_p - Wassertemperatur_e) / Wassertemperatur_e. Example with
                        ' an assumed f_p of 1.1 and Wassertemperatur_e of 0.903: the ratio is
                        ' 0.218 and 300 / (24 * 31) = 0.403, giving 0.088. If f_p is below
                        ' Wassertemperatur_e the value is negative.
                        Q_w_outg_Bel_b_Aux.Januar = (f_p - Wassertemperatur_e) / Wassertemperatur_e * _
                    (.Q_w_outg_mit_Solarabzug_Normal.Januar / (24 * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Januar)))
                        Q_w_outg_Bel_b_Aux.Februar = (f_p - Wassertemperatur_e) / Wassertemperatur_e * _
                    (.Q_w_outg_mit_Solarabzug_Normal.Februar / (24 * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Februar)))
                        Q_w_outg_Bel_b_Aux.Maerz = (f_p - Wassertemperatur_e) / Wassertemperatur_e * _
                    (.Q_w_outg_mit_Solarabzug_Normal.Maerz / (24 * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Maerz)))
                        Q_w_outg_Bel_b_Aux.April = (f_p - Wassertemperatur_e) / Wassertemperatur_e * _
                    (.Q_w_outg_mit_Solarabzug_Normal.April / (24 * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.April)))
                        Q_w_outg_Bel_b_Aux.Mai = (f_p - Wassertemperatur_e) / Wassertemperatur_e * _
                    (.Q_w_outg_mit_Solarabzug_Normal.Mai / (24 * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Mai)))
                        Q_w_outg_Bel_b_Aux.Juni = (f_p - Wassertemperatur_e) / Wassertemperatur_e * _
                    (.Q_w_outg_mit_Solarabzug_Normal.Juni / (24 * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Juni)))
                        Q_w_outg_Bel_b_Aux.Juli = (f_p - Wassertemperatur_e) / Wassertemperatur_e * _
                    (.Q_w_outg_mit_Solarabzug_Normal.Juli / (24 * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Juli)))
                        Q_w_outg_Bel_b_Aux.August = (f_p - Wassertemperatur_e) / Wassertemperatur_e * _
                    (.Q_w_outg_mit_Solarabzug_Normal.August / (24 * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.August)))
                        Q_w_outg_Bel_b_Aux.September = (f_p - Wassertemperatur_e) / Wassertemperatur_e * _
                    (.Q_w_outg_mit_Solarabzug_Normal.September / (24 * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.September)))
                        Q_w_outg_Bel_b_Aux.Oktober = (f_p - Wassertemperatur_e) / Wassertemperatur_e * _
                    (.Q_w_outg_mit_Solarabzug_Normal.Oktober / (24 * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Oktober)))
                        Q_w_outg_Bel_b_Aux.November = (f_p - Wassertemperatur_e) / Wassertemperatur_e * _
                    (.Q_w_outg_mit_Solarabzug_Normal.November / (24 * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.November)))
                        Q_w_outg_Bel_b_Aux.Dezember = (f_p - Wassertemperatur_e) / Wassertemperatur_e * _
                    (.Q_w_outg_mit_Solarabzug_Normal.Dezember / (24 * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Dezember)))
                        ' W_gen_aux_bel covers the usage hours without burner operation:
                        ' theta_i_p_b times .Q_N / Wassertemperatur_e times (Nutzungsdauer_Tag -
                        ' run hours) times f_p. Example: 0.0123 * (20 / 0.903) * (12 - 0.484) *
                        ' 1.1 ≈ 3.45. It reads the run hours, so the run-hour step for this usage
                        ' case must already have run.
                        W_gen_aux_bel.Januar = theta_i_p_b.Januar * (.Q_N / Wassertemperatur_e) * (Nutzungsdauer_Tag - .t_w_Pn_day_Normal.Januar) * f_p
                        W_gen_aux_bel.Februar = theta_i_p_b.Februar * (.Q_N / Wassertemperatur_e) * (Nutzungsdauer_Tag - .t_w_Pn_day_Normal.Februar) * f_p
                        W_gen_aux_bel.Maerz = theta_i_p_b.Maerz * (.Q_N / Wassertemperatur_e) * (Nutzungsdauer_Tag - .t_w_Pn_day_Normal.Maerz) * f_p
                        W_gen_aux_bel.April = theta_i_p_b.April * (.Q_N / Wassertemperatur_e) * (Nutzungsdauer_Tag - .t_w_Pn_day_Normal.April) * f_p
                        W_gen_aux_bel.Mai = theta_i_p_b.Mai * (.Q_N / Wassertemperatur_e) * (Nutzungsdauer_Tag - .t_w_Pn_day_Normal.Mai) * f_p
                        W_gen_aux_bel.Juni = theta_i_p_b.Juni * (.Q_N / Wassertemperatur_e) * (Nutzungsdauer_Tag - .t_w_Pn_day_Normal.Juni) * f_p
                        W_gen_aux_bel.Juli = theta_i_p_b.Juli * (.Q_N / Wassertemperatur_e) * (Nutzungsdauer_Tag - .t_w_Pn_day_Normal.Juli) * f_p
                        W_gen_aux_bel.August = theta_i_p_b.August * (.Q_N / Wassertemperatur_e) * (Nutzungsdauer_Tag - .t_w_Pn_day_Normal.August) * f_p
                        W_gen_aux_bel.September = theta_i_p_b.September * (.Q_N / Wassertemperatur_e) * (Nutzungsdauer_Tag - .t_w_Pn_day_Normal.September) * f_p
                        W_gen_aux_bel.Oktober = theta_i_p_b.Oktober * (.Q_N / Wassertemperatur_e) * (Nutzungsdauer_Tag - .t_w_Pn_day_Normal.Oktober) * f_p
                        W_gen_aux_bel.November = theta_i_p_b.November * (.Q_N / Wassertemperatur_e) * (Nutzungsdauer_Tag - .t_w_Pn_day_Normal.November) * f_p
                        W_gen_aux_bel.Dezember = theta_i_p_b.Dezember * (.Q_N / Wassertemperatur_e) * (Nutzungsdauer_Tag - .t_w_Pn_day_Normal.Dezember) * f_p
                    Case VarNutzung.WE
                        ' The WE branch uses the WE output and run hours. f_p, Wassertemperatur_e,
                        ' theta_i_p_b and Nutzungsdauer_Tag are shared with the Nutz branch, and
                        ' the last of these was already taken from the WE profile at the start.
                        Q_w_outg_Bel_b_Aux.Januar = (f_p - Wassertemperatur_e) / Wassertemperatur_e * _
                    (.Q_w_outg_mit_Solarabzug_WE.Januar / (24 * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Januar)))
                        Q_w_outg_Bel_b_Aux.Februar = (f_p - Wassertemperatur_e) / Wassertemperatur_e * _
                    (.Q_w_outg_mit_Solarabzug_WE.Februar / (24 * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Februar)))
                        Q_w_outg_Bel_b_Aux.Maerz = (f_p - Wassertemperatur_e) / Wassertemperatur_e * _
                    (.Q_w_outg_mit_Solarabzug_WE.Maerz / (24 * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Maerz)))
                        Q_w_outg_Bel_b_Aux.April = (f_p - Wassertemperatur_e) / Wassertemperatur_e * _
                    (.Q_w_outg_mit_Solarabzug_WE.April / (24 * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.April)))
                        Q_w_outg_Bel_b_Aux.Mai = (f_p - Wassertemperatur_e) / Wassertemperatur_e * _
                    (.Q_w_outg_mit_Solarabzug_WE.Mai / (24 * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Mai)))
                        Q_w_outg_Bel_b_Aux.Juni = (f_p - Wassertemperatur_e) / Wassertemperatur_e * _
                    (.Q_w_outg_mit_Solarabzug_WE.Juni / (24 * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Juni)))
                        Q_w_outg_Bel_b_Aux.Juli = (f_p - Wassertemperatur_e) / Wassertemperatur_e * _
                    (.Q_w_outg_mit_Solarabzug_WE.Juli / (24 * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Juli)))
                        Q_w_outg_Bel_b_Aux.August = (f_p - Wassertemperatur_e) / Wassertemperatur_e * _
                    (.Q_w_outg_mit_Solarabzug_WE.August / (24 * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.August)))
                        Q_w_outg_Bel_b_Aux.September = (f_p - Wassertemperatur_e) / Wassertemperatur_e * _
                    (.Q_w_outg_mit_Solarabzug_WE.September / (24 * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.September)))
                        Q_w_outg_Bel_b_Aux.Oktober = (f_p - Wassertemperatur_e) / Wassertemperatur_e * _
                    (.Q_w_outg_mit_Solarabzug_WE.Oktober / (24 * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Oktober)))
                        Q_w_outg_Bel_b_Aux.November = (f_p - Wassertemperatur_e) / Wassertemperatur_e * _
                    (.Q_w_outg_mit_Solarabzug_WE.November / (24 * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.November)))
                        Q_w_outg_Bel_b_Aux.Dezember = (f_p - Wassertemperatur_e) / Wassertemperatur_e * _
                    (.Q_w_outg_mit_Solarabzug_WE.Dezember / (24 * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Dezember)))
                        W_gen_aux_bel.Januar = theta_i_p_b.Januar * (.Q_N / Wassertemperatur_e) * (Nutzungsdauer_Tag - .t_w_Pn_day_WE.Januar) * f_p
                        W_gen_aux_bel.Februar = theta_i_p_b.Februar * (.Q_N / Wassertemperatur_e) * (Nutzungsdauer_Tag - .t_w_Pn_day_WE.Februar) * f_p
                        W_gen_aux_bel.Maerz = theta_i_p_b.Maerz * (.Q_N / Wassertemperatur_e) * (Nutzungsdauer_Tag - .t_w_Pn_day_WE.Maerz) * f_p
                        W_gen_aux_bel.April = theta_i_p_b.April * (.Q_N / Wassertemperatur_e) * (Nutzungsdauer_Tag - .t_w_Pn_day_WE.April) * f_p
                        W_gen_aux_bel.Mai = theta_i_p_b.Mai * (.Q_N / Wassertemperatur_e) * (Nutzungsdauer_Tag - .t_w_Pn_day_WE.Mai) * f_p
                        W_gen_aux_bel.Juni = theta_i_p_b.Juni * (.Q_N / Wassertemperatur_e) * (Nutzungsdauer_Tag - .t_w_Pn_day_WE.Juni) * f_p
                        W_gen_aux_bel.Juli = theta_i_p_b.Juli * (.Q_N / Wassertemperatur_e) * (Nutzungsdauer_Tag - .t_w_Pn_day_WE.Juli) * f_p
                        W_gen_aux_bel.August = theta_i_p_b.August * (.Q_N / Wassertemperatur_e) * (Nutzungsdauer_Tag - .t_w_Pn_day_WE.August) * f_p
                        W_gen_aux_bel.September = theta_i_p_b.September * (.Q_N / Wassertemperatur_e) * (Nutzungsdauer_Tag - .t_w_Pn_day_WE.September) * f_p
                        W_gen_aux_bel.Oktober = theta_i_p_b.Oktober * (.Q_N / Wassertemperatur_e) * (Nutzungsdauer_Tag - .t_w_Pn_day_WE.Oktober) * f_p
                        W_gen_aux_bel.November = theta_i_p_b.November * (.Q_N / Wassertemperatur_e) * (Nutzungsdauer_Tag - .t_w_Pn_day_WE.November) * f_p
                        W_gen_aux_bel.Dezember = theta_i_p_b.Dezember * (.Q_N / Wassertemperatur_e) * (Nutzungsdauer_Tag - .t_w_Pn_day_WE.Dezember) * f_p
                End Select

                '4.2.4 Anlagenkenndaten für die Normgebäudevariante, S. 103

                ''''''''''''''''''''''''''
                '10.2-22 10 Modellierung Anlagentechnik, S. 175
                '10.4 	Warmwasser S. 175
                'Wenn keine neue Anlagentechnik vorhanden ist, müssen die Beheizungstage der Anlage im Evenergiebedarf 
                'auf die Beheizungstage der Referenzanlage (= Beheizungstage der Zone) angepasst werden, um Unzulässige 
                'Erhöhungen der Verlustenergie zu verhindern.Siehe auch 4.2.4 "Anlagenkenndaten für die Normgebäudevariante", S.103, 
                'speziell die Aussage "Das Verfahren preferenziert die Anlagenkonfigurationen nicht".
                Dim Betriebstage As VarErgebnisse
                ' Betriebstage holds the zone's per-month day counts for the chosen usage case.
                ' The Q_w_g, Q_w_g_l and Q_w_g_aux steps subtract it from a month's day count and
                ' clamp the result at 0, so only surplus days add standby terms.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        'Nutzung
                        Betriebstage = DLL_Zone.Betriebstage_Normal
                    Case VarNutzung.WE
                        'Wohneinheit
                        Betriebstage = DLL_Zone.Betriebstage_WE
                End Select

                '10.4-15 Warmwasser-Endenergiebedarf durch Brennstoff S. 176
                '10.4-18 Warmwasser-Hilfsenergie Ergebnis Monatliche Hilfsenergiebedarf S. 177
                '“Bei Wohnungslüftung entfallen die Gl. (10.4-18) und (10.4-19).“
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Q_w_g is a run-time part plus a standby part. The run-time part is
                        ' Q_w_outg_Bel_b_Aux times run hours times usage days; the standby part is
                        ' W_gen_aux_bel times the usage days minus Betriebstage, never below 0.
                        ' Example: 0.088 * 0.484 * 31 = 1.32, plus 3.45 * max(31 - 22, 0) = 31.05,
                        ' gives 32.37. A month whose clamped output is 0 is set to 0, so a NaN in
                        ' its run hours never reaches this record. The surplus count here uses the
                        ' usage share of the month, not its calendar days.
                        If .Q_w_outg_mit_Solarabzug_Normal.Januar > 0 Then _
                    .Q_w_g_Normal.Januar = Q_w_outg_Bel_b_Aux.Januar * .t_w_Pn_day_Normal.Januar * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Januar) _
                    + W_gen_aux_bel.Januar * (Math.Max(Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Januar - Betriebstage.Januar, 0)) Else .Q_w_g_Normal.Januar = 0
                        If .Q_w_outg_mit_Solarabzug_Normal.Februar > 0 Then _
                    .Q_w_g_Normal.Februar = Q_w_outg_Bel_b_Aux.Februar * .t_w_Pn_day_Normal.Februar * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Februar) _
                    + W_gen_aux_bel.Februar * (Math.Max(Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Februar - Betriebstage.Februar, 0)) Else .Q_w_g_Normal.Februar = 0
                        If .Q_w_outg_mit_Solarabzug_Normal.Maerz > 0 Then _
                    .Q_w_g_Normal.Maerz = Q_w_outg_Bel_b_Aux.Maerz * .t_w_Pn_day_Normal.Maerz * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Maerz) _
                    + W_gen_aux_bel.Maerz * (Math.Max(Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Maerz - Betriebstage.Maerz, 0)) Else .Q_w_g_Normal.Maerz = 0
                        If .Q_w_outg_mit_Solarabzug_Normal.April > 0 Then _
                    .Q_w_g_Normal.April = Q_w_outg_Bel_b_Aux.April * .t_w_Pn_day_Normal.April * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.April) _
                    + W_gen_aux_bel.April * (Math.Max(Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.April - Betriebstage.April, 0)) Else .Q_w_g_Normal.April = 0
                        If .Q_w_outg_mit_Solarabzug_Normal.Mai > 0 Then _
                    .Q_w_g_Normal.Mai = Q_w_outg_Bel_b_Aux.Mai * .t_w_Pn_day_Normal.Mai * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Mai) _
                    + W_gen_aux_bel.Mai * (Math.Max(Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Mai - Betriebstage.Mai, 0)) Else .Q_w_g_Normal.Mai = 0
                        If .Q_w_outg_mit_Solarabzug_Normal.Juni > 0 Then _
                    .Q_w_g_Normal.Juni = Q_w_outg_Bel_b_Aux.Juni * .t_w_Pn_day_Normal.Juni * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Juni) _
                    + W_gen_aux_bel.Juni * (Math.Max(Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Juni - Betriebstage.Juni, 0)) Else .Q_w_g_Normal.Juni = 0
                        If .Q_w_outg_mit_Solarabzug_Normal.Juli > 0 Then _
                    .Q_w_g_Normal.Juli = Q_w_outg_Bel_b_Aux.Juli * .t_w_Pn_day_Normal.Juli * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Juli) _
                    + W_gen_aux_bel.Juli * (Math.Max(Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Juli - Betriebstage.Juli, 0)) Else .Q_w_g_Normal.Juli = 0
                        If .Q_w_outg_mit_Solarabzug_Normal.August > 0 Then _
                    .Q_w_g_Normal.August = Q_w_outg_Bel_b_Aux.August * .t_w_Pn_day_Normal.August * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.August) _
                    + W_gen_aux_bel.August * (Math.Max(Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.August - Betriebstage.August, 0)) Else .Q_w_g_Normal.August = 0
                        If .Q_w_outg_mit_Solarabzug_Normal.September > 0 Then _
                    .Q_w_g_Normal.September = Q_w_outg_Bel_b_Aux.September * .t_w_Pn_day_Normal.September * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.September) _
                    + W_gen_aux_bel.September * (Math.Max(Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.September - Betriebstage.September, 0)) Else .Q_w_g_Normal.September = 0
                        If .Q_w_outg_mit_Solarabzug_Normal.Oktober > 0 Then _
                    .Q_w_g_Normal.Oktober = Q_w_outg_Bel_b_Aux.Oktober * .t_w_Pn_day_Normal.Oktober * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Oktober) _
                    + W_gen_aux_bel.Oktober * (Math.Max(Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Oktober - Betriebstage.Oktober, 0)) Else .Q_w_g_Normal.Oktober = 0
                        If .Q_w_outg_mit_Solarabzug_Normal.November > 0 Then _
                    .Q_w_g_Normal.November = Q_w_outg_Bel_b_Aux.November * .t_w_Pn_day_Normal.November * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.November) _
                    + W_gen_aux_bel.November * (Math.Max(Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.November - Betriebstage.November, 0)) Else .Q_w_g_Normal.November = 0
                        If .Q_w_outg_mit_Solarabzug_Normal.Dezember > 0 Then _
                    .Q_w_g_Normal.Dezember = Q_w_outg_Bel_b_Aux.Dezember * .t_w_Pn_day_Normal.Dezember * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Dezember) _
                    + W_gen_aux_bel.Dezember * (Math.Max(Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Dezember - Betriebstage.Dezember, 0)) Else .Q_w_g_Normal.Dezember = 0
                    Case VarNutzung.WE
                        ' WE counterpart, with the same output test and the same standby clamp on
                        ' the usage days of each month.
                        If .Q_w_outg_mit_Solarabzug_WE.Januar > 0 Then _
                    .Q_w_g_WE.Januar = Q_w_outg_Bel_b_Aux.Januar * .t_w_Pn_day_WE.Januar * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Januar) _
                    + W_gen_aux_bel.Januar * (Math.Max(Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Januar - Betriebstage.Januar, 0)) Else .Q_w_g_WE.Januar = 0
                        If .Q_w_outg_mit_Solarabzug_WE.Februar > 0 Then _
                    .Q_w_g_WE.Februar = Q_w_outg_Bel_b_Aux.Februar * .t_w_Pn_day_WE.Februar * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Februar) _
                    + W_gen_aux_bel.Februar * (Math.Max(Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Februar - Betriebstage.Februar, 0)) Else .Q_w_g_WE.Februar = 0
                        If .Q_w_outg_mit_Solarabzug_WE.Maerz > 0 Then _
                    .Q_w_g_WE.Maerz = Q_w_outg_Bel_b_Aux.Maerz * .t_w_Pn_day_WE.Maerz * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Maerz) _
                    + W_gen_aux_bel.Maerz * (Math.Max(Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Maerz - Betriebstage.Maerz, 0)) Else .Q_w_g_WE.Maerz = 0
                        If .Q_w_outg_mit_Solarabzug_WE.April > 0 Then _
                    .Q_w_g_WE.April = Q_w_outg_Bel_b_Aux.April * .t_w_Pn_day_WE.April * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.April) _
                    + W_gen_aux_bel.April * (Math.Max(Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.April - Betriebstage.April, 0)) Else .Q_w_g_WE.April = 0
                        If .Q_w_outg_mit_Solarabzug_WE.Mai > 0 Then _
                    .Q_w_g_WE.Mai = Q_w_outg_Bel_b_Aux.Mai * .t_w_Pn_day_WE.Mai * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Mai) _
                    + W_gen_aux_bel.Mai * (Math.Max(Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Mai - Betriebstage.Mai, 0)) Else .Q_w_g_WE.Mai = 0
                        If .Q_w_outg_mit_Solarabzug_WE.Juni > 0 Then _
                    .Q_w_g_WE.Juni = Q_w_outg_Bel_b_Aux.Juni * .t_w_Pn_day_WE.Juni * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Juni) _
                    + W_gen_aux_bel.Juni * (Math.Max(Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Juni - Betriebstage.Juni, 0)) Else .Q_w_g_WE.Juni = 0
                        If .Q_w_outg_mit_Solarabzug_WE.Juli > 0 Then _
                    .Q_w_g_WE.Juli = Q_w_outg_Bel_b_Aux.Juli * .t_w_Pn_day_WE.Juli * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Juli) _
                    + W_gen_aux_bel.Juli * (Math.Max(Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Juli - Betriebstage.Juli, 0)) Else .Q_w_g_WE.Juli = 0
                        If .Q_w_outg_mit_Solarabzug_WE.August > 0 Then _
                    .Q_w_g_WE.August = Q_w_outg_Bel_b_Aux.August * .t_w_Pn_day_WE.August * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.August) _
                    + W_gen_aux_bel.August * (Math.Max(Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.August - Betriebstage.August, 0)) Else .Q_w_g_WE.August = 0
                        If .Q_w_outg_mit_Solarabzug_WE.September > 0 Then _
                    .Q_w_g_WE.September = Q_w_outg_Bel_b_Aux.September * .t_w_Pn_day_WE.September * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.September) _
                    + W_gen_aux_bel.September * (Math.Max(Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.September - Betriebstage.September, 0)) Else .Q_w_g_WE.September = 0
                        If .Q_w_outg_mit_Solarabzug_WE.Oktober > 0 Then _
                    .Q_w_g_WE.Oktober = Q_w_outg_Bel_b_Aux.Oktober * .t_w_Pn_day_WE.Oktober * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Oktober) _
                    + W_gen_aux_bel.Oktober * (Math.Max(Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Oktober - Betriebstage.Oktober, 0)) Else .Q_w_g_WE.Oktober = 0
                        If .Q_w_outg_mit_Solarabzug_WE.November > 0 Then _
                    .Q_w_g_WE.November = Q_w_outg_Bel_b_Aux.November * .t_w_Pn_day_WE.November * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.November) _
                    + W_gen_aux_bel.November * (Math.Max(Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.November - Betriebstage.November, 0)) Else .Q_w_g_WE.November = 0
                        If .Q_w_outg_mit_Solarabzug_WE.Dezember > 0 Then _
                    .Q_w_g_WE.Dezember = Q_w_outg_Bel_b_Aux.Dezember * .t_w_Pn_day_WE.Dezember * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Dezember) _
                    + W_gen_aux_bel.Dezember * (Math.Max(Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Dezember - Betriebstage.Dezember, 0)) Else .Q_w_g_WE.Dezember = 0
                End Select
                ''''''''''''''''''''''''''

                ''''''''''''''''''''''''''
                'Berechnung
                '10.4 	Warmwasser, S. 175
                '	"10.4-19 Warmwasser-Endenergiebedarf des Hilfsstroms , S. 178"
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Q_w_g_l is written only when the generator zone number is above 0. Each
                        ' month with output above 0 takes Q_w_i_p_trans_b times .Q_N / Q_H_ce_d_b,
                        ' multiplied by the idle hours on surplus days plus the run hours on all
                        ' usage days. Example: 0.0092 * 20 / 0.903 = 0.204, times (11.516 * 9 +
                        ' 0.484 * 31 = 118.65), gives about 24.2.
                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Zone > 0 Then
                            If .Q_w_outg_mit_Solarabzug_Normal.Januar > 0 Then .Q_w_g_l_Normal.Januar = Q_w_i_p_trans_b.Januar * .Q_N / Q_H_ce_d_b * _
                                ((Nutzungsdauer_Tag - .t_w_Pn_day_Normal.Januar) * (Math.Max((Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Januar - Betriebstage.Januar), 0)) + .t_w_Pn_day_Normal.Januar * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Januar)) Else .Q_w_g_l_Normal.Januar = 0
                            If .Q_w_outg_mit_Solarabzug_Normal.Februar > 0 Then .Q_w_g_l_Normal.Februar = Q_w_i_p_trans_b.Februar * .Q_N / Q_H_ce_d_b * _
                                ((Nutzungsdauer_Tag - .t_w_Pn_day_Normal.Februar) * (Math.Max((Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Februar - Betriebstage.Februar), 0)) + .t_w_Pn_day_Normal.Februar * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Februar)) Else .Q_w_g_l_Normal.Februar = 0
                            If .Q_w_outg_mit_Solarabzug_Normal.Maerz > 0 Then .Q_w_g_l_Normal.Maerz = Q_w_i_p_trans_b.Maerz * .Q_N / Q_H_ce_d_b * _
                                ((Nutzungsdauer_Tag - .t_w_Pn_day_Normal.Maerz) * (Math.Max((Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Maerz - Betriebstage.Maerz), 0)) + .t_w_Pn_day_Normal.Maerz * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Maerz)) Else .Q_w_g_l_Normal.Maerz = 0
                            If .Q_w_outg_mit_Solarabzug_Normal.April > 0 Then .Q_w_g_l_Normal.April = Q_w_i_p_trans_b.April * .Q_N / Q_H_ce_d_b * _
                                ((Nutzungsdauer_Tag - .t_w_Pn_day_Normal.April) * (Math.Max((Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.April - Betriebstage.April), 0)) + .t_w_Pn_day_Normal.April * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.April)) Else .Q_w_g_l_Normal.April = 0
                            If .Q_w_outg_mit_Solarabzug_Normal.Mai > 0 Then .Q_w_g_l_Normal.Mai = Q_w_i_p_trans_b.Mai * .Q_N / Q_H_ce_d_b * _
                                ((Nutzungsdauer_Tag - .t_w_Pn_day_Normal.Mai) * (Math.Max((Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Mai - Betriebstage.Mai), 0)) + .t_w_Pn_day_Normal.Mai * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Mai)) Else .Q_w_g_l_Normal.Mai = 0
                            If .Q_w_outg_mit_Solarabzug_Normal.Juni > 0 Then .Q_w_g_l_Normal.Juni = Q_w_i_p_trans_b.Juni * .Q_N / Q_H_ce_d_b * _
                                ((Nutzungsdauer_Tag - .t_w_Pn_day_Normal.Juni) * (Math.Max((Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Juni - Betriebstage.Juni), 0)) + .t_w_Pn_day_Normal.Juni * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Juni)) Else .Q_w_g_l_Normal.Juni = 0
                            If .Q_w_outg_mit_Solarabzug_Normal.Juli > 0 Then .Q_w_g_l_Normal.Juli = Q_w_i_p_trans_b.Juli * .Q_N / Q_H_ce_d_b * _
                                ((Nutzungsdauer_Tag - .t_w_Pn_day_Normal.Juli) * (Math.Max((Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Juli - Betriebstage.Juli), 0)) + .t_w_Pn_day_Normal.Juli * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Juli)) Else .Q_w_g_l_Normal.Juli = 0
                            If .Q_w_outg_mit_Solarabzug_Normal.August > 0 Then .Q_w_g_l_Normal.August = Q_w_i_p_trans_b.August * .Q_N / Q_H_ce_d_b * _
                                ((Nutzungsdauer_Tag - .t_w_Pn_day_Normal.August) * (Math.Max((Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.August - Betriebstage.August), 0)) + .t_w_Pn_day_Normal.August * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.August)) Else .Q_w_g_l_Normal.August = 0
                            If .Q_w_outg_mit_Solarabzug_Normal.September > 0 Then .Q_w_g_l_Normal.September = Q_w_i_p_trans_b.September * .Q_N / Q_H_ce_d_b * _
                                ((Nutzungsdauer_Tag - .t_w_Pn_day_Normal.September) * (Math.Max((Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.September - Betriebstage.September), 0)) + .t_w_Pn_day_Normal.September * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.September)) Else .Q_w_g_l_Normal.September = 0
                            If .Q_w_outg_mit_Solarabzug_Normal.Oktober > 0 Then .Q_w_g_l_Normal.Oktober = Q_w_i_p_trans_b.Oktober * .Q_N / Q_H_ce_d_b * _
                                ((Nutzungsdauer_Tag - .t_w_Pn_day_Normal.Oktober) * (Math.Max((Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Oktober - Betriebstage.Oktober), 0)) + .t_w_Pn_day_Normal.Oktober * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Oktober)) Else .Q_w_g_l_Normal.Oktober = 0
                            If .Q_w_outg_mit_Solarabzug_Normal.November > 0 Then .Q_w_g_l_Normal.November = Q_w_i_p_trans_b.November * .Q_N / Q_H_ce_d_b * _
                                ((Nutzungsdauer_Tag - .t_w_Pn_day_Normal.November) * (Math.Max((Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.November - Betriebstage.November), 0)) + .t_w_Pn_day_Normal.November * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.November)) Else .Q_w_g_l_Normal.November = 0
                            If .Q_w_outg_mit_Solarabzug_Normal.Dezember > 0 Then .Q_w_g_l_Normal.Dezember = Q_w_i_p_trans_b.Dezember * .Q_N / Q_H_ce_d_b * _
                                ((Nutzungsdauer_Tag - .t_w_Pn_day_Normal.Dezember) * (Math.Max((Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Dezember - Betriebstage.Dezember), 0)) + .t_w_Pn_day_Normal.Dezember * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Dezember)) Else .Q_w_g_l_Normal.Dezember = 0
                        Else
                            ' A zone number of 0 or below replaces the whole record with the one
                            ' returned by Nullnummer(0), all months at once, instead of testing
                            ' each month.
                            .Q_w_g_l_Normal = Nullnummer(0)
                        End If

                    Case VarNutzung.WE
                        ' WE counterpart of the Q_w_g_l step, with the same zone test and the same
                        ' Nullnummer reset.
                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Zone > 0 Then
                            If .Q_w_outg_mit_Solarabzug_WE.Januar > 0 Then .Q_w_g_l_WE.Januar = Q_w_i_p_trans_b.Januar * .Q_N / Q_H_ce_d_b * _
                                ((Nutzungsdauer_Tag - .t_w_Pn_day_WE.Januar) * (Math.Max((Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Januar - Betriebstage.Januar), 0)) + .t_w_Pn_day_WE.Januar * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Januar)) Else .Q_w_g_l_WE.Januar = 0
                            If .Q_w_outg_mit_Solarabzug_WE.Februar > 0 Then .Q_w_g_l_WE.Februar = Q_w_i_p_trans_b.Februar * .Q_N / Q_H_ce_d_b * _
                                ((Nutzungsdauer_Tag - .t_w_Pn_day_WE.Februar) * (Math.Max((Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Februar - Betriebstage.Februar), 0)) + .t_w_Pn_day_WE.Februar * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Februar)) Else .Q_w_g_l_WE.Februar = 0
                            If .Q_w_outg_mit_Solarabzug_WE.Maerz > 0 Then .Q_w_g_l_WE.Maerz = Q_w_i_p_trans_b.Maerz * .Q_N / Q_H_ce_d_b * _
                                ((Nutzungsdauer_Tag - .t_w_Pn_day_WE.Maerz) * (Math.Max((Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Maerz - Betriebstage.Maerz), 0)) + .t_w_Pn_day_WE.Maerz * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Maerz)) Else .Q_w_g_l_WE.Maerz = 0
                            If .Q_w_outg_mit_Solarabzug_WE.April > 0 Then .Q_w_g_l_WE.April = Q_w_i_p_trans_b.April * .Q_N / Q_H_ce_d_b * _
                                ((Nutzungsdauer_Tag - .t_w_Pn_day_WE.April) * (Math.Max((Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.April - Betriebstage.April), 0)) + .t_w_Pn_day_WE.April * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.April)) Else .Q_w_g_l_WE.April = 0
                            If .Q_w_outg_mit_Solarabzug_WE.Mai > 0 Then .Q_w_g_l_WE.Mai = Q_w_i_p_trans_b.Mai * .Q_N / Q_H_ce_d_b * _
                                ((Nutzungsdauer_Tag - .t_w_Pn_day_WE.Mai) * (Math.Max((Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Mai - Betriebstage.Mai), 0)) + .t_w_Pn_day_WE.Mai * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Mai)) Else .Q_w_g_l_WE.Mai = 0
                            If .Q_w_outg_mit_Solarabzug_WE.Juni > 0 Then .Q_w_g_l_WE.Juni = Q_w_i_p_trans_b.Juni * .Q_N / Q_H_ce_d_b * _
                                ((Nutzungsdauer_Tag - .t_w_Pn_day_WE.Juni) * (Math.Max((Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Juni - Betriebstage.Juni), 0)) + .t_w_Pn_day_WE.Juni * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Juni)) Else .Q_w_g_l_WE.Juni = 0
                            If .Q_w_outg_mit_Solarabzug_WE.Juli > 0 Then .Q_w_g_l_WE.Juli = Q_w_i_p_trans_b.Juli * .Q_N / Q_H_ce_d_b * _
                                ((Nutzungsdauer_Tag - .t_w_Pn_day_WE.Juli) * (Math.Max((Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Juli - Betriebstage.Juli), 0)) + .t_w_Pn_day_WE.Juli * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Juli)) Else .Q_w_g_l_WE.Juli = 0
                            If .Q_w_outg_mit_Solarabzug_WE.August > 0 Then .Q_w_g_l_WE.August = Q_w_i_p_trans_b.August * .Q_N / Q_H_ce_d_b * _
                                ((Nutzungsdauer_Tag - .t_w_Pn_day_WE.August) * (Math.Max((Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.August - Betriebstage.August), 0)) + .t_w_Pn_day_WE.August * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.August)) Else .Q_w_g_l_WE.August = 0
                            If .Q_w_outg_mit_Solarabzug_WE.September > 0 Then .Q_w_g_l_WE.September = Q_w_i_p_trans_b.September * .Q_N / Q_H_ce_d_b * _
                                ((Nutzungsdauer_Tag - .t_w_Pn_day_WE.September) * (Math.Max((Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.September - Betriebstage.September), 0)) + .t_w_Pn_day_WE.September * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.September)) Else .Q_w_g_l_WE.September = 0
                            If .Q_w_outg_mit_Solarabzug_WE.Oktober > 0 Then .Q_w_g_l_WE.Oktober = Q_w_i_p_trans_b.Oktober * .Q_N / Q_H_ce_d_b * _
                                ((Nutzungsdauer_Tag - .t_w_Pn_day_WE.Oktober) * (Math.Max((Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Oktober - Betriebstage.Oktober), 0)) + .t_w_Pn_day_WE.Oktober * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Oktober)) Else .Q_w_g_l_WE.Oktober = 0
                            If .Q_w_outg_mit_Solarabzug_WE.November > 0 Then .Q_w_g_l_WE.November = Q_w_i_p_trans_b.November * .Q_N / Q_H_ce_d_b * _
                                ((Nutzungsdauer_Tag - .t_w_Pn_day_WE.November) * (Math.Max((Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.November - Betriebstage.November), 0)) + .t_w_Pn_day_WE.November * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.November)) Else .Q_w_g_l_WE.November = 0
                            If .Q_w_outg_mit_Solarabzug_WE.Dezember > 0 Then .Q_w_g_l_WE.Dezember = Q_w_i_p_trans_b.Dezember * .Q_N / Q_H_ce_d_b * _
                                ((Nutzungsdauer_Tag - .t_w_Pn_day_WE.Dezember) * (Math.Max((Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Dezember - Betriebstage.Dezember), 0)) + .t_w_Pn_day_WE.Dezember * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Dezember)) Else .Q_w_g_l_WE.Dezember = 0
                        Else
                            .Q_w_g_l_WE = Nullnummer(0)
                        End If
                End Select
                ''''''''''''''''''''''''''

                ''''''''''''''''''''''''''
                'Berechnung
                '10.4 	Warmwasser, S. 175
                '"10.4-18 Warmwasser-Hilfsenergie, S. 177"
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Auxiliary energy is boiler consumption for the run hours on the scaled
                        ' days of use plus pump and burner consumption for the remaining 24 - run
                        ' hours. The standby part counts the calendar days of the month minus
                        ' Betriebstage, clamped at 0. This step is not gated on demand > 0, so a
                        ' month fully covered by solar still gets the standby part. Example:
                        ' Hilfsenergie_Kessel 0.19, 0.5 run hours, a share of 1 (31 days),
                        ' Hilfsenergie_Pumpe_Brenner 0.015 and 9 surplus days give 0.19 * 0.5 * 31
                        ' + 0.015 * 23.5 * 9 = 2.945 + 3.173 = 6.12.
                        .Q_w_g_aux_Normal.Januar = Hilfsenergie_Kessel * .t_w_Pn_day_Normal.Januar * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Januar) + Hilfsenergie_Pumpe_Brenner * (24 - .t_w_Pn_day_Normal.Januar) * (Math.Max(Konstante.Anzahl_Tage.Januar - Betriebstage.Januar, 0))
                        .Q_w_g_aux_Normal.Februar = Hilfsenergie_Kessel * .t_w_Pn_day_Normal.Februar * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Februar) + Hilfsenergie_Pumpe_Brenner * (24 - .t_w_Pn_day_Normal.Februar) * (Math.Max(Konstante.Anzahl_Tage.Februar - Betriebstage.Februar, 0))
                        .Q_w_g_aux_Normal.Maerz = Hilfsenergie_Kessel * .t_w_Pn_day_Normal.Maerz * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Maerz) + Hilfsenergie_Pumpe_Brenner * (24 - .t_w_Pn_day_Normal.Maerz) * (Math.Max(Konstante.Anzahl_Tage.Maerz - Betriebstage.Maerz, 0))
                        .Q_w_g_aux_Normal.April = Hilfsenergie_Kessel * .t_w_Pn_day_Normal.April * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.April) + Hilfsenergie_Pumpe_Brenner * (24 - .t_w_Pn_day_Normal.April) * (Math.Max(Konstante.Anzahl_Tage.April - Betriebstage.April, 0))
                        .Q_w_g_aux_Normal.Mai = Hilfsenergie_Kessel * .t_w_Pn_day_Normal.Mai * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Mai) + Hilfsenergie_Pumpe_Brenner * (24 - .t_w_Pn_day_Normal.Mai) * (Math.Max(Konstante.Anzahl_Tage.Mai - Betriebstage.Mai, 0))
                        .Q_w_g_aux_Normal.Juni = Hilfsenergie_Kessel * .t_w_Pn_day_Normal.Juni * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Juni) + Hilfsenergie_Pumpe_Brenner * (24 - .t_w_Pn_day_Normal.Juni) * (Math.Max(Konstante.Anzahl_Tage.Juni - Betriebstage.Juni, 0))
                        .Q_w_g_aux_Normal.Juli = Hilfsenergie_Kessel * .t_w_Pn_day_Normal.Juli * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Juli) + Hilfsenergie_Pumpe_Brenner * (24 - .t_w_Pn_day_Normal.Juli) * (Math.Max(Konstante.Anzahl_Tage.Juli - Betriebstage.Juli, 0))
                        .Q_w_g_aux_Normal.August = Hilfsenergie_Kessel * .t_w_Pn_day_Normal.August * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.August) + Hilfsenergie_Pumpe_Brenner * (24 - .t_w_Pn_day_Normal.August) * (Math.Max(Konstante.Anzahl_Tage.August - Betriebstage.August, 0))
                        .Q_w_g_aux_Normal.September = Hilfsenergie_Kessel * .t_w_Pn_day_Normal.September * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.September) + Hilfsenergie_Pumpe_Brenner * (24 - .t_w_Pn_day_Normal.September) * (Math.Max(Konstante.Anzahl_Tage.September - Betriebstage.September, 0))
                        .Q_w_g_aux_Normal.Oktober = Hilfsenergie_Kessel * .t_w_Pn_day_Normal.Oktober * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Oktober) + Hilfsenergie_Pumpe_Brenner * (24 - .t_w_Pn_day_Normal.Oktober) * (Math.Max(Konstante.Anzahl_Tage.Oktober - Betriebstage.Oktober, 0))
                        .Q_w_g_aux_Normal.November = Hilfsenergie_Kessel * .t_w_Pn_day_Normal.November * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.November) + Hilfsenergie_Pumpe_Brenner * (24 - .t_w_Pn_day_Normal.November) * (Math.Max(Konstante.Anzahl_Tage.November - Betriebstage.November, 0))
                        .Q_w_g_aux_Normal.Dezember = Hilfsenergie_Kessel * .t_w_Pn_day_Normal.Dezember * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Dezember) + Hilfsenergie_Pumpe_Brenner * (24 - .t_w_Pn_day_Normal.Dezember) * (Math.Max(Konstante.Anzahl_Tage.Dezember - Betriebstage.Dezember, 0))

                    Case VarNutzung.WE
                        ' The WE record uses the WE run hours and the WE Betriebstage.
                        ' Beheizungstage_Jahr carries the WE share, so the boiler part scales with
                        ' that share, while the pump and burner part still counts calendar days
                        ' minus Betriebstage.
                        .Q_w_g_aux_WE.Januar = Hilfsenergie_Kessel * .t_w_Pn_day_WE.Januar * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Januar) + Hilfsenergie_Pumpe_Brenner * (24 - .t_w_Pn_day_WE.Januar) * (Math.Max(Konstante.Anzahl_Tage.Januar - Betriebstage.Januar, 0))
                        .Q_w_g_aux_WE.Februar = Hilfsenergie_Kessel * .t_w_Pn_day_WE.Februar * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Februar) + Hilfsenergie_Pumpe_Brenner * (24 - .t_w_Pn_day_WE.Februar) * (Math.Max(Konstante.Anzahl_Tage.Februar - Betriebstage.Februar, 0))
                        .Q_w_g_aux_WE.Maerz = Hilfsenergie_Kessel * .t_w_Pn_day_WE.Maerz * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Maerz) + Hilfsenergie_Pumpe_Brenner * (24 - .t_w_Pn_day_WE.Maerz) * (Math.Max(Konstante.Anzahl_Tage.Maerz - Betriebstage.Maerz, 0))
                        .Q_w_g_aux_WE.April = Hilfsenergie_Kessel * .t_w_Pn_day_WE.April * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.April) + Hilfsenergie_Pumpe_Brenner * (24 - .t_w_Pn_day_WE.April) * (Math.Max(Konstante.Anzahl_Tage.April - Betriebstage.April, 0))
                        .Q_w_g_aux_WE.Mai = Hilfsenergie_Kessel * .t_w_Pn_day_WE.Mai * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Mai) + Hilfsenergie_Pumpe_Brenner * (24 - .t_w_Pn_day_WE.Mai) * (Math.Max(Konstante.Anzahl_Tage.Mai - Betriebstage.Mai, 0))
                        .Q_w_g_aux_WE.Juni = Hilfsenergie_Kessel * .t_w_Pn_day_WE.Juni * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Juni) + Hilfsenergie_Pumpe_Brenner * (24 - .t_w_Pn_day_WE.Juni) * (Math.Max(Konstante.Anzahl_Tage.Juni - Betriebstage.Juni, 0))
                        .Q_w_g_aux_WE.Juli = Hilfsenergie_Kessel * .t_w_Pn_day_WE.Juli * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Juli) + Hilfsenergie_Pumpe_Brenner * (24 - .t_w_Pn_day_WE.Juli) * (Math.Max(Konstante.Anzahl_Tage.Juli - Betriebstage.Juli, 0))
                        .Q_w_g_aux_WE.August = Hilfsenergie_Kessel * .t_w_Pn_day_WE.August * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.August) + Hilfsenergie_Pumpe_Brenner * (24 - .t_w_Pn_day_WE.August) * (Math.Max(Konstante.Anzahl_Tage.August - Betriebstage.August, 0))
                        .Q_w_g_aux_WE.September = Hilfsenergie_Kessel * .t_w_Pn_day_WE.September * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.September) + Hilfsenergie_Pumpe_Brenner * (24 - .t_w_Pn_day_WE.September) * (Math.Max(Konstante.Anzahl_Tage.September - Betriebstage.September, 0))
                        .Q_w_g_aux_WE.Oktober = Hilfsenergie_Kessel * .t_w_Pn_day_WE.Oktober * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Oktober) + Hilfsenergie_Pumpe_Brenner * (24 - .t_w_Pn_day_WE.Oktober) * (Math.Max(Konstante.Anzahl_Tage.Oktober - Betriebstage.Oktober, 0))
                        .Q_w_g_aux_WE.November = Hilfsenergie_Kessel * .t_w_Pn_day_WE.November * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.November) + Hilfsenergie_Pumpe_Brenner * (24 - .t_w_Pn_day_WE.November) * (Math.Max(Konstante.Anzahl_Tage.November - Betriebstage.November, 0))
                        .Q_w_g_aux_WE.Dezember = Hilfsenergie_Kessel * .t_w_Pn_day_WE.Dezember * (Beheizungstage_Jahr / 365 * Konstante.Anzahl_Tage.Dezember) + Hilfsenergie_Pumpe_Brenner * (24 - .t_w_Pn_day_WE.Dezember) * (Math.Max(Konstante.Anzahl_Tage.Dezember - Betriebstage.Dezember, 0))
                End Select
                ''''''''''''''''''''''''''

                If DLL_Referenzgebaeude = False Then
                    Dim Kontrollwert As Integer = CInt(DLL_Zone_Ergebnisse.Q_N)
                End If

            End With

        Catch ex As Exception : MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
End Class
