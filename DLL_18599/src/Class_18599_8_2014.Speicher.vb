Option Strict Off
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Math
Imports DLL_Structure.Class_Structure


Partial Public Class Class_18599_8_2014
    ''' <summary>
    ''' Computes, for the zone part chosen by Nutzung, the tank volume, the daily standby loss and
    ''' the monthly and annual storage losses, and for types 0 and 1 also the monthly auxiliary
    ''' energy. All of it is written into DLL_Zone_Ergebnisse, using inputs from DLL_Zone for system
    ''' DLL_Anlagennummer and from DLL_Wohnbau. The fields V_s_aux, V_s_sol_TWW and q_B_S carry no
    ''' Nutzung suffix, so when the method runs for WE and then for Nutz, only the later call's
    ''' values remain in them.
    ''' </summary>
    Public Sub Berechnung_Speicher(ByVal Nutzung As VarNutzung)

        ' Numeric locals start at 0 on every call. Any branch below that skips an assignment
        ' therefore leaves 0 rather than a value from an earlier call, and several edge cases
        ' further down depend on that.
        Dim bilanzanteil_gebaeudeteil As Single
        ' Balance share without the factor 365; only the non-residential solar volume of type 1
        ' reads it.
        Dim tageszahl As Single
        ' Daily usage hours. Only the non-residential peak factor reads this, so in residential
        ' buildings its value has no effect.
        Dim t_d As Single
        ' Monthly temperatures around the tank in °C; each month's loss scales with 50 minus this
        ' value.
        Dim v_i_speicher As VarErgebnisse
        ' Peak draw-offs per day, taken from the hot-water profile whatever the Nutzung.
        Dim a_V As Single
        ' Tank volume in litres, derived from demand, peak factor, temperature rise and nu_S. It
        ' is stored as V_s_aux and also drives q_B_S and d_theta_khf.
        Dim V_aux As Single
        ' Solar share of the tank volume in litres; it is nonzero only in type 1.
        Dim a_V_sol_TWW As Single
        ' Temperature term of the auxiliary-energy formula, derived from V_aux alone; only types 0
        ' and 1 set it.
        Dim d_theta_khf As Single
        ' Flow and cold-water temperatures in °C; only their difference enters V_aux.
        Dim theta_vl As Single
        Dim theta_khl As Single
        ' Daily standby loss of the tank; each monthly loss multiplies it by the days counted in
        ' the balance.
        Dim q_B_S As Single
        ' Peak factor, with one formula for residential and one for non-residential buildings;
        ' V_aux scales linearly with it.
        Dim f_brh As Single
        ' Multiplier on every monthly loss, either 1.0 or 1.2.
        Dim fb_S_sol As Single
        ' Divisor in V_aux: 0.95 or 0.9, depending on Speicher_Aufstellung.
        Dim nu_S As Single
        ' Monthly demand of this zone part; only the l_ges ratio reads it.
        Dim q_N As VarErgebnisse
        ' Monthly ratio of demand plus losses to the zone total .Q_N. It is only an intermediate
        ' for auxiliary energy and is never written to the results.
        Dim l_ges As VarErgebnisse
        ' Daily hot-water demand taken from .q_w_b; every volume formula scales linearly with it.
        Dim q_stern_rl As Single

        ' Reference area in units of 80 m², set only for residential buildings.
        Dim TWW_WBF As Single
        ' Area feeding the residential peak factor and the residential solar volume.
        Dim flaeche As Single

        Try

            ' Inside this block every name with a leading dot is a member of DLL_Zone_Ergebnisse.
            ' That object supplies .q_w_b, .Q_N and the distribution results .Q_w_d_* as inputs
            ' and also receives every output.
            With DLL_Zone_Ergebnisse

                ' The net floor area is used by default. It serves only the residential peak
                ' factor and the residential solar volume.
                flaeche = DLL_Zone.Nettoflaeche
                ' Bezug Richtwerte
                If DLL_Zone.RichtwerteWW_Bezugsflaeche_Aktiv Then
                    ' When the reference area is active, it replaces the net area for tank sizing.
                    ' The losses themselves do not depend on area.
                    flaeche = DLL_Zone.RichtwerteWW_Bezugsflaeche
                End If

                ' Aus Speicherberechnung übernehmen, mit Umrechnung
                q_stern_rl = .q_w_b

                ' Nutzungsabhängig holen
                Select Case Nutzung

                    ' The two Nutzung branches mirror each other and differ only in the balance
                    ' share, usage profile and temperature set they read, so a change to one
                    ' usually needs the same change in the other.
                    Case VarNutzung.WE
                        ' The factor 365 is cancelled by the / 365 in the monthly loss lines, so
                        ' only the balance share per day of month remains. If Nutzung matches
                        ' neither case, this value, t_d and q_N all stay at 0.
                        bilanzanteil_gebaeudeteil = 365 * DLL_Zone.Bilanzanteil_WE
                        ' Berechnung_Nutzungsdauer receives the profile's start and end of daily
                        ' use. Its result enters only f_brh, and only outside residential
                        ' buildings.
                        t_d = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)
                        ' Default temperature set for the residential part; the unheated-room
                        ' check after this Select may still replace it.
                        v_i_speicher = DLL_v_i_Speicher_WE

                        ' This holds the plain balance share without the factor 365. The
                        ' non-residential solar volume uses it to rebuild the annual demand.
                        tageszahl = DLL_Zone.Bilanzanteil_WE

                        ' Monthly demand is the daily demand times the days in the month times the
                        ' balance share. Example: 5 * 31 * 1 = 155 for January. These values feed
                        ' only the l_ges ratio further down.
                        q_N.Januar = q_stern_rl * Anzahl_Tage.Januar * DLL_Zone.Bilanzanteil_WE
                        ' If Anzahl_Tage.Februar is 28, q_stern_rl = 5 and a share of 1 give 140;
                        ' each month differs from January only in its day count.
                        q_N.Februar = q_stern_rl * Anzahl_Tage.Februar * DLL_Zone.Bilanzanteil_WE
                        ' With 31 days in March the same inputs give 155 again, as in January.
                        q_N.Maerz = q_stern_rl * Anzahl_Tage.Maerz * DLL_Zone.Bilanzanteil_WE
                        q_N.April = q_stern_rl * Anzahl_Tage.April * DLL_Zone.Bilanzanteil_WE
                        q_N.Mai = q_stern_rl * Anzahl_Tage.Mai * DLL_Zone.Bilanzanteil_WE
                        q_N.Juni = q_stern_rl * Anzahl_Tage.Juni * DLL_Zone.Bilanzanteil_WE
                        q_N.Juli = q_stern_rl * Anzahl_Tage.Juli * DLL_Zone.Bilanzanteil_WE
                        q_N.August = q_stern_rl * Anzahl_Tage.August * DLL_Zone.Bilanzanteil_WE
                        q_N.September = q_stern_rl * Anzahl_Tage.September * DLL_Zone.Bilanzanteil_WE
                        q_N.Oktober = q_stern_rl * Anzahl_Tage.Oktober * DLL_Zone.Bilanzanteil_WE
                        q_N.November = q_stern_rl * Anzahl_Tage.November * DLL_Zone.Bilanzanteil_WE
                        ' q_N is complete after this line, and nothing later in the method changes
                        ' it.
                        q_N.Dezember = q_stern_rl * Anzahl_Tage.Dezember * DLL_Zone.Bilanzanteil_WE

                    ' Non-residential branch: the same assignments as above, with
                    ' Bilanzanteil_Normal, Nutzungsprofil_Normal and DLL_v_i_Speicher_Normal.
                    Case VarNutzung.Nutz

                        ' A share of 0.5 gives 182.5, which the monthly loss lines turn back into
                        ' 0.5 times the month's days.
                        bilanzanteil_gebaeudeteil = 365 * DLL_Zone.Bilanzanteil_Normal
                        ' Usage hours from the non-residential profile; when DLL_Wohnbau is set,
                        ' f_brh ignores this value.
                        t_d = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)
                        ' Non-residential temperature set, subject to the same unheated-room
                        ' replacement as the residential one.
                        v_i_speicher = DLL_v_i_Speicher_Normal

                        ' Plain share without 365; the non-residential solar volume multiplies it
                        ' by 365 itself.
                        tageszahl = DLL_Zone.Bilanzanteil_Normal

                        ' Same monthly demand as in the residential branch, scaled by
                        ' Bilanzanteil_Normal: for example 5 * 31 * 0.5 = 77.5 for January.
                        q_N.Januar = q_stern_rl * Anzahl_Tage.Januar * DLL_Zone.Bilanzanteil_Normal
                        q_N.Februar = q_stern_rl * Anzahl_Tage.Februar * DLL_Zone.Bilanzanteil_Normal
                        q_N.Maerz = q_stern_rl * Anzahl_Tage.Maerz * DLL_Zone.Bilanzanteil_Normal
                        q_N.April = q_stern_rl * Anzahl_Tage.April * DLL_Zone.Bilanzanteil_Normal
                        q_N.Mai = q_stern_rl * Anzahl_Tage.Mai * DLL_Zone.Bilanzanteil_Normal
                        q_N.Juni = q_stern_rl * Anzahl_Tage.Juni * DLL_Zone.Bilanzanteil_Normal
                        q_N.Juli = q_stern_rl * Anzahl_Tage.Juli * DLL_Zone.Bilanzanteil_Normal
                        q_N.August = q_stern_rl * Anzahl_Tage.August * DLL_Zone.Bilanzanteil_Normal
                        q_N.September = q_stern_rl * Anzahl_Tage.September * DLL_Zone.Bilanzanteil_Normal
                        q_N.Oktober = q_stern_rl * Anzahl_Tage.Oktober * DLL_Zone.Bilanzanteil_Normal
                        q_N.November = q_stern_rl * Anzahl_Tage.November * DLL_Zone.Bilanzanteil_Normal
                        q_N.Dezember = q_stern_rl * Anzahl_Tage.Dezember * DLL_Zone.Bilanzanteil_Normal

                End Select

                ' Zone unbeheizt --> Temperatur Tabelle 9
                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone = 0 Then
                    ' For a tank in an unheated room, the profile temperatures chosen above are
                    ' replaced by the Tabelle_9_unbeheizt values. This step must therefore run
                    ' after the Nutzung selection.
                    v_i_speicher = Tabelle_9_unbeheizt()
                End If

                ' The number of peak draw-offs per day is used only in the non-residential peak
                ' factor.
                a_V = DLL_Zone.Nutzungsprofil_Warmwasser.Anzahl_Spitzenzapfungen

                ' Feststellen ob Speicher vorhanden
                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_vorhanden
                    ' Select Case on the Boolean: the False branch runs no volume or loss formula
                    ' and only clears this zone part's storage results.
                    Case False
                        ' Speicher vorhanden = Keine
                        Select Case Nutzung
                            Case VarNutzung.WE
                                ' Without a tank, every storage result of this zone part is set to
                                ' Nullnummer(0) and the annual sum to 0. Values from an earlier
                                ' calculation therefore do not carry over. The shared fields
                                ' V_s_aux, V_s_sol_TWW and q_B_S are left untouched.
                                .Q_w_s_WE = Nullnummer(0)
                                ' The zone-side copy of the losses is cleared like Q_w_s, so
                                ' readers of Q_w_s_l_WE see no loss from an earlier run.
                                .Q_w_s_l_WE = Nullnummer(0)
                                ' Auxiliary energy is cleared as well, because without a tank the
                                ' l_ges block that would overwrite it never runs.
                                .Q_w_s_aux_WE = Nullnummer(0)
                                ' The annual value is a plain number, so it is set to 0 directly
                                ' rather than through Nullnummer.
                                .Q_w_s_a_WE = 0

                            ' Same clearing for the non-residential part; the WE results stay as
                            ' they are.
                            Case VarNutzung.Nutz
                                .Q_w_s_Normal = Nullnummer(0)
                                .Q_w_s_l_Normal = Nullnummer(0)
                                .Q_w_s_aux_Normal = Nullnummer(0)
                                .Q_w_s_a_Normal = 0
                        End Select

                    ' Speicher_Typ picks one of four formula sets. A value outside 0 to 3 matches
                    ' no case, so this call writes no result and the previous contents of
                    ' DLL_Zone_Ergebnisse remain.
                    Case True
                        ' Speicher vorhanden = Ja, Typ wählen
                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Typ
                            ' Type 0 takes V_aux from the peak factor and the standby loss from
                            ' one of four construction-period formulas. It has no solar share and
                            ' derives auxiliary energy from l_ges.
                            Case 0
                                ' All four types set the same 50 and 10; only their difference of
                                ' 40 enters V_aux.
                                theta_vl = 50
                                theta_khl = 10

                                ' Wohneinheiten -> Formel (2)
                                If DLL_Wohnbau Then
                                    ' A negative area makes the fractional power below return NaN,
                                    ' which then spreads through V_aux, q_B_S and every monthly
                                    ' loss.
                                    TWW_WBF = flaeche / 80
                                    ' The reference area is counted in units of 80 m². Example:
                                    ' 160 m² gives TWW_WBF = 2 and f_brh = 1.85 * 2^-0.42 = 1.85 *
                                    ' 0.747 = 1.383. Larger areas give a smaller factor, and an
                                    ' area of 0 yields an infinite factor.
                                    f_brh = 1.85 * TWW_WBF ^ -0.42
                                Else
                                    ' For non-residential parts the peak factor is the reciprocal
                                    ' of usage hours times peak draw-offs. Example: t_d = 10, a_V
                                    ' = 2 gives f_brh = 0.05. If t_d or a_V is 0, this Single
                                    ' division yields Infinity rather than an exception, and V_aux
                                    ' follows.
                                    f_brh = 1 / (t_d * a_V)
                                End If

                                ' Placement sets nu_S. The lower value 0.9 for placement 1
                                ' enlarges V_aux by 0.95 / 0.9, about 5.6 %.
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Aufstellung
                                    Case 0
                                        nu_S = 0.95

                                    Case 1
                                        nu_S = 0.9
                                End Select

                                ' 860 converts kWh to kcal, which equals litre·kelvin for water,
                                ' so dividing by the 40 K rise (theta_vl - theta_khl) times nu_S
                                ' gives a volume in litres. Example: q_stern_rl = 5, f_brh =
                                ' 1.383, nu_S = 0.95 gives 5 * 1.383 * 860 / 38 = 156.5 l. Only
                                ' Speicher_Aufstellung 0 or 1 sets nu_S; any other value leaves it
                                ' at 0, and the floating-point division then yields an infinite
                                ' V_aux.
                                V_aux = q_stern_rl * f_brh * 860 / ((theta_vl - theta_khl) * nu_S)

                                ' Tank type 0 has no solar share. V_s_sol_TWW is written as 0 so
                                ' that a value from an earlier type does not remain.
                                a_V_sol_TWW = 0

                                ' Speicher_Baujahr_1 is read only by type 0. Types 2 and 3 read
                                ' Speicher_Baujahr_2 and Speicher_Baujahr_3, and type 1 uses no
                                ' construction period.
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Baujahr_1
                                    Case 0
                                        ' The standby loss depends on construction period.
                                        ' Example: V_aux = 156.5 gives 0.4 + 0.27 * 156.5^0.5 =
                                        ' 0.4 + 0.27 * 12.51 = 3.78. A Speicher_Baujahr_1 outside
                                        ' 0 to 3 leaves q_B_S at 0, and all monthly losses become
                                        ' 0.
                                        q_B_S = 0.4 + 0.27 * (V_aux) ^ 0.5

                                    ' Period 1 uses exponent 0.4 instead of 0.5. With V_aux =
                                    ' 156.5, 156.5^0.4 = 7.55, so q_B_S = 0.4 + 0.23 * 7.55 =
                                    ' 2.14.
                                    Case 1
                                        q_B_S = 0.4 + 0.23 * (V_aux) ^ 0.4

                                    ' Same shape as period 1 with coefficient 0.21, giving 0.4 +
                                    ' 0.21 * 7.55 = 1.99. For 156.5 l, cases 0 to 3 give 3.78,
                                    ' 2.14, 1.99 and 1.78.
                                    Case 2
                                        q_B_S = 0.4 + 0.21 * (V_aux) ^ 0.4

                                    Case 3
                                        ' The two Case Is tests together cover every number, and
                                        ' Infinity takes the upper formula. A NaN V_aux fails both
                                        ' tests and leaves q_B_S at 0.
                                        Select Case V_aux
                                            ' The two formulas meet at 1000 l: 0.8 + 0.02 *
                                            ' 1000^0.77 and 0.39 * 1000^0.35 + 0.5 both give about
                                            ' 4.88. The split therefore causes no jump in the
                                            ' result.
                                            Case Is <= 1000
                                                ' For 156.5 l: 156.5^0.77 = 49.0, so q_B_S = 0.8 +
                                                ' 0.02 * 49.0 = 1.78.
                                                q_B_S = 0.8 + 0.02 * (V_aux) ^ 0.77

                                            Case Is > 1000
                                                ' For 2000 l: 2000^0.35 = 14.3, so q_B_S = 0.39 *
                                                ' 14.3 + 0.5 = 6.08.
                                                q_B_S = 0.39 * (V_aux) ^ 0.35 + 0.5
                                        End Select
                                End Select

                                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_selber_Raum Then
                                    ' A tank in the same room (Speicher_selber_Raum) raises all
                                    ' monthly losses by 20 %.
                                    fb_S_sol = 1.2
                                Else
                                    ' The explicit 1.0 matters, because fb_S_sol starts at 0 and
                                    ' leaving it unset would turn every monthly loss into 0.
                                    fb_S_sol = 1.0
                                End If

                                ' Berechnungen der Speicher-Energieeinsparung
                                .V_s_aux = V_aux
                                .V_s_sol_TWW = 0
                                ' The monthly lines below read the local q_B_S, not this stored
                                ' copy, so moving this assignment changes no loss.
                                .q_B_S = q_B_S

                                ' Alle Monate
                                Select Case Nutzung
                                    ' If Nutzung matches neither case, V_s_aux, V_s_sol_TWW and
                                    ' q_B_S are still written above, but no monthly loss is.
                                    Case VarNutzung.WE
                                        ' Each month's loss is fb_S_sol * (50 - tank room
                                        ' temperature) / 45 * days in the balance * q_B_S.
                                        ' bilanzanteil_gebaeudeteil / 365 cancels the 365 applied
                                        ' earlier, leaving days times the balance share. Example:
                                        ' 20 °C in January, share 1, q_B_S = 3.78 and fb_S_sol = 1
                                        ' give 30 / 45 * 31 * 3.78 = 78.1. The factor is exactly 1
                                        ' at 5 °C.
                                        .Q_w_s_WE.Januar = fb_S_sol * ((50 - v_i_speicher.Januar) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Januar) * q_B_S
                                        ' With 20 °C and 28 days: 30 / 45 * 28 * 3.78 = 70.6. A
                                        ' room temperature above 50 °C makes the factor negative,
                                        ' and this code passes the negative monthly value on
                                        ' unchanged.
                                        .Q_w_s_WE.Februar = fb_S_sol * ((50 - v_i_speicher.Februar) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Februar) * q_B_S
                                        .Q_w_s_WE.Maerz = fb_S_sol * ((50 - v_i_speicher.Maerz) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Maerz) * q_B_S
                                        .Q_w_s_WE.April = fb_S_sol * ((50 - v_i_speicher.April) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.April) * q_B_S
                                        .Q_w_s_WE.Mai = fb_S_sol * ((50 - v_i_speicher.Mai) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Mai) * q_B_S
                                        .Q_w_s_WE.Juni = fb_S_sol * ((50 - v_i_speicher.Juni) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Juni) * q_B_S
                                        ' July at 25 °C, with share 1, 31 days and q_B_S = 3.78,
                                        ' gives 25 / 45 * 31 * 3.78 = 65.1. That is less than
                                        ' January's 78.1 because the room is warmer.
                                        .Q_w_s_WE.Juli = fb_S_sol * ((50 - v_i_speicher.Juli) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Juli) * q_B_S
                                        .Q_w_s_WE.August = fb_S_sol * ((50 - v_i_speicher.August) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.August) * q_B_S
                                        .Q_w_s_WE.September = fb_S_sol * ((50 - v_i_speicher.September) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.September) * q_B_S
                                        .Q_w_s_WE.Oktober = fb_S_sol * ((50 - v_i_speicher.Oktober) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Oktober) * q_B_S
                                        .Q_w_s_WE.November = fb_S_sol * ((50 - v_i_speicher.November) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.November) * q_B_S
                                        ' December closes the twelve assignments. Jahressumme
                                        ' below must see all of them, so none of these lines may
                                        ' move below the sum.
                                        .Q_w_s_WE.Dezember = fb_S_sol * ((50 - v_i_speicher.Dezember) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Dezember) * q_B_S
                                        ' The annual loss is the sum of the twelve monthly values
                                        ' just set, so it must follow them.
                                        .Q_w_s_a_WE = Jahressumme(.Q_w_s_WE)

                                        ' The losses are copied into Q_w_s_l only when the tank
                                        ' stands in a zone (Speicher_Zone > 0). For a tank in an
                                        ' unheated room, Q_w_s_l is zeroed while Q_w_s keeps the
                                        ' full loss.
                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone > 0 Then
                                            .Q_w_s_l_WE = .Q_w_s_WE
                                        Else
                                            ' A negative Speicher_Zone also lands here. The
                                            ' temperature replacement above tests only for 0, so
                                            ' such a tank keeps its profile temperatures yet
                                            ' passes no loss to Q_w_s_l_WE.
                                            .Q_w_s_l_WE = Nullnummer(0)
                                        End If

                                    ' Same monthly formula, writing the Normal results;
                                    ' bilanzanteil_gebaeudeteil already carries
                                    ' Bilanzanteil_Normal from the first Select.
                                    Case VarNutzung.Nutz
                                        ' With share 0.5, bilanzanteil_gebaeudeteil is 182.5, so
                                        ' January counts 182.5 / 365 * 31 = 15.5 days.
                                        .Q_w_s_Normal.Januar = fb_S_sol * ((50 - v_i_speicher.Januar) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Januar) * q_B_S
                                        .Q_w_s_Normal.Februar = fb_S_sol * ((50 - v_i_speicher.Februar) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Februar) * q_B_S
                                        .Q_w_s_Normal.Maerz = fb_S_sol * ((50 - v_i_speicher.Maerz) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Maerz) * q_B_S
                                        .Q_w_s_Normal.April = fb_S_sol * ((50 - v_i_speicher.April) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.April) * q_B_S
                                        .Q_w_s_Normal.Mai = fb_S_sol * ((50 - v_i_speicher.Mai) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Mai) * q_B_S
                                        .Q_w_s_Normal.Juni = fb_S_sol * ((50 - v_i_speicher.Juni) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Juni) * q_B_S
                                        .Q_w_s_Normal.Juli = fb_S_sol * ((50 - v_i_speicher.Juli) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Juli) * q_B_S
                                        .Q_w_s_Normal.August = fb_S_sol * ((50 - v_i_speicher.August) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.August) * q_B_S
                                        .Q_w_s_Normal.September = fb_S_sol * ((50 - v_i_speicher.September) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.September) * q_B_S
                                        .Q_w_s_Normal.Oktober = fb_S_sol * ((50 - v_i_speicher.Oktober) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Oktober) * q_B_S
                                        .Q_w_s_Normal.November = fb_S_sol * ((50 - v_i_speicher.November) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.November) * q_B_S
                                        .Q_w_s_Normal.Dezember = fb_S_sol * ((50 - v_i_speicher.Dezember) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Dezember) * q_B_S
                                        ' Annual non-residential loss, again taken only after all
                                        ' twelve months are set.
                                        .Q_w_s_a_Normal = Jahressumme(.Q_w_s_Normal)

                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone > 0 Then
                                            .Q_w_s_l_Normal = .Q_w_s_Normal
                                        Else
                                            .Q_w_s_l_Normal = Nullnummer(0)
                                        End If

                                End Select

                                ' Hilfsgröße
                                d_theta_khf = 44 + 0.005 * V_aux ^ 1.43

                                ' Berechnung in Abhängigkeit des Gebäudeteiles
                                Select Case Nutzung
                                    ' The l_ges and auxiliary-energy lines run after d_theta_khf
                                    ' is set, and d_theta_khf depends on the V_aux just computed.
                                    Case VarNutzung.WE
                                        ' Bezogener Verlust des Wärmeverteilnetzes pro kWh TWW
                                        l_ges.Januar = ((q_N.Januar + .Q_w_d_WE.Januar + .Q_w_s_WE.Januar) * 1.1 / .Q_N)
                                        ' Each month divides the month's demand plus distribution
                                        ' and storage losses, raised by 10 %, by the zone total
                                        ' .Q_N. .Q_w_d_WE must already hold this zone part's
                                        ' distribution results, and .Q_w_s_WE must already be
                                        ' filled for the month, so this block has to follow the
                                        ' monthly loss block. A .Q_N of 0 gives Infinity or NaN.
                                        l_ges.Februar = ((q_N.Februar + .Q_w_d_WE.Februar + .Q_w_s_WE.Februar) * 1.1 / .Q_N)
                                        ' Example: q_N 155, .Q_w_d_WE 20 and .Q_w_s_WE 78.1 sum to
                                        ' 253.1. Times 1.1 this is 278.4, and with .Q_N = 2000 the
                                        ' ratio is 0.139.
                                        l_ges.Maerz = ((q_N.Maerz + .Q_w_d_WE.Maerz + .Q_w_s_WE.Maerz) * 1.1 / .Q_N)
                                        l_ges.April = ((q_N.April + .Q_w_d_WE.April + .Q_w_s_WE.April) * 1.1 / .Q_N)
                                        l_ges.Mai = ((q_N.Mai + .Q_w_d_WE.Mai + .Q_w_s_WE.Mai) * 1.1 / .Q_N)
                                        l_ges.Juni = ((q_N.Juni + .Q_w_d_WE.Juni + .Q_w_s_WE.Juni) * 1.1 / .Q_N)
                                        l_ges.Juli = ((q_N.Juli + .Q_w_d_WE.Juli + .Q_w_s_WE.Juli) * 1.1 / .Q_N)
                                        l_ges.August = ((q_N.August + .Q_w_d_WE.August + .Q_w_s_WE.August) * 1.1 / .Q_N)
                                        l_ges.September = ((q_N.September + .Q_w_d_WE.September + .Q_w_s_WE.September) * 1.1 / .Q_N)
                                        l_ges.Oktober = ((q_N.Oktober + .Q_w_d_WE.Oktober + .Q_w_s_WE.Oktober) * 1.1 / .Q_N)
                                        l_ges.November = ((q_N.November + .Q_w_d_WE.November + .Q_w_s_WE.November) * 1.1 / .Q_N)
                                        ' December's ratio completes l_ges; the auxiliary lines
                                        ' below read each month from it.
                                        l_ges.Dezember = ((q_N.Dezember + .Q_w_d_WE.Dezember + .Q_w_s_WE.Dezember) * 1.1 / .Q_N)

                                        ' Auxiliary energy is 0.001 times the temperature term
                                        ' times the month's loss ratio. Example: 50.9 and l_ges =
                                        ' 0.1 give 0.0051.
                                        .Q_w_s_aux_WE.Januar = 0.001 * d_theta_khf * l_ges.Januar
                                        ' The 50.9 in the example above comes from V_aux = 156.5:
                                        ' 156.5^1.43 = 1374, times 0.005 gives 6.87, plus 44.
                                        .Q_w_s_aux_WE.Februar = 0.001 * d_theta_khf * l_ges.Februar
                                        .Q_w_s_aux_WE.Maerz = 0.001 * d_theta_khf * l_ges.Maerz
                                        .Q_w_s_aux_WE.April = 0.001 * d_theta_khf * l_ges.April
                                        .Q_w_s_aux_WE.Mai = 0.001 * d_theta_khf * l_ges.Mai
                                        .Q_w_s_aux_WE.Juni = 0.001 * d_theta_khf * l_ges.Juni
                                        .Q_w_s_aux_WE.Juli = 0.001 * d_theta_khf * l_ges.Juli
                                        .Q_w_s_aux_WE.August = 0.001 * d_theta_khf * l_ges.August
                                        .Q_w_s_aux_WE.September = 0.001 * d_theta_khf * l_ges.September
                                        .Q_w_s_aux_WE.Oktober = 0.001 * d_theta_khf * l_ges.Oktober
                                        .Q_w_s_aux_WE.November = 0.001 * d_theta_khf * l_ges.November
                                        ' Only monthly auxiliary values are written; this method
                                        ' forms no annual auxiliary sum.
                                        .Q_w_s_aux_WE.Dezember = 0.001 * d_theta_khf * l_ges.Dezember

                                    ' Non-residential branch: the same ratio and auxiliary
                                    ' formulas, reading the Normal distribution and storage
                                    ' results.
                                    Case VarNutzung.Nutz
                                        ' Bezogener Verlust des Wärmeverteilnetzes pro kWh TWW
                                        l_ges.Januar = ((q_N.Januar + .Q_w_d_Normal.Januar + .Q_w_s_Normal.Januar) * 1.1 / .Q_N)
                                        ' Every month divides by the same zone total .Q_N, so the
                                        ' twelve ratios sum to 1.1 times the annual demand plus
                                        ' losses, divided by .Q_N.
                                        l_ges.Februar = ((q_N.Februar + .Q_w_d_Normal.Februar + .Q_w_s_Normal.Februar) * 1.1 / .Q_N)
                                        l_ges.Maerz = ((q_N.Maerz + .Q_w_d_Normal.Maerz + .Q_w_s_Normal.Maerz) * 1.1 / .Q_N)
                                        l_ges.April = ((q_N.April + .Q_w_d_Normal.April + .Q_w_s_Normal.April) * 1.1 / .Q_N)
                                        l_ges.Mai = ((q_N.Mai + .Q_w_d_Normal.Mai + .Q_w_s_Normal.Mai) * 1.1 / .Q_N)
                                        l_ges.Juni = ((q_N.Juni + .Q_w_d_Normal.Juni + .Q_w_s_Normal.Juni) * 1.1 / .Q_N)
                                        l_ges.Juli = ((q_N.Juli + .Q_w_d_Normal.Juli + .Q_w_s_Normal.Juli) * 1.1 / .Q_N)
                                        l_ges.August = ((q_N.August + .Q_w_d_Normal.August + .Q_w_s_Normal.August) * 1.1 / .Q_N)
                                        l_ges.September = ((q_N.September + .Q_w_d_Normal.September + .Q_w_s_Normal.September) * 1.1 / .Q_N)
                                        l_ges.Oktober = ((q_N.Oktober + .Q_w_d_Normal.Oktober + .Q_w_s_Normal.Oktober) * 1.1 / .Q_N)
                                        l_ges.November = ((q_N.November + .Q_w_d_Normal.November + .Q_w_s_Normal.November) * 1.1 / .Q_N)
                                        l_ges.Dezember = ((q_N.Dezember + .Q_w_d_Normal.Dezember + .Q_w_s_Normal.Dezember) * 1.1 / .Q_N)

                                        ' The same d_theta_khf serves both branches, since it
                                        ' depends only on V_aux.
                                        .Q_w_s_aux_Normal.Januar = 0.001 * d_theta_khf * l_ges.Januar
                                        .Q_w_s_aux_Normal.Februar = 0.001 * d_theta_khf * l_ges.Februar
                                        .Q_w_s_aux_Normal.Maerz = 0.001 * d_theta_khf * l_ges.Maerz
                                        .Q_w_s_aux_Normal.April = 0.001 * d_theta_khf * l_ges.April
                                        .Q_w_s_aux_Normal.Mai = 0.001 * d_theta_khf * l_ges.Mai
                                        .Q_w_s_aux_Normal.Juni = 0.001 * d_theta_khf * l_ges.Juni
                                        .Q_w_s_aux_Normal.Juli = 0.001 * d_theta_khf * l_ges.Juli
                                        .Q_w_s_aux_Normal.August = 0.001 * d_theta_khf * l_ges.August
                                        .Q_w_s_aux_Normal.September = 0.001 * d_theta_khf * l_ges.September
                                        .Q_w_s_aux_Normal.Oktober = 0.001 * d_theta_khf * l_ges.Oktober
                                        .Q_w_s_aux_Normal.November = 0.001 * d_theta_khf * l_ges.November
                                        .Q_w_s_aux_Normal.Dezember = 0.001 * d_theta_khf * l_ges.Dezember

                                End Select

                            ' Type 1 computes V_aux as type 0 does and adds a solar volume. Its
                            ' standby loss depends on both volumes instead of a construction
                            ' period, and its auxiliary energy follows the type 0 pattern.
                            Case 1
                                theta_vl = 50
                                theta_khl = 10

                                ' Wohneinheiten -> Formel (2)
                                If DLL_Wohnbau Then
                                    ' The peak factor is computed exactly as in type 0, so both
                                    ' types give the same V_aux for the same inputs.
                                    TWW_WBF = flaeche / 80
                                    f_brh = 1.85 * TWW_WBF ^ -0.42
                                Else
                                    f_brh = 1 / (t_d * a_V)
                                End If

                                ' Again, only placements 0 and 1 set nu_S.
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Aufstellung
                                    Case 0
                                        nu_S = 0.95

                                    Case 1
                                        nu_S = 0.9
                                End Select

                                ' If nu_S stays 0, V_aux is infinite, the combined volume exceeds
                                ' 1000 and q_B_S becomes infinite through the large-volume
                                ' formula. If q_stern_rl is 0 in a non-residential part, both
                                ' volumes are 0 and the ratio in the small-volume formula is 0/0,
                                ' which gives NaN.
                                V_aux = q_stern_rl * f_brh * 860 / ((theta_vl - theta_khl) * nu_S)

                                ' Aux mit Solar
                                If DLL_Wohnbau Then
                                    ' The solar share of the tank volume grows with the reference
                                    ' area. Example: 160 m² gives 2.2 * 160^0.9 = 2.2 * 96.3 =
                                    ' 211.9 l.
                                    a_V_sol_TWW = 2.2 * flaeche ^ 0.9
                                Else
                                    ' For non-residential parts, the annual demand (daily value *
                                    ' 365 * balance share) divided by 15 replaces the area in the
                                    ' residential formula. Example: 5 * 365 * 1 / 15 = 121.7, and
                                    ' 2.2 * 121.7^0.9 = 165.
                                    a_V_sol_TWW = 2.2 * (q_stern_rl * 365 * tageszahl / 15) ^ 0.9
                                End If

                                ' The 1000 l limit applies to auxiliary and solar volume together.
                                If V_aux + a_V_sol_TWW <= 1000 Then
                                    ' While the combined auxiliary and solar volume stays at or
                                    ' below 1000 l, the standby loss of the whole tank is scaled
                                    ' down to the auxiliary share. Example: V_aux = 156.5 and
                                    ' a_V_sol_TWW = 211.9 give a sum of 368.4, so (0.4 + 0.2 *
                                    ' 368.4^0.4) * 156.5 / 368.4 = 2.526 * 0.425 = 1.07.
                                    q_B_S = (0.4 + 0.2 * (V_aux + a_V_sol_TWW) ^ 0.4) * (V_aux / (V_aux + a_V_sol_TWW))

                                Else
                                    ' Above 1000 l combined, the solar volume is dropped. The
                                    ' standby loss then uses the same large-tank formulas as
                                    ' construction period 3 of type 0, applied to V_aux alone.
                                    If V_aux <= 1000 Then
                                        ' Example: V_aux = 900 and a solar volume of 200 sum to
                                        ' 1100, so this branch runs with 900^0.77 = 188, giving
                                        ' 0.8 + 0.02 * 188 = 4.57.
                                        q_B_S = 0.8 + 0.02 * (V_aux) ^ 0.77
                                    Else
                                        ' For V_aux = 1200: 1200^0.35 = 11.96, so q_B_S = 0.39 *
                                        ' 11.96 + 0.5 = 5.16.
                                        q_B_S = 0.39 * (V_aux) ^ 0.35 + 0.5
                                    End If
                                End If

                                ' Same 20 % surcharge rule as in the other types.
                                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_selber_Raum Then
                                    fb_S_sol = 1.2
                                Else
                                    fb_S_sol = 1.0
                                End If

                                ' Berechnungen der Speicher-Energieeinsparung
                                .V_s_aux = V_aux
                                ' The solar volume is stored even when the combined volume is
                                ' above 1000 and q_B_S ignores it. Type 1 is the only type that
                                ' writes a nonzero value here.
                                .V_s_sol_TWW = a_V_sol_TWW
                                ' Example: the 1.07 worked out above for 156.5 l and 211.9 l is
                                ' stored here, and the monthly losses use the same local value.
                                .q_B_S = q_B_S

                                ' Alle Monate
                                Select Case Nutzung
                                    ' The monthly and annual lines match type 0; between the types
                                    ' only q_B_S differs.
                                    Case VarNutzung.WE
                                        .Q_w_s_WE.Januar = fb_S_sol * ((50 - v_i_speicher.Januar) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Januar) * q_B_S
                                        .Q_w_s_WE.Februar = fb_S_sol * ((50 - v_i_speicher.Februar) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Februar) * q_B_S
                                        .Q_w_s_WE.Maerz = fb_S_sol * ((50 - v_i_speicher.Maerz) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Maerz) * q_B_S
                                        .Q_w_s_WE.April = fb_S_sol * ((50 - v_i_speicher.April) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.April) * q_B_S
                                        .Q_w_s_WE.Mai = fb_S_sol * ((50 - v_i_speicher.Mai) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Mai) * q_B_S
                                        .Q_w_s_WE.Juni = fb_S_sol * ((50 - v_i_speicher.Juni) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Juni) * q_B_S
                                        .Q_w_s_WE.Juli = fb_S_sol * ((50 - v_i_speicher.Juli) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Juli) * q_B_S
                                        .Q_w_s_WE.August = fb_S_sol * ((50 - v_i_speicher.August) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.August) * q_B_S
                                        .Q_w_s_WE.September = fb_S_sol * ((50 - v_i_speicher.September) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.September) * q_B_S
                                        .Q_w_s_WE.Oktober = fb_S_sol * ((50 - v_i_speicher.Oktober) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Oktober) * q_B_S
                                        .Q_w_s_WE.November = fb_S_sol * ((50 - v_i_speicher.November) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.November) * q_B_S
                                        .Q_w_s_WE.Dezember = fb_S_sol * ((50 - v_i_speicher.Dezember) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Dezember) * q_B_S
                                        .Q_w_s_a_WE = Jahressumme(.Q_w_s_WE)

                                        ' Same zone test as in type 0: only Speicher_Zone > 0
                                        ' passes the losses to Q_w_s_l_WE.
                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone > 0 Then
                                            .Q_w_s_l_WE = .Q_w_s_WE
                                        Else
                                            .Q_w_s_l_WE = Nullnummer(0)
                                        End If

                                    ' Normal results for type 1, filled exactly as in type 0.
                                    Case VarNutzung.Nutz
                                        .Q_w_s_Normal.Januar = fb_S_sol * ((50 - v_i_speicher.Januar) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Januar) * q_B_S
                                        .Q_w_s_Normal.Februar = fb_S_sol * ((50 - v_i_speicher.Februar) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Februar) * q_B_S
                                        .Q_w_s_Normal.Maerz = fb_S_sol * ((50 - v_i_speicher.Maerz) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Maerz) * q_B_S
                                        .Q_w_s_Normal.April = fb_S_sol * ((50 - v_i_speicher.April) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.April) * q_B_S
                                        .Q_w_s_Normal.Mai = fb_S_sol * ((50 - v_i_speicher.Mai) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Mai) * q_B_S
                                        .Q_w_s_Normal.Juni = fb_S_sol * ((50 - v_i_speicher.Juni) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Juni) * q_B_S
                                        .Q_w_s_Normal.Juli = fb_S_sol * ((50 - v_i_speicher.Juli) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Juli) * q_B_S
                                        .Q_w_s_Normal.August = fb_S_sol * ((50 - v_i_speicher.August) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.August) * q_B_S
                                        .Q_w_s_Normal.September = fb_S_sol * ((50 - v_i_speicher.September) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.September) * q_B_S
                                        .Q_w_s_Normal.Oktober = fb_S_sol * ((50 - v_i_speicher.Oktober) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Oktober) * q_B_S
                                        .Q_w_s_Normal.November = fb_S_sol * ((50 - v_i_speicher.November) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.November) * q_B_S
                                        .Q_w_s_Normal.Dezember = fb_S_sol * ((50 - v_i_speicher.Dezember) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Dezember) * q_B_S
                                        .Q_w_s_a_Normal = Jahressumme(.Q_w_s_Normal)

                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone > 0 Then
                                            .Q_w_s_l_Normal = .Q_w_s_Normal
                                        Else
                                            .Q_w_s_l_Normal = Nullnummer(0)
                                        End If
                                End Select

                                ' Hilfsgröße
                                d_theta_khf = 44 + 0.005 * V_aux ^ 1.43

                                ' Berechnung in Abhängigkeit des Gebäudeteiles
                                Select Case Nutzung
                                    ' For type 1, auxiliary energy uses the d_theta_khf based on
                                    ' V_aux alone; the solar volume does not enter that term.
                                    Case VarNutzung.WE
                                        ' Bezogener Verlust des Wärmeverteilnetzes pro kWh TWW
                                        l_ges.Januar = ((q_N.Januar + .Q_w_d_WE.Januar + .Q_w_s_WE.Januar) * 1.1 / .Q_N)
                                        l_ges.Februar = ((q_N.Februar + .Q_w_d_WE.Februar + .Q_w_s_WE.Februar) * 1.1 / .Q_N)
                                        l_ges.Maerz = ((q_N.Maerz + .Q_w_d_WE.Maerz + .Q_w_s_WE.Maerz) * 1.1 / .Q_N)
                                        l_ges.April = ((q_N.April + .Q_w_d_WE.April + .Q_w_s_WE.April) * 1.1 / .Q_N)
                                        l_ges.Mai = ((q_N.Mai + .Q_w_d_WE.Mai + .Q_w_s_WE.Mai) * 1.1 / .Q_N)
                                        l_ges.Juni = ((q_N.Juni + .Q_w_d_WE.Juni + .Q_w_s_WE.Juni) * 1.1 / .Q_N)
                                        l_ges.Juli = ((q_N.Juli + .Q_w_d_WE.Juli + .Q_w_s_WE.Juli) * 1.1 / .Q_N)
                                        l_ges.August = ((q_N.August + .Q_w_d_WE.August + .Q_w_s_WE.August) * 1.1 / .Q_N)
                                        l_ges.September = ((q_N.September + .Q_w_d_WE.September + .Q_w_s_WE.September) * 1.1 / .Q_N)
                                        l_ges.Oktober = ((q_N.Oktober + .Q_w_d_WE.Oktober + .Q_w_s_WE.Oktober) * 1.1 / .Q_N)
                                        l_ges.November = ((q_N.November + .Q_w_d_WE.November + .Q_w_s_WE.November) * 1.1 / .Q_N)
                                        l_ges.Dezember = ((q_N.Dezember + .Q_w_d_WE.Dezember + .Q_w_s_WE.Dezember) * 1.1 / .Q_N)

                                        ' Example: l_ges = 0.139 and d_theta_khf = 50.87 give
                                        ' 0.001 * 50.87 * 0.139 = 0.0071 for the month.
                                        .Q_w_s_aux_WE.Januar = 0.001 * d_theta_khf * l_ges.Januar
                                        .Q_w_s_aux_WE.Februar = 0.001 * d_theta_khf * l_ges.Februar
                                        .Q_w_s_aux_WE.Maerz = 0.001 * d_theta_khf * l_ges.Maerz
                                        .Q_w_s_aux_WE.April = 0.001 * d_theta_khf * l_ges.April
                                        .Q_w_s_aux_WE.Mai = 0.001 * d_theta_khf * l_ges.Mai
                                        .Q_w_s_aux_WE.Juni = 0.001 * d_theta_khf * l_ges.Juni
                                        .Q_w_s_aux_WE.Juli = 0.001 * d_theta_khf * l_ges.Juli
                                        .Q_w_s_aux_WE.August = 0.001 * d_theta_khf * l_ges.August
                                        .Q_w_s_aux_WE.September = 0.001 * d_theta_khf * l_ges.September
                                        .Q_w_s_aux_WE.Oktober = 0.001 * d_theta_khf * l_ges.Oktober
                                        .Q_w_s_aux_WE.November = 0.001 * d_theta_khf * l_ges.November
                                        .Q_w_s_aux_WE.Dezember = 0.001 * d_theta_khf * l_ges.Dezember

                                    ' Non-residential counterpart of the block above.
                                    Case VarNutzung.Nutz
                                        ' Bezogener Verlust des Wärmeverteilnetzes pro kWh TWW
                                        l_ges.Januar = ((q_N.Januar + .Q_w_d_Normal.Januar + .Q_w_s_Normal.Januar) * 1.1 / .Q_N)
                                        l_ges.Februar = ((q_N.Februar + .Q_w_d_Normal.Februar + .Q_w_s_Normal.Februar) * 1.1 / .Q_N)
                                        l_ges.Maerz = ((q_N.Maerz + .Q_w_d_Normal.Maerz + .Q_w_s_Normal.Maerz) * 1.1 / .Q_N)
                                        l_ges.April = ((q_N.April + .Q_w_d_Normal.April + .Q_w_s_Normal.April) * 1.1 / .Q_N)
                                        l_ges.Mai = ((q_N.Mai + .Q_w_d_Normal.Mai + .Q_w_s_Normal.Mai) * 1.1 / .Q_N)
                                        l_ges.Juni = ((q_N.Juni + .Q_w_d_Normal.Juni + .Q_w_s_Normal.Juni) * 1.1 / .Q_N)
                                        l_ges.Juli = ((q_N.Juli + .Q_w_d_Normal.Juli + .Q_w_s_Normal.Juli) * 1.1 / .Q_N)
                                        l_ges.August = ((q_N.August + .Q_w_d_Normal.August + .Q_w_s_Normal.August) * 1.1 / .Q_N)
                                        l_ges.September = ((q_N.September + .Q_w_d_Normal.September + .Q_w_s_Normal.September) * 1.1 / .Q_N)
                                        l_ges.Oktober = ((q_N.Oktober + .Q_w_d_Normal.Oktober + .Q_w_s_Normal.Oktober) * 1.1 / .Q_N)
                                        l_ges.November = ((q_N.November + .Q_w_d_Normal.November + .Q_w_s_Normal.November) * 1.1 / .Q_N)
                                        l_ges.Dezember = ((q_N.Dezember + .Q_w_d_Normal.Dezember + .Q_w_s_Normal.Dezember) * 1.1 / .Q_N)

                                        .Q_w_s_aux_Normal.Januar = 0.001 * d_theta_khf * l_ges.Januar
                                        .Q_w_s_aux_Normal.Februar = 0.001 * d_theta_khf * l_ges.Februar
                                        .Q_w_s_aux_Normal.Maerz = 0.001 * d_theta_khf * l_ges.Maerz
                                        .Q_w_s_aux_Normal.April = 0.001 * d_theta_khf * l_ges.April
                                        .Q_w_s_aux_Normal.Mai = 0.001 * d_theta_khf * l_ges.Mai
                                        .Q_w_s_aux_Normal.Juni = 0.001 * d_theta_khf * l_ges.Juni
                                        .Q_w_s_aux_Normal.Juli = 0.001 * d_theta_khf * l_ges.Juli
                                        .Q_w_s_aux_Normal.August = 0.001 * d_theta_khf * l_ges.August
                                        .Q_w_s_aux_Normal.September = 0.001 * d_theta_khf * l_ges.September
                                        .Q_w_s_aux_Normal.Oktober = 0.001 * d_theta_khf * l_ges.Oktober
                                        .Q_w_s_aux_Normal.November = 0.001 * d_theta_khf * l_ges.November
                                        .Q_w_s_aux_Normal.Dezember = 0.001 * d_theta_khf * l_ges.Dezember
                                End Select

                            ' Type 2 scales V_aux by the electric storage type and takes the
                            ' standby loss from Speicher_Baujahr_2. It has no solar share and no
                            ' auxiliary energy.
                            Case 2
                                theta_vl = 50
                                theta_khl = 10

                                ' Wohneinheiten -> Formel (2)
                                If DLL_Wohnbau Then
                                    ' The peak factor still feeds V_aux here, and through it
                                    ' q_B_S.
                                    TWW_WBF = flaeche / 80
                                    f_brh = 1.85 * TWW_WBF ^ -0.42
                                Else
                                    f_brh = 1 / (t_d * a_V)
                                End If

                                ' nu_S is set before the Elektrospeichertyp Select, because both
                                ' V_aux formulas divide by it.
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Aufstellung
                                    Case 0
                                        nu_S = 0.95

                                    Case 1
                                        nu_S = 0.9
                                End Select

                                ' Unlike types 0, 1 and 3, type 2 assigns V_aux only inside this
                                ' Select, so it never uses the formula without a factor.
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Elektrospeichertyp
                                    Case 0
                                        ' The electric storage type scales the volume by 1.42 or
                                        ' 0.67 against the plain formula. Example: 156.5 l becomes
                                        ' 222.2 l or 104.9 l. Any other
                                        ' Speicher_Elektrospeichertyp leaves V_aux at 0, so q_B_S
                                        ' reduces to its constant part.
                                        V_aux = 1.42 * q_stern_rl * f_brh * 860 / ((theta_vl - theta_khl) * nu_S)

                                    Case 1
                                        V_aux = 0.67 * q_stern_rl * f_brh * 860 / ((theta_vl - theta_khl) * nu_S)
                                End Select

                                ' Aux mit Solar
                                a_V_sol_TWW = 0

                                ' Example for V_aux = 222.2: 222.2^0.8 = 75.4, so the base is 0.29
                                ' + 0.019 * 75.4 = 1.72.
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Baujahr_2
                                    Case 0
                                        ' Construction period 0 adds 40 % and period 1 adds 25 %
                                        ' to the base loss 0.29 + 0.019 * V_aux^0.8. Any other
                                        ' value leaves q_B_S at 0.
                                        q_B_S = 1.4 * (0.29 + 0.019 * V_aux ^ 0.8)

                                    ' For 222.2 l this gives 1.25 * 1.72 = 2.15, against 1.4 *
                                    ' 1.72 = 2.41 for period 0.
                                    Case 1
                                        q_B_S = 1.25 * (0.29 + 0.019 * V_aux ^ 0.8)

                                    ' The unscaled base, which is 1.72 for 222.2 l.
                                    Case 2
                                        q_B_S = 0.29 + 0.019 * V_aux ^ 0.8
                                End Select

                                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_selber_Raum Then
                                    fb_S_sol = 1.2
                                Else
                                    fb_S_sol = 1.0
                                End If

                                ' Berechnungen der Speicher-Energieeinsparung
                                .V_s_aux = V_aux
                                ' Type 2 has no solar share, so the stored solar volume is written
                                ' as 0, as in type 0.
                                .V_s_sol_TWW = 0
                                .q_B_S = q_B_S

                                ' Alle Monate
                                Select Case Nutzung
                                    ' The monthly losses again follow the shared formula, here
                                    ' with the type 2 q_B_S.
                                    Case VarNutzung.WE
                                        .Q_w_s_WE.Januar = fb_S_sol * ((50 - v_i_speicher.Januar) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Januar) * q_B_S
                                        .Q_w_s_WE.Februar = fb_S_sol * ((50 - v_i_speicher.Februar) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Februar) * q_B_S
                                        .Q_w_s_WE.Maerz = fb_S_sol * ((50 - v_i_speicher.Maerz) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Maerz) * q_B_S
                                        .Q_w_s_WE.April = fb_S_sol * ((50 - v_i_speicher.April) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.April) * q_B_S
                                        .Q_w_s_WE.Mai = fb_S_sol * ((50 - v_i_speicher.Mai) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Mai) * q_B_S
                                        .Q_w_s_WE.Juni = fb_S_sol * ((50 - v_i_speicher.Juni) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Juni) * q_B_S
                                        .Q_w_s_WE.Juli = fb_S_sol * ((50 - v_i_speicher.Juli) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Juli) * q_B_S
                                        .Q_w_s_WE.August = fb_S_sol * ((50 - v_i_speicher.August) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.August) * q_B_S
                                        .Q_w_s_WE.September = fb_S_sol * ((50 - v_i_speicher.September) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.September) * q_B_S
                                        .Q_w_s_WE.Oktober = fb_S_sol * ((50 - v_i_speicher.Oktober) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Oktober) * q_B_S
                                        .Q_w_s_WE.November = fb_S_sol * ((50 - v_i_speicher.November) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.November) * q_B_S
                                        .Q_w_s_WE.Dezember = fb_S_sol * ((50 - v_i_speicher.Dezember) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Dezember) * q_B_S
                                        .Q_w_s_a_WE = Jahressumme(.Q_w_s_WE)

                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone > 0 Then
                                            .Q_w_s_l_WE = .Q_w_s_WE
                                        Else
                                            .Q_w_s_l_WE = Nullnummer(0)
                                        End If

                                    Case VarNutzung.Nutz
                                        .Q_w_s_Normal.Januar = fb_S_sol * ((50 - v_i_speicher.Januar) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Januar) * q_B_S
                                        .Q_w_s_Normal.Februar = fb_S_sol * ((50 - v_i_speicher.Februar) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Februar) * q_B_S
                                        .Q_w_s_Normal.Maerz = fb_S_sol * ((50 - v_i_speicher.Maerz) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Maerz) * q_B_S
                                        .Q_w_s_Normal.April = fb_S_sol * ((50 - v_i_speicher.April) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.April) * q_B_S
                                        .Q_w_s_Normal.Mai = fb_S_sol * ((50 - v_i_speicher.Mai) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Mai) * q_B_S
                                        .Q_w_s_Normal.Juni = fb_S_sol * ((50 - v_i_speicher.Juni) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Juni) * q_B_S
                                        .Q_w_s_Normal.Juli = fb_S_sol * ((50 - v_i_speicher.Juli) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Juli) * q_B_S
                                        .Q_w_s_Normal.August = fb_S_sol * ((50 - v_i_speicher.August) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.August) * q_B_S
                                        .Q_w_s_Normal.September = fb_S_sol * ((50 - v_i_speicher.September) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.September) * q_B_S
                                        .Q_w_s_Normal.Oktober = fb_S_sol * ((50 - v_i_speicher.Oktober) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Oktober) * q_B_S
                                        .Q_w_s_Normal.November = fb_S_sol * ((50 - v_i_speicher.November) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.November) * q_B_S
                                        .Q_w_s_Normal.Dezember = fb_S_sol * ((50 - v_i_speicher.Dezember) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Dezember) * q_B_S
                                        .Q_w_s_a_Normal = Jahressumme(.Q_w_s_Normal)

                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone > 0 Then
                                            .Q_w_s_l_Normal = .Q_w_s_Normal
                                        Else
                                            .Q_w_s_l_Normal = Nullnummer(0)
                                        End If
                                End Select

                                ' Berechnung in Abhängigkeit des Gebäudeteiles
                                Select Case Nutzung
                                    Case VarNutzung.WE
                                        ' No auxiliary energy is booked for this tank type. The
                                        ' monthly auxiliary values are set to Nullnummer(0)
                                        ' instead of being left from an earlier run.
                                        .Q_w_s_aux_WE = Nullnummer(0)

                                    ' Non-residential auxiliary values are cleared in the same
                                    ' way. Since no l_ges block runs, q_N is not used for this
                                    ' type.
                                    Case VarNutzung.Nutz
                                        .Q_w_s_aux_Normal = Nullnummer(0)
                                End Select

                            ' Type 3 uses a fixed volume factor of 0.67 and takes the standby loss
                            ' from Speicher_Baujahr_3. It has no solar share and no auxiliary
                            ' energy.
                            Case 3
                                theta_vl = 50
                                theta_khl = 10

                                ' Formel 2.1
                                If DLL_Wohnbau Then
                                    ' The peak factor is the same as in the other types, so V_aux
                                    ' below is 0.67 times the type 0 volume.
                                    TWW_WBF = flaeche / 80
                                    f_brh = 1.85 * TWW_WBF ^ -0.42
                                Else
                                    f_brh = 1 / (t_d * a_V)
                                End If

                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Aufstellung
                                    Case 0
                                        nu_S = 0.95

                                    Case 1
                                        nu_S = 0.9
                                End Select

                                ' The factor 0.67 is fixed here, with no choice of electric
                                ' storage type.
                                V_aux = 0.67 * q_stern_rl * f_brh * 860 / ((theta_vl - theta_khl) * nu_S)

                                ' Aux mit Solar
                                a_V_sol_TWW = 0

                                ' Example for V_aux = 104.9: 104.9^1.1 = 167, so the base is 2 +
                                ' 0.033 * 167 = 7.51 and period 0 gives 1.4 * 7.51 = 10.5. A value
                                ' outside 0 to 2 matches no case and leaves q_B_S at 0.
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Baujahr_3
                                    Case 0
                                        ' Construction period 0 adds 40 % to the base loss 2 +
                                        ' 0.033 * V_aux^1.1. Periods 1 and 2 both use the base
                                        ' value unchanged.
                                        q_B_S = 1.4 * (2 + 0.033 * V_aux ^ 1.1)

                                    Case 1
                                        q_B_S = 2 + 0.033 * V_aux ^ 1.1

                                    Case 2
                                        q_B_S = 2 + 0.033 * V_aux ^ 1.1
                                End Select

                                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_selber_Raum Then
                                    fb_S_sol = 1.2
                                Else
                                    fb_S_sol = 1.0
                                End If

                                ' Berechnungen der Speicher-Energieeinsparung
                                .V_s_aux = V_aux
                                .V_s_sol_TWW = 0
                                ' Even V_aux = 0 gives a base of 2, so for any nonnegative V_aux
                                ' with Speicher_Baujahr_3 from 0 to 2, the stored loss is at least
                                ' 2.
                                .q_B_S = q_B_S

                                ' Alle Monate
                                Select Case Nutzung
                                    ' The monthly losses follow the same formula as in the other
                                    ' types.
                                    Case VarNutzung.WE

                                        .Q_w_s_WE.Januar = fb_S_sol * ((50 - v_i_speicher.Januar) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Januar) * q_B_S
                                        .Q_w_s_WE.Februar = fb_S_sol * ((50 - v_i_speicher.Februar) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Februar) * q_B_S
                                        .Q_w_s_WE.Maerz = fb_S_sol * ((50 - v_i_speicher.Maerz) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Maerz) * q_B_S
                                        .Q_w_s_WE.April = fb_S_sol * ((50 - v_i_speicher.April) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.April) * q_B_S
                                        .Q_w_s_WE.Mai = fb_S_sol * ((50 - v_i_speicher.Mai) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Mai) * q_B_S
                                        .Q_w_s_WE.Juni = fb_S_sol * ((50 - v_i_speicher.Juni) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Juni) * q_B_S
                                        .Q_w_s_WE.Juli = fb_S_sol * ((50 - v_i_speicher.Juli) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Juli) * q_B_S
                                        .Q_w_s_WE.August = fb_S_sol * ((50 - v_i_speicher.August) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.August) * q_B_S
                                        .Q_w_s_WE.September = fb_S_sol * ((50 - v_i_speicher.September) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.September) * q_B_S
                                        .Q_w_s_WE.Oktober = fb_S_sol * ((50 - v_i_speicher.Oktober) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Oktober) * q_B_S
                                        .Q_w_s_WE.November = fb_S_sol * ((50 - v_i_speicher.November) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.November) * q_B_S
                                        .Q_w_s_WE.Dezember = fb_S_sol * ((50 - v_i_speicher.Dezember) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Dezember) * q_B_S
                                        .Q_w_s_a_WE = Jahressumme(.Q_w_s_WE)

                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone > 0 Then
                                            .Q_w_s_l_WE = .Q_w_s_WE
                                        Else
                                            .Q_w_s_l_WE = Nullnummer(0)
                                        End If

                                    Case VarNutzung.Nutz
                                        .Q_w_s_Normal.Januar = fb_S_sol * ((50 - v_i_speicher.Januar) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Januar) * q_B_S
                                        .Q_w_s_Normal.Februar = fb_S_sol * ((50 - v_i_speicher.Februar) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Februar) * q_B_S
                                        .Q_w_s_Normal.Maerz = fb_S_sol * ((50 - v_i_speicher.Maerz) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Maerz) * q_B_S
                                        .Q_w_s_Normal.April = fb_S_sol * ((50 - v_i_speicher.April) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.April) * q_B_S
                                        .Q_w_s_Normal.Mai = fb_S_sol * ((50 - v_i_speicher.Mai) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Mai) * q_B_S
                                        .Q_w_s_Normal.Juni = fb_S_sol * ((50 - v_i_speicher.Juni) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Juni) * q_B_S
                                        .Q_w_s_Normal.Juli = fb_S_sol * ((50 - v_i_speicher.Juli) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Juli) * q_B_S
                                        .Q_w_s_Normal.August = fb_S_sol * ((50 - v_i_speicher.August) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.August) * q_B_S
                                        .Q_w_s_Normal.September = fb_S_sol * ((50 - v_i_speicher.September) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.September) * q_B_S
                                        .Q_w_s_Normal.Oktober = fb_S_sol * ((50 - v_i_speicher.Oktober) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Oktober) * q_B_S
                                        .Q_w_s_Normal.November = fb_S_sol * ((50 - v_i_speicher.November) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.November) * q_B_S
                                        .Q_w_s_Normal.Dezember = fb_S_sol * ((50 - v_i_speicher.Dezember) / 45) * (bilanzanteil_gebaeudeteil / 365 * Anzahl_Tage.Dezember) * q_B_S
                                        ' Annual loss for type 3, formed after all months, as in
                                        ' the other types.
                                        .Q_w_s_a_Normal = Jahressumme(.Q_w_s_Normal)

                                        If DLL_Zone.Warmwasser(DLL_Anlagennummer).Speicher_Zone > 0 Then
                                            .Q_w_s_l_Normal = .Q_w_s_Normal
                                        Else
                                            .Q_w_s_l_Normal = Nullnummer(0)
                                        End If
                                End Select

                                ' Berechnung in Abhängigkeit des Gebäudeteiles
                                Select Case Nutzung
                                    ' Type 3 clears auxiliary energy the same way type 2 does.
                                    Case VarNutzung.WE
                                        .Q_w_s_aux_WE = Nullnummer(0)

                                    Case VarNutzung.Nutz
                                        .Q_w_s_aux_Normal = Nullnummer(0)
                                End Select

                        End Select

                End Select

            End With

        Catch ex As Exception
            ' Any exception is only shown in a message box, and the method then returns. Results
            ' already written before the failure stay in DLL_Zone_Ergebnisse, while later ones
            ' keep their previous values.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

End Class
