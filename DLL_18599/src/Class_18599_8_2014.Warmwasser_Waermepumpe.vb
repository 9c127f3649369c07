Option Strict Off
Option Explicit On

Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_8_2014

#Region "Nutzwärme Warmwasser - Wärmepumpen"

    ''' <summary>
    ''' Computes, for one Nutzung (Nutz or WE), the monthly results of the hot-water heat pump of
    ''' system DLL_Anlagennummer and writes them only into the matching _Normal or _WE fields of
    ''' DLL_Zone_Ergebnisse. It expects .Q_w_outg_*, .Q_w_sol_* and .Q_N to be filled beforehand.
    ''' Fields of the other Nutzung stay as an earlier call left them.
    ''' </summary>
    Sub Berechnung_Warmwasser_Waermepumpe(ByVal Nutzung As VarNutzung)
        ' Every step of the sub runs inside this one Try, from the solar reduction through to the
        ' annual sums. An exception thrown at any point jumps straight to the Catch at the end.
        ' Examples are a lookup of the system at DLL_Anlagennummer that fails, or a member access
        ' on a zone object that is Nothing. Every later step of that run is then skipped,
        ' including the Jahressumme calls, so the annual totals may no longer match the months
        ' already written.
        Try

            ' Every member with a leading dot refers to DLL_Zone_Ergebnisse. Locals with the same
            ' name, such as Q_N, are separate variables with separate values.
            With DLL_Zone_Ergebnisse

                ' The reference area starts as the zone's net floor area and is replaced on the
                ' next line by the stored guide-value area when the flag is set.
                ' Berechnung_Warmwasser_Fernwaerme makes the same choice before its
                ' temperature-hours formula. Both values are read from DLL_Zone, so DLL_Zone must
                ' be filled before this sub is called.
                Dim NE_Bezug As Single = DLL_Zone.Nettoflaeche
                ' When the flag is True, the stored area replaces the net area whatever its value.
                ' A stored area of 0 is therefore taken over as 0, with no fallback to the net
                ' floor area. When the flag is False, the stored area is ignored even if it holds
                ' a value.
                If DLL_Zone.RichtwerteWW_Bezugsflaeche_Aktiv = True Then NE_Bezug = DLL_Zone.RichtwerteWW_Bezugsflaeche


                ' tB counts the balance days of the chosen Nutzung as 365 times its Bilanzanteil.
                ' For example, a Bilanzanteil_Normal of 0.6 gives 365 * 0.6 = 219 days. If Nutzung
                ' matches neither case below, tB keeps the value 0 from its Dim.
                Dim tB As Single
                ' tB_day receives the daily usage hours that Berechnung_Nutzungsdauer returns for
                ' the start and end time of the chosen usage profile. It keeps 0 when Nutzung
                ' matches neither case.
                Dim tB_day As Single
                ' Bilanzanteil is copied from the zone before any monthly series is built. Every
                ' hour series in the heat pump cases (PHz_NMH, q_h_gn_eg_Wochenende, E_Pn_h_nd and
                ' the cap built from them) therefore uses the share of the Nutzung passed to this
                ' call, never the share of the other one.
                Dim Bilanzanteil As Single
                ' ue_Erzeuger is a monthly series. It comes from DLL_v_i_Erzeuger_Normal or
                ' DLL_v_i_Erzeuger_WE, depending on the Nutzung, or from Tabelle_9_unbeheizt when
                ' the generator zone of the system is 0. When Nutzung matches neither case and the
                ' zone is not 0, it keeps its default value.
                Dim ue_Erzeuger As VarErgebnisse

                ' Only Nutz and WE are handled. Any other value leaves Bilanzanteil at 0, skips
                ' the solar correction and the result storage, and makes PHz_NMH 0 in the heat
                ' pump cases.
                Select Case Nutzung
                    ' The Nutz branch reads only the Normal usage profile and the Normal share of
                    ' the zone, so none of the WE settings influence a Nutz run.
                    Case VarNutzung.Nutz

                        ' For example, a Bilanzanteil_Normal of 5/7, about 0.714, gives 365 *
                        ' 0.714 ≈ 260.7 days. A share above 1 would give more than 365 days,
                        ' because nothing here limits the product.
                        tB = 365 * DLL_Zone.Bilanzanteil_Normal
                        ' The start and end of the daily use are passed on unchanged. How they
                        ' become hours, including a window that runs past midnight, is decided
                        ' inside Berechnung_Nutzungsdauer.
                        tB_day = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)
                        ' This series can still be replaced by the unheated-zone test right after
                        ' the select, so the value chosen here is not final.
                        ue_Erzeuger = DLL_v_i_Erzeuger_Normal
                        ' Bilanzanteil scales every monthly hour count in the heat pump cases. tB
                        ' is 365 times this same value.
                        Bilanzanteil = DLL_Zone.Bilanzanteil_Normal

                    ' The WE branch mirrors the Nutz branch field by field, taking the _WE
                    ' profile, the _WE series and the _WE share.
                    Case VarNutzung.WE

                        ' For example, a Bilanzanteil_WE of 2/7, about 0.286, gives 365 * 0.286 ≈
                        ' 104.3 days. The Normal and WE day counts add up to 365 only when the two
                        ' shares add up to 1, and this is not checked here.
                        tB = 365 * DLL_Zone.Bilanzanteil_WE
                        ' This is the same call as in the Nutz branch, fed with the start and end
                        ' time of the WE profile instead.
                        tB_day = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)
                        ' As in the Nutz branch, this assignment is overwritten just below when
                        ' the generator zone of the system is 0.
                        ue_Erzeuger = DLL_v_i_Erzeuger_WE
                        ' The weekend run takes Bilanzanteil_WE, so PHz_NMH, q_h_gn_eg_Wochenende
                        ' and E_Pn_h_nd of a WE call count only that share of each month.
                        Bilanzanteil = DLL_Zone.Bilanzanteil_WE

                End Select

                ' The test runs for every Nutzung, including one that matched neither case above.
                ' It comes after the select, so the unheated table replaces whatever series the
                ' select picked. If the line were moved before the select, the Nutz and WE
                ' branches would overwrite the table again and the unheated setting would be lost
                ' for both.
                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Zone = 0 Then ue_Erzeuger = Tabelle_9_unbeheizt()



                'Paragraph 8.2.4.4 / "Korrektur des Wärmebedarf nach Art der Nutzung"
                Select Case Nutzung
                    ' The correction touches only the fields of the current Nutzung. Normal and
                    ' weekend demand are reduced in separate calls.
                    Case VarNutzung.Nutz

                        ' The solar gain is subtracted in place on the shared result object, so
                        ' .Q_w_outg_Normal holds the net value after this sub. Calling the sub
                        ' twice for Nutz subtracts Q_w_sol_Normal twice. This must run before the
                        ' t_w_Pn_day step below, which divides this net value.
                        .Q_w_outg_Normal.Januar = .Q_w_outg_Normal.Januar - .Q_w_sol_Normal.Januar
                        ' The reduction runs before the select on Erzeuger_Typ, so it happens even
                        ' for a generator type that none of the cases below handles. For such a
                        ' type the demand fields end up reduced and clamped, but no running hours,
                        ' final energy or auxiliary energy are written. For example, a demand of
                        ' 200 and a solar gain of 45 leave 155 in the field.
                        .Q_w_outg_Normal.Februar = .Q_w_outg_Normal.Februar - .Q_w_sol_Normal.Februar
                        ' A negative solar gain raises the stored demand, because the value is
                        ' subtracted as it stands. For example, 100 - (-10) = 110, and the clamp
                        ' below does not catch this, since the result is positive.
                        .Q_w_outg_Normal.Maerz = .Q_w_outg_Normal.Maerz - .Q_w_sol_Normal.Maerz
                        .Q_w_outg_Normal.April = .Q_w_outg_Normal.April - .Q_w_sol_Normal.April
                        .Q_w_outg_Normal.Mai = .Q_w_outg_Normal.Mai - .Q_w_sol_Normal.Mai
                        .Q_w_outg_Normal.Juni = .Q_w_outg_Normal.Juni - .Q_w_sol_Normal.Juni
                        .Q_w_outg_Normal.Juli = .Q_w_outg_Normal.Juli - .Q_w_sol_Normal.Juli
                        .Q_w_outg_Normal.August = .Q_w_outg_Normal.August - .Q_w_sol_Normal.August
                        .Q_w_outg_Normal.September = .Q_w_outg_Normal.September - .Q_w_sol_Normal.September
                        .Q_w_outg_Normal.Oktober = .Q_w_outg_Normal.Oktober - .Q_w_sol_Normal.Oktober
                        .Q_w_outg_Normal.November = .Q_w_outg_Normal.November - .Q_w_sol_Normal.November
                        ' Each month reads and writes only its own pair of fields. A wrong value
                        ' in one month, such as NaN, does not spread into any other month at this
                        ' stage.
                        .Q_w_outg_Normal.Dezember = .Q_w_outg_Normal.Dezember - .Q_w_sol_Normal.Dezember

                        ' The clamp runs after all twelve subtractions. A month where the solar
                        ' gain exceeds the demand, e.g. 120 - 150 = -30, becomes 0. With a
                        ' positive F_Pn_Gerät, that month's t_w_Pn_day, Q_w_f_BW and auxiliary
                        ' energy then come out 0 instead of negative.
                        If .Q_w_outg_Normal.Januar < 0 Then .Q_w_outg_Normal.Januar = 0
                        ' The comparison with 0 is False for NaN. A month whose demand or solar
                        ' gain was NaN keeps NaN here and carries it on into the running hours,
                        ' the final energy and the auxiliary energy of that month.
                        If .Q_w_outg_Normal.Februar < 0 Then .Q_w_outg_Normal.Februar = 0
                        If .Q_w_outg_Normal.Maerz < 0 Then .Q_w_outg_Normal.Maerz = 0
                        If .Q_w_outg_Normal.April < 0 Then .Q_w_outg_Normal.April = 0
                        If .Q_w_outg_Normal.Mai < 0 Then .Q_w_outg_Normal.Mai = 0
                        If .Q_w_outg_Normal.Juni < 0 Then .Q_w_outg_Normal.Juni = 0
                        If .Q_w_outg_Normal.Juli < 0 Then .Q_w_outg_Normal.Juli = 0
                        If .Q_w_outg_Normal.August < 0 Then .Q_w_outg_Normal.August = 0
                        If .Q_w_outg_Normal.September < 0 Then .Q_w_outg_Normal.September = 0
                        If .Q_w_outg_Normal.Oktober < 0 Then .Q_w_outg_Normal.Oktober = 0
                        If .Q_w_outg_Normal.November < 0 Then .Q_w_outg_Normal.November = 0
                        ' After this line every Normal demand month is 0 or greater, unless it is
                        ' NaN. The divisions by F_Pn_Gerät below rely on this, so that with a
                        ' positive output the running hours and energies do not turn negative.
                        If .Q_w_outg_Normal.Dezember < 0 Then .Q_w_outg_Normal.Dezember = 0

                    ' The WE branch touches only _WE fields, so a Nutz call made before or after
                    ' it leaves this reduction alone, and the reverse also holds.
                    Case VarNutzung.WE

                        ' This is the same in-place subtraction as for Nutz, applied to the _WE
                        ' fields. A second WE call would subtract Q_w_sol_WE again.
                        .Q_w_outg_WE.Januar = .Q_w_outg_WE.Januar - .Q_w_sol_WE.Januar
                        ' For example, a weekend demand of 60 and a solar gain of 20 leave 40 in
                        ' the _WE demand of the month.
                        .Q_w_outg_WE.Februar = .Q_w_outg_WE.Februar - .Q_w_sol_WE.Februar
                        .Q_w_outg_WE.Maerz = .Q_w_outg_WE.Maerz - .Q_w_sol_WE.Maerz
                        .Q_w_outg_WE.April = .Q_w_outg_WE.April - .Q_w_sol_WE.April
                        .Q_w_outg_WE.Mai = .Q_w_outg_WE.Mai - .Q_w_sol_WE.Mai
                        .Q_w_outg_WE.Juni = .Q_w_outg_WE.Juni - .Q_w_sol_WE.Juni
                        .Q_w_outg_WE.Juli = .Q_w_outg_WE.Juli - .Q_w_sol_WE.Juli
                        .Q_w_outg_WE.August = .Q_w_outg_WE.August - .Q_w_sol_WE.August
                        .Q_w_outg_WE.September = .Q_w_outg_WE.September - .Q_w_sol_WE.September
                        .Q_w_outg_WE.Oktober = .Q_w_outg_WE.Oktober - .Q_w_sol_WE.Oktober
                        .Q_w_outg_WE.November = .Q_w_outg_WE.November - .Q_w_sol_WE.November
                        ' After Dezember all twelve weekend months are reduced. The clamp below
                        ' then runs over the finished differences, never over a half-reduced
                        ' month.
                        .Q_w_outg_WE.Dezember = .Q_w_outg_WE.Dezember - .Q_w_sol_WE.Dezember

                        ' This clamp is needed for the same reason as the Normal one: negative
                        ' weekend demand would otherwise give negative running hours and negative
                        ' final energy.
                        If .Q_w_outg_WE.Januar < 0 Then .Q_w_outg_WE.Januar = 0
                        ' The NaN rule is the same as in the Normal clamp: a NaN month passes the
                        ' test unchanged and reaches the running-hour step as NaN.
                        If .Q_w_outg_WE.Februar < 0 Then .Q_w_outg_WE.Februar = 0
                        If .Q_w_outg_WE.Maerz < 0 Then .Q_w_outg_WE.Maerz = 0
                        If .Q_w_outg_WE.April < 0 Then .Q_w_outg_WE.April = 0
                        If .Q_w_outg_WE.Mai < 0 Then .Q_w_outg_WE.Mai = 0
                        If .Q_w_outg_WE.Juni < 0 Then .Q_w_outg_WE.Juni = 0
                        If .Q_w_outg_WE.Juli < 0 Then .Q_w_outg_WE.Juli = 0
                        If .Q_w_outg_WE.August < 0 Then .Q_w_outg_WE.August = 0
                        If .Q_w_outg_WE.September < 0 Then .Q_w_outg_WE.September = 0
                        If .Q_w_outg_WE.Oktober < 0 Then .Q_w_outg_WE.Oktober = 0
                        If .Q_w_outg_WE.November < 0 Then .Q_w_outg_WE.November = 0
                        ' From here on, .Q_w_outg_WE holds the net weekend demand. The WE branches
                        ' of the running-hour steps divide this value by F_Pn_Gerät.
                        If .Q_w_outg_WE.Dezember < 0 Then .Q_w_outg_WE.Dezember = 0

                End Select


                '//Berechnung Warmwasser-Wärmepumpe
                '//------------------------------------------------------------------
                Dim Temperatur_Stuetzpunkt(3) As Single
                ' All support arrays are declared with upper bound 3, so index 0 exists but is
                ' never set or read. Only indices 1 to 3 carry support points, and every
                ' Function_Interpolieren_3 call below passes exactly those three.
                Dim Tetraeger_WP_A_Kelvin(3) As Single

                ' Heizleistung_Stuetzpunkt is the first of the three device rows, with one value
                ' per supply support point. Its first-stage result lands at index 1 of
                ' Stromaufnahme_Stuetzpunkt, so it belongs to the lowest source support point of
                ' the type.
                Dim Heizleistung_Stuetzpunkt(3) As Single
                ' Row A is filled per Erzeuger_WP_Baujahr. Its first-stage result becomes the
                ' value at the middle source support point.
                Dim Stromaufnahme_A_Stuetzpunkt(3) As Single
                ' Row B is filled per Erzeuger_WP_Baujahr. Its first-stage result becomes the
                ' value at the highest source support point.
                Dim Stromaufnahme_B_Stuetzpunkt(3) As Single
                ' Stromaufnahme_Stuetzpunkt collects the three first-stage results of the device
                ' rows. It serves as the value list of the second stage that yields COP_Monat, so
                ' indices 1 to 3 must be filled before any COP_Monat line runs.
                Dim Stromaufnahme_Stuetzpunkt(3) As Single

                ' This is the first loss row. Its first-stage result at the supply query becomes
                ' F_Pn_Gerät_Stuetzpunkt(1).
                Dim Verluste_nutzungsgr_Stuetzpunkt(3) As Single
                ' This is the second loss row, mapped to F_Pn_Gerät_Stuetzpunkt(2).
                Dim Verluste_charakteristisch_Stuetzpunkt(3) As Single
                ' This is the third loss row, mapped to F_Pn_Gerät_Stuetzpunkt(3).
                Dim Verluste_Korrekturf_Stuetzpunkt(3) As Single
                ' F_Pn_Gerät_Stuetzpunkt holds the three first-stage loss results. It is the value
                ' list of the monthly second stage, whose result is multiplied by .Q_N to give
                ' F_Pn_Gerät.
                Dim F_Pn_Gerät_Stuetzpunkt(3) As Single


                ' This is the supply temperature query of the first interpolation stage. Every
                ' shown type sets it to 55.
                Dim Temperatur_19_C_Verbraucherprofil As Single
                ' These are the query values of the second interpolation stage, one per month, set
                ' per Erzeuger_Typ below.
                Dim Temperatur_Waermequelle As VarErgebnisse
                ' COP_Monat is the monthly divisor of Q_w_f_BW. It is filled only inside the type
                ' cases, so for any other Erzeuger_Typ it is never read.
                Dim COP_Monat As VarErgebnisse
                ' F_Pn_Gerät is the monthly device output: the interpolated factor times .Q_N. It
                ' divides the demand in the running hours and multiplies the hours again in the
                ' final energy, so in an uncapped month it cancels out of Q_w_f_BW.
                Dim F_Pn_Gerät As VarErgebnisse
                ' PHz_NMH holds the hours of the chosen share per month, computed as days *
                ' Bilanzanteil * 24.
                Dim PHz_NMH As VarErgebnisse
                ' q_h_gn_eg_Wochenende holds the hours taken off each month, computed as days *
                ' Bilanzanteil * Temperaturdifferenz.
                Dim q_h_gn_eg_Wochenende As VarErgebnisse
                ' E_Pn_h_nd repeats the PHz_NMH formula and is the multiplier in F_Pn_Wochenende.
                Dim E_Pn_h_nd As VarErgebnisse
                ' F_Pn_Wochenende is the upper limit that Math.Min applies to the monthly running
                ' hours in t_w_Pn_day.
                Dim F_Pn_Wochenende As VarErgebnisse
                ' This single local serves both Nutzung branches. After the select it holds only
                ' the current run's months, which Q_w_f_BW and Q_w_g_aux read.
                Dim t_w_Pn_day As VarErgebnisse
                ' Q_w_f_BW holds the monthly final energy of the current run until the storage
                ' select copies it into the _Normal or _WE field.
                Dim Q_w_f_BW As VarErgebnisse
                ' Q_w_g_aux holds the monthly auxiliary energy of types 126 to 128. Each month is
                ' clamped at 0 by Math.Max unless it is NaN.
                Dim Q_w_g_aux As VarErgebnisse

                ' These locals are assigned only in the auxiliary energy step of types 126 to 128.
                ' Type 125 never reads them.
                Dim F_Pn_Gerätliefertemp As Single
                ' This local receives .Q_N / 3.45 in the auxiliary step. It is kept apart from the
                ' member .Q_N, which scales F_Pn_Gerät.
                Dim Q_N As Single
                ' F_Pn_Wärmeserv is set to 0.3 in each auxiliary step. Multiplied by 3.6 it gives
                ' the divisor 1.08 in t_h_on_Gerät_pro_Tag.
                Dim F_Pn_Wärmeserv As Single
                ' t_h_on_Gerät_pro_Tag works out to 40 * (.Q_N / 3.45) / 1.08, which is about
                ' 10.735 * .Q_N. For example, .Q_N 2 gives about 21.47. A negative .Q_N makes it
                ' negative, and the Math.Max in Q_w_g_aux then turns those months into 0.
                Dim t_h_on_Gerät_pro_Tag As Single
                ' Every auxiliary step below sets Q_w_aux_pro_Tag to 0, so its term in Q_w_g_aux
                ' adds nothing as long as that assignment stays.
                Dim Q_w_aux_pro_Tag As Single

                'Paragraph 5.6.4.2
                '"Temperaturdifferenz zwischen einem bzw. mehreren PH-Hzg-Nmh. und kombinierten System
                Dim Temperaturdifferenz As Single


                '//Bereich der Warmwasser-Wärmepumpen
                '//**********************************************

                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ

                    ' Type 125 has source support points -7, 2 and 7. Unlike types 126 to 128 it
                    ' has no auxiliary energy step, and its Q_w_g_aux fields are reset instead of
                    ' computed.
                    Case 125  '//Warmwasser-Wärmepumpe

                        ' Temperaturdifferenz enters only q_h_gn_eg_Wochenende. With 4, the
                        ' available hours per day in F_Pn_Wochenende become 24 - 4 = 20.
                        Temperaturdifferenz = 4

                        '//Parameter − Wärmeleistung entsprechend EN 255-3
                        Temperatur_Stuetzpunkt(1) = 35
                        ' The supply support points must stay in ascending order 35, 45, 55,
                        ' matching the column order of every device row below.
                        Temperatur_Stuetzpunkt(2) = 45
                        ' Support point 3 is the same 55 that every type uses as its supply query.
                        Temperatur_Stuetzpunkt(3) = 55

                        '//Parameter − Temperatur entsprechend EN 255-3
                        Tetraeger_WP_A_Kelvin(1) = -7
                        ' The source support points of type 125 are in ascending order: -7 on the
                        ' line above, then 2 and 7. The three first-stage results are attached to
                        ' them by position.
                        Tetraeger_WP_A_Kelvin(2) = 2
                        ' Source point 3 of type 125 is 7. The first-stage results of row B and of
                        ' the Korrekturf row are attached here.
                        Tetraeger_WP_A_Kelvin(3) = 7

                        '//Parameter − Temperatur nach Verbraucherprofil
                        Temperatur_19_C_Verbraucherprofil = 55

                        '//Hilfsberechnung nach Tabelle 30 "Wärmeleistung der Wärmepumpe"
                        Temperatur_Waermequelle.Januar = 1
                        ' April to Oktober (9.2 to 19) lie above the highest source support point
                        ' 7. For those months, COP_Monat and F_Pn_Gerät depend on how
                        ' Function_Interpolieren_3 treats queries outside the support range.
                        ' Januar to Maerz, November and Dezember lie inside -7 to 7.
                        Temperatur_Waermequelle.Februar = 1.9
                        ' Februar at 1.9 lies between source points -7 and 2, like Januar at 1 and
                        ' Dezember at 0.9. Maerz at 4.7 and November at 4.1 lie between 2 and 7.
                        Temperatur_Waermequelle.Maerz = 4.7
                        Temperatur_Waermequelle.April = 9.2
                        Temperatur_Waermequelle.Mai = 14.1
                        Temperatur_Waermequelle.Juni = 16.7
                        ' Juli at 19 is the highest query of type 125, 12 above the top source
                        ' point 7.
                        Temperatur_Waermequelle.Juli = 19
                        Temperatur_Waermequelle.August = 18.6
                        Temperatur_Waermequelle.September = 14.3
                        Temperatur_Waermequelle.Oktober = 9.5
                        Temperatur_Waermequelle.November = 4.1
                        ' Dezember at 0.9 is the lowest query of type 125. It still lies above the
                        ' lowest source point -7, so no month of this type falls below the range.
                        Temperatur_Waermequelle.Dezember = 0.9

                        ' There is no Case Else. An Erzeuger_WP_Baujahr outside 0 to 3 leaves all
                        ' three device rows at 0, as the Dim initialised them, and both
                        ' interpolation stages then run on zero values.
                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_WP_Baujahr

                            ' Each Baujahr case supplies three rows of three values, one value per
                            ' supply support point. Every case must keep the same row order,
                            ' because the rows are mapped to source support points by position.
                            Case 0

                                ' In type 125, each row falls from supply point 35 to 55, and each
                                ' Baujahr from 0 to 3 is lower than the one before at every point.
                                ' Within one Baujahr, row B is above row A and row A is above
                                ' Heizleistung at every supply point.
                                Heizleistung_Stuetzpunkt(1) = 2.8
                                Heizleistung_Stuetzpunkt(2) = 2.3
                                ' This value sits at supply point 55, which is exactly the
                                ' first-stage query.
                                Heizleistung_Stuetzpunkt(3) = 1.9

                                ' Row A for Baujahr 0. Its first-stage result is placed at source
                                ' point 2, the middle point for this type.
                                Stromaufnahme_A_Stuetzpunkt(1) = 3.2
                                Stromaufnahme_A_Stuetzpunkt(2) = 2.7
                                Stromaufnahme_A_Stuetzpunkt(3) = 2.1

                                ' Row B for Baujahr 0. Its first-stage result is placed at source
                                ' point 7.
                                Stromaufnahme_B_Stuetzpunkt(1) = 3.8
                                Stromaufnahme_B_Stuetzpunkt(2) = 3.2
                                Stromaufnahme_B_Stuetzpunkt(3) = 2.6

                            ' Baujahr 1 lies exactly 0.1 below Baujahr 0 at every point of every
                            ' row, for example 2.7 against 2.8 for Heizleistung at 35.
                            Case 1

                                Heizleistung_Stuetzpunkt(1) = 2.7
                                Heizleistung_Stuetzpunkt(2) = 2.2
                                Heizleistung_Stuetzpunkt(3) = 1.8

                                Stromaufnahme_A_Stuetzpunkt(1) = 3.1
                                Stromaufnahme_A_Stuetzpunkt(2) = 2.6
                                Stromaufnahme_A_Stuetzpunkt(3) = 2.0

                                Stromaufnahme_B_Stuetzpunkt(1) = 3.7
                                Stromaufnahme_B_Stuetzpunkt(2) = 3.1
                                Stromaufnahme_B_Stuetzpunkt(3) = 2.5

                            ' Baujahr 2 steps down further. For example, Heizleistung at 35 drops
                            ' from 2.7 for Baujahr 1 to 2.4 here.
                            Case 2

                                Heizleistung_Stuetzpunkt(1) = 2.4
                                Heizleistung_Stuetzpunkt(2) = 2.0
                                Heizleistung_Stuetzpunkt(3) = 1.6

                                Stromaufnahme_A_Stuetzpunkt(1) = 2.8
                                Stromaufnahme_A_Stuetzpunkt(2) = 2.3
                                Stromaufnahme_A_Stuetzpunkt(3) = 1.9

                                Stromaufnahme_B_Stuetzpunkt(1) = 3.3
                                Stromaufnahme_B_Stuetzpunkt(2) = 2.8
                                Stromaufnahme_B_Stuetzpunkt(3) = 2.2

                            ' Baujahr 3 carries the lowest values of type 125 at every supply
                            ' point, in all three rows.
                            Case 3

                                Heizleistung_Stuetzpunkt(1) = 2.2
                                Heizleistung_Stuetzpunkt(2) = 1.8
                                Heizleistung_Stuetzpunkt(3) = 1.4

                                Stromaufnahme_A_Stuetzpunkt(1) = 2.5
                                Stromaufnahme_A_Stuetzpunkt(2) = 2.1
                                Stromaufnahme_A_Stuetzpunkt(3) = 1.7

                                Stromaufnahme_B_Stuetzpunkt(1) = 3.0
                                Stromaufnahme_B_Stuetzpunkt(2) = 2.5
                                Stromaufnahme_B_Stuetzpunkt(3) = 2.1

                        End Select

                        ' First stage over supply temperature. Each row is evaluated at
                        ' Temperatur_19_C_Verbraucherprofil = 55, which coincides with support
                        ' point 3. The three results are placed by position as the values at
                        ' source support points Tetraeger_WP_A_Kelvin(1..3): the Heizleistung row
                        ' at (1), row A at (2) and row B at (3). Swapping these lines changes
                        ' which source temperature a row belongs to.
                        Stromaufnahme_Stuetzpunkt(1) = Function_Interpolieren_3(Temperatur_Stuetzpunkt(1), Temperatur_Stuetzpunkt(2), Temperatur_Stuetzpunkt(3), Heizleistung_Stuetzpunkt(1), Heizleistung_Stuetzpunkt(2), Heizleistung_Stuetzpunkt(3), Temperatur_19_C_Verbraucherprofil)
                        ' Row A, evaluated at the supply query, becomes the value at source point
                        ' 2 of the monthly COP stage.
                        Stromaufnahme_Stuetzpunkt(2) = Function_Interpolieren_3(Temperatur_Stuetzpunkt(1), Temperatur_Stuetzpunkt(2), Temperatur_Stuetzpunkt(3), Stromaufnahme_A_Stuetzpunkt(1), Stromaufnahme_A_Stuetzpunkt(2), Stromaufnahme_A_Stuetzpunkt(3), Temperatur_19_C_Verbraucherprofil)
                        ' Row B, evaluated at the supply query, becomes the value at source point
                        ' 7. All three first-stage lines must run before any COP_Monat line below,
                        ' because those lines read Stromaufnahme_Stuetzpunkt.
                        Stromaufnahme_Stuetzpunkt(3) = Function_Interpolieren_3(Temperatur_Stuetzpunkt(1), Temperatur_Stuetzpunkt(2), Temperatur_Stuetzpunkt(3), Stromaufnahme_B_Stuetzpunkt(1), Stromaufnahme_B_Stuetzpunkt(2), Stromaufnahme_B_Stuetzpunkt(3), Temperatur_19_C_Verbraucherprofil)

                        ' Second stage over source temperature per month, using the three
                        ' first-stage results as values at Tetraeger_WP_A_Kelvin(1..3). COP_Monat
                        ' is the divisor for Q_w_f_BW, so a month where it is 0 yields Infinity or
                        ' NaN there, because floating-point division does not throw.
                        COP_Monat.Januar = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Januar)
                        ' The Februar query of 1.9 lies between source points -7 and 2.
                        COP_Monat.Februar = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Februar)
                        COP_Monat.Maerz = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Maerz)
                        COP_Monat.April = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.April)
                        COP_Monat.Mai = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Mai)
                        COP_Monat.Juni = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Juni)
                        ' Juli queries at 19, the month furthest from the source range of type
                        ' 125.
                        COP_Monat.Juli = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Juli)
                        COP_Monat.August = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.August)
                        COP_Monat.September = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.September)
                        COP_Monat.Oktober = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Oktober)
                        COP_Monat.November = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.November)
                        ' After Dezember, every divisor that Q_w_f_BW needs for type 125 is set.
                        COP_Monat.Dezember = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Dezember)

                        '//Wärmeleistung
                        Verluste_nutzungsgr_Stuetzpunkt(1) = 0.69
                        ' The nutzungsgr row falls from 0.69 at 35 to 0.64 at 55. Its first-stage
                        ' result becomes F_Pn_Gerät_Stuetzpunkt(1), the value at source point -7.
                        Verluste_nutzungsgr_Stuetzpunkt(2) = 0.66
                        Verluste_nutzungsgr_Stuetzpunkt(3) = 0.64

                        ' The charakteristisch row runs 0.85, 0.82, 0.8 and ends up at source
                        ' point 2.
                        Verluste_charakteristisch_Stuetzpunkt(1) = 0.85
                        Verluste_charakteristisch_Stuetzpunkt(2) = 0.82
                        Verluste_charakteristisch_Stuetzpunkt(3) = 0.8

                        ' The Korrekturf row starts at 1 and ends up at source point 7. At every
                        ' supply point, all three loss rows of type 125 lie below those of types
                        ' 126 and 127.
                        Verluste_Korrekturf_Stuetzpunkt(1) = 1
                        Verluste_Korrekturf_Stuetzpunkt(2) = 0.97
                        Verluste_Korrekturf_Stuetzpunkt(3) = 0.95

                        ' This is the first stage for the output factor. Each loss row is
                        ' evaluated at 55, and the results are placed by position at source
                        ' support points 1, 2 and 3 (nutzungsgr, charakteristisch, Korrekturf).
                        ' These rows do not depend on Erzeuger_WP_Baujahr.
                        F_Pn_Gerät_Stuetzpunkt(1) = Function_Interpolieren_3(Temperatur_Stuetzpunkt(1), Temperatur_Stuetzpunkt(2), Temperatur_Stuetzpunkt(3), Verluste_nutzungsgr_Stuetzpunkt(1), Verluste_nutzungsgr_Stuetzpunkt(2), Verluste_nutzungsgr_Stuetzpunkt(3), Temperatur_19_C_Verbraucherprofil)
                        ' The charakteristisch row, evaluated at the supply query, becomes the
                        ' value at source point 2.
                        F_Pn_Gerät_Stuetzpunkt(2) = Function_Interpolieren_3(Temperatur_Stuetzpunkt(1), Temperatur_Stuetzpunkt(2), Temperatur_Stuetzpunkt(3), Verluste_charakteristisch_Stuetzpunkt(1), Verluste_charakteristisch_Stuetzpunkt(2), Verluste_charakteristisch_Stuetzpunkt(3), Temperatur_19_C_Verbraucherprofil)
                        ' The Korrekturf row becomes the value at source point 3. These three
                        ' lines must come before the monthly F_Pn_Gerät lines, which read
                        ' F_Pn_Gerät_Stuetzpunkt.
                        F_Pn_Gerät_Stuetzpunkt(3) = Function_Interpolieren_3(Temperatur_Stuetzpunkt(1), Temperatur_Stuetzpunkt(2), Temperatur_Stuetzpunkt(3), Verluste_Korrekturf_Stuetzpunkt(1), Verluste_Korrekturf_Stuetzpunkt(2), Verluste_Korrekturf_Stuetzpunkt(3), Temperatur_19_C_Verbraucherprofil)

                        ' The interpolated factor is multiplied by the member .Q_N, not by the
                        ' local Q_N. F_Pn_Gerät is the divisor in t_w_Pn_day, so a .Q_N of 0 makes
                        ' every month's quotient Infinity, or NaN where the demand is also 0.
                        F_Pn_Gerät.Januar = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Januar) * .Q_N
                        ' For example, an interpolated factor of 0.8 and a .Q_N of 2.5 give an
                        ' output of 2.0 for the month. A demand of 150 then needs 75 hours before
                        ' the cap is applied.
                        F_Pn_Gerät.Februar = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Februar) * .Q_N
                        F_Pn_Gerät.Maerz = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Maerz) * .Q_N
                        F_Pn_Gerät.April = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.April) * .Q_N
                        F_Pn_Gerät.Mai = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Mai) * .Q_N
                        F_Pn_Gerät.Juni = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Juni) * .Q_N
                        ' The Juli factor comes from the query 19, the furthest above source point
                        ' 7.
                        F_Pn_Gerät.Juli = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Juli) * .Q_N
                        F_Pn_Gerät.August = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.August) * .Q_N
                        F_Pn_Gerät.September = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.September) * .Q_N
                        F_Pn_Gerät.Oktober = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Oktober) * .Q_N
                        F_Pn_Gerät.November = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.November) * .Q_N
                        ' After Dezember all twelve outputs are set. Both Nutzung branches below
                        ' reuse them unchanged, because the output does not depend on the Nutzung.
                        F_Pn_Gerät.Dezember = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Dezember) * .Q_N

                        ' PHz_NMH and E_Pn_h_nd use the same formula, days * Bilanzanteil * 24, so
                        ' their ratio in F_Pn_Wochenende is 1 whenever PHz_NMH is not zero.
                        ' Example: 30 days and Bilanzanteil 1 give 720.
                        PHz_NMH.Januar = Konstante.Anzahl_Tage.Januar * Bilanzanteil * 24
                        ' Februar depends on Konstante.Anzahl_Tage.Februar. If that holds 28, a
                        ' Bilanzanteil of 1 gives 672 hours.
                        PHz_NMH.Februar = Konstante.Anzahl_Tage.Februar * Bilanzanteil * 24
                        PHz_NMH.Maerz = Konstante.Anzahl_Tage.Maerz * Bilanzanteil * 24
                        PHz_NMH.April = Konstante.Anzahl_Tage.April * Bilanzanteil * 24
                        PHz_NMH.Mai = Konstante.Anzahl_Tage.Mai * Bilanzanteil * 24
                        PHz_NMH.Juni = Konstante.Anzahl_Tage.Juni * Bilanzanteil * 24
                        PHz_NMH.Juli = Konstante.Anzahl_Tage.Juli * Bilanzanteil * 24
                        PHz_NMH.August = Konstante.Anzahl_Tage.August * Bilanzanteil * 24
                        PHz_NMH.September = Konstante.Anzahl_Tage.September * Bilanzanteil * 24
                        PHz_NMH.Oktober = Konstante.Anzahl_Tage.Oktober * Bilanzanteil * 24
                        PHz_NMH.November = Konstante.Anzahl_Tage.November * Bilanzanteil * 24
                        ' PHz_NMH becomes 0 in every month when Bilanzanteil is 0, which later
                        ' turns F_Pn_Wochenende into 0 / 0.
                        PHz_NMH.Dezember = Konstante.Anzahl_Tage.Dezember * Bilanzanteil * 24

                        ' This is the same day count times Temperaturdifferenz instead of 24. With
                        ' 4 it is one sixth of PHz_NMH, e.g. 30 * 1 * 4 = 120 against 720.
                        q_h_gn_eg_Wochenende.Januar = Konstante.Anzahl_Tage.Januar * Bilanzanteil * Temperaturdifferenz
                        ' For example, Februar with 28 days and a Bilanzanteil of 5/7 gives 28 *
                        ' 0.714 * 4 ≈ 80 hours.
                        q_h_gn_eg_Wochenende.Februar = Konstante.Anzahl_Tage.Februar * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.Maerz = Konstante.Anzahl_Tage.Maerz * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.April = Konstante.Anzahl_Tage.April * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.Mai = Konstante.Anzahl_Tage.Mai * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.Juni = Konstante.Anzahl_Tage.Juni * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.Juli = Konstante.Anzahl_Tage.Juli * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.August = Konstante.Anzahl_Tage.August * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.September = Konstante.Anzahl_Tage.September * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.Oktober = Konstante.Anzahl_Tage.Oktober * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.November = Konstante.Anzahl_Tage.November * Bilanzanteil * Temperaturdifferenz
                        ' A larger Temperaturdifferenz takes off more hours. At 24 it would equal
                        ' PHz_NMH and make F_Pn_Wochenende 0.
                        q_h_gn_eg_Wochenende.Dezember = Konstante.Anzahl_Tage.Dezember * Bilanzanteil * Temperaturdifferenz

                        ' This is a separate series from PHz_NMH although the values match.
                        ' F_Pn_Wochenende reads both, so changing one formula changes the
                        ' available hours.
                        E_Pn_h_nd.Januar = Konstante.Anzahl_Tage.Januar * Bilanzanteil * 24
                        ' This series is computed separately from PHz_NMH. Only its ratio to
                        ' PHz_NMH enters F_Pn_Wochenende.
                        E_Pn_h_nd.Februar = Konstante.Anzahl_Tage.Februar * Bilanzanteil * 24
                        E_Pn_h_nd.Maerz = Konstante.Anzahl_Tage.Maerz * Bilanzanteil * 24
                        E_Pn_h_nd.April = Konstante.Anzahl_Tage.April * Bilanzanteil * 24
                        E_Pn_h_nd.Mai = Konstante.Anzahl_Tage.Mai * Bilanzanteil * 24
                        E_Pn_h_nd.Juni = Konstante.Anzahl_Tage.Juni * Bilanzanteil * 24
                        E_Pn_h_nd.Juli = Konstante.Anzahl_Tage.Juli * Bilanzanteil * 24
                        E_Pn_h_nd.August = Konstante.Anzahl_Tage.August * Bilanzanteil * 24
                        E_Pn_h_nd.September = Konstante.Anzahl_Tage.September * Bilanzanteil * 24
                        E_Pn_h_nd.Oktober = Konstante.Anzahl_Tage.Oktober * Bilanzanteil * 24
                        E_Pn_h_nd.November = Konstante.Anzahl_Tage.November * Bilanzanteil * 24
                        E_Pn_h_nd.Dezember = Konstante.Anzahl_Tage.Dezember * Bilanzanteil * 24

                        ' PHz_NMH and E_Pn_h_nd share one formula, so the ratio cancels and this
                        ' equals days * Bilanzanteil * (24 - Temperaturdifferenz). Example: 31
                        ' days and Bilanzanteil 0.5 give PHz_NMH = 372 and q_h_gn_eg_Wochenende =
                        ' 62, so (372 - 62) * 372 / 372 = 310 hours. A Bilanzanteil of 0 makes
                        ' this 0 / 0, which is NaN, not an error.
                        F_Pn_Wochenende.Januar = (PHz_NMH.Januar - q_h_gn_eg_Wochenende.Januar) * E_Pn_h_nd.Januar / PHz_NMH.Januar
                        ' For example, Februar with 28 days and a Bilanzanteil of 5/7 gives a
                        ' PHz_NMH of 480 and a q_h_gn_eg_Wochenende of 80. The cap is then (480 -
                        ' 80) * 480 / 480 = 400 hours.
                        F_Pn_Wochenende.Februar = (PHz_NMH.Februar - q_h_gn_eg_Wochenende.Februar) * E_Pn_h_nd.Februar / PHz_NMH.Februar
                        F_Pn_Wochenende.Maerz = (PHz_NMH.Maerz - q_h_gn_eg_Wochenende.Maerz) * E_Pn_h_nd.Maerz / PHz_NMH.Maerz
                        F_Pn_Wochenende.April = (PHz_NMH.April - q_h_gn_eg_Wochenende.April) * E_Pn_h_nd.April / PHz_NMH.April
                        F_Pn_Wochenende.Mai = (PHz_NMH.Mai - q_h_gn_eg_Wochenende.Mai) * E_Pn_h_nd.Mai / PHz_NMH.Mai
                        F_Pn_Wochenende.Juni = (PHz_NMH.Juni - q_h_gn_eg_Wochenende.Juni) * E_Pn_h_nd.Juni / PHz_NMH.Juni
                        F_Pn_Wochenende.Juli = (PHz_NMH.Juli - q_h_gn_eg_Wochenende.Juli) * E_Pn_h_nd.Juli / PHz_NMH.Juli
                        F_Pn_Wochenende.August = (PHz_NMH.August - q_h_gn_eg_Wochenende.August) * E_Pn_h_nd.August / PHz_NMH.August
                        F_Pn_Wochenende.September = (PHz_NMH.September - q_h_gn_eg_Wochenende.September) * E_Pn_h_nd.September / PHz_NMH.September
                        F_Pn_Wochenende.Oktober = (PHz_NMH.Oktober - q_h_gn_eg_Wochenende.Oktober) * E_Pn_h_nd.Oktober / PHz_NMH.Oktober
                        F_Pn_Wochenende.November = (PHz_NMH.November - q_h_gn_eg_Wochenende.November) * E_Pn_h_nd.November / PHz_NMH.November
                        ' Each month's cap depends only on days, Bilanzanteil and
                        ' Temperaturdifferenz. It does not depend on the device rows, the Baujahr
                        ' or the source temperature.
                        F_Pn_Wochenende.Dezember = (PHz_NMH.Dezember - q_h_gn_eg_Wochenende.Dezember) * E_Pn_h_nd.Dezember / PHz_NMH.Dezember

                        ' The running hours are stored per Nutzung in .t_w_Pn_day_Normal or
                        ' .t_w_Pn_day_WE. The local copy stays for the final energy step below.
                        Select Case Nutzung

                            ' The Nutz branch divides the Normal demand, which the solar step
                            ' above has already reduced and clamped.
                            Case VarNutzung.Nutz

                                ' Running hours are the demand divided by the device output,
                                ' capped by the hours from F_Pn_Wochenende. Example: 150 / 2.0 =
                                ' 75 against a cap of 310 gives 75. If F_Pn_Gerät is 0, the
                                ' quotient is Infinity and Math.Min returns the cap, while 0 / 0
                                ' gives NaN and Math.Min passes NaN on.
                                t_w_Pn_day.Januar = Math.Min(.Q_w_outg_Normal.Januar / F_Pn_Gerät.Januar, F_Pn_Wochenende.Januar)
                                ' For example, a demand of 900 over an output of 2.0 gives 450
                                ' hours against a cap of 400, so the month gets 400. The 100 hours
                                ' above the cap are dropped, and the final energy below then comes
                                ' out below demand / COP.
                                t_w_Pn_day.Februar = Math.Min(.Q_w_outg_Normal.Februar / F_Pn_Gerät.Februar, F_Pn_Wochenende.Februar)
                                t_w_Pn_day.Maerz = Math.Min(.Q_w_outg_Normal.Maerz / F_Pn_Gerät.Maerz, F_Pn_Wochenende.Maerz)
                                t_w_Pn_day.April = Math.Min(.Q_w_outg_Normal.April / F_Pn_Gerät.April, F_Pn_Wochenende.April)
                                t_w_Pn_day.Mai = Math.Min(.Q_w_outg_Normal.Mai / F_Pn_Gerät.Mai, F_Pn_Wochenende.Mai)
                                t_w_Pn_day.Juni = Math.Min(.Q_w_outg_Normal.Juni / F_Pn_Gerät.Juni, F_Pn_Wochenende.Juni)
                                t_w_Pn_day.Juli = Math.Min(.Q_w_outg_Normal.Juli / F_Pn_Gerät.Juli, F_Pn_Wochenende.Juli)
                                t_w_Pn_day.August = Math.Min(.Q_w_outg_Normal.August / F_Pn_Gerät.August, F_Pn_Wochenende.August)
                                t_w_Pn_day.September = Math.Min(.Q_w_outg_Normal.September / F_Pn_Gerät.September, F_Pn_Wochenende.September)
                                t_w_Pn_day.Oktober = Math.Min(.Q_w_outg_Normal.Oktober / F_Pn_Gerät.Oktober, F_Pn_Wochenende.Oktober)
                                t_w_Pn_day.November = Math.Min(.Q_w_outg_Normal.November / F_Pn_Gerät.November, F_Pn_Wochenende.November)
                                ' Dezember completes the series before it is stored on the next
                                ' line.
                                t_w_Pn_day.Dezember = Math.Min(.Q_w_outg_Normal.Dezember / F_Pn_Gerät.Dezember, F_Pn_Wochenende.Dezember)
                                ' This is written only in the Nutz run, after all twelve months
                                ' are set. The weekend field is not touched here.
                                .t_w_Pn_day_Normal = t_w_Pn_day

                            ' The WE branch repeats the Nutz steps with the weekend demand and the
                            ' same outputs and caps.
                            Case VarNutzung.WE

                                ' For example, a weekend demand of 40 over an output of 2.0 gives
                                ' 20 hours. Against a cap of 120, the month keeps 20.
                                t_w_Pn_day.Januar = Math.Min(.Q_w_outg_WE.Januar / F_Pn_Gerät.Januar, F_Pn_Wochenende.Januar)
                                t_w_Pn_day.Februar = Math.Min(.Q_w_outg_WE.Februar / F_Pn_Gerät.Februar, F_Pn_Wochenende.Februar)
                                t_w_Pn_day.Maerz = Math.Min(.Q_w_outg_WE.Maerz / F_Pn_Gerät.Maerz, F_Pn_Wochenende.Maerz)
                                t_w_Pn_day.April = Math.Min(.Q_w_outg_WE.April / F_Pn_Gerät.April, F_Pn_Wochenende.April)
                                t_w_Pn_day.Mai = Math.Min(.Q_w_outg_WE.Mai / F_Pn_Gerät.Mai, F_Pn_Wochenende.Mai)
                                t_w_Pn_day.Juni = Math.Min(.Q_w_outg_WE.Juni / F_Pn_Gerät.Juni, F_Pn_Wochenende.Juni)
                                t_w_Pn_day.Juli = Math.Min(.Q_w_outg_WE.Juli / F_Pn_Gerät.Juli, F_Pn_Wochenende.Juli)
                                t_w_Pn_day.August = Math.Min(.Q_w_outg_WE.August / F_Pn_Gerät.August, F_Pn_Wochenende.August)
                                t_w_Pn_day.September = Math.Min(.Q_w_outg_WE.September / F_Pn_Gerät.September, F_Pn_Wochenende.September)
                                t_w_Pn_day.Oktober = Math.Min(.Q_w_outg_WE.Oktober / F_Pn_Gerät.Oktober, F_Pn_Wochenende.Oktober)
                                t_w_Pn_day.November = Math.Min(.Q_w_outg_WE.November / F_Pn_Gerät.November, F_Pn_Wochenende.November)
                                ' As in the Nutz branch, all twelve months are set before the copy
                                ' into .t_w_Pn_day_WE.
                                t_w_Pn_day.Dezember = Math.Min(.Q_w_outg_WE.Dezember / F_Pn_Gerät.Dezember, F_Pn_Wochenende.Dezember)
                                ' This is written only in the WE run. The Normal field keeps what
                                ' an earlier Nutz call stored.
                                .t_w_Pn_day_WE = t_w_Pn_day

                        End Select

                        ' When t_w_Pn_day is the uncapped quotient, F_Pn_Gerät cancels and this
                        ' equals Q_w_outg / COP_Monat. Example: 2.0 * 75 / 2.5 = 60 = 150 / 2.5. A
                        ' capped month gives F_Pn_Gerät * F_Pn_Wochenende / COP_Monat instead,
                        ' which is below demand / COP. This must follow the Nutzung select, which
                        ' fills t_w_Pn_day.
                        Q_w_f_BW.Januar = F_Pn_Gerät.Januar * t_w_Pn_day.Januar / COP_Monat.Januar
                        ' For example, a capped month with an output of 2.0, a cap of 400 hours
                        ' and a COP of 2.5 gives 2.0 * 400 / 2.5 = 320. An uncapped demand of 900
                        ' / 2.5 would give 360.
                        Q_w_f_BW.Februar = F_Pn_Gerät.Februar * t_w_Pn_day.Februar / COP_Monat.Februar
                        Q_w_f_BW.Maerz = F_Pn_Gerät.Maerz * t_w_Pn_day.Maerz / COP_Monat.Maerz
                        Q_w_f_BW.April = F_Pn_Gerät.April * t_w_Pn_day.April / COP_Monat.April
                        Q_w_f_BW.Mai = F_Pn_Gerät.Mai * t_w_Pn_day.Mai / COP_Monat.Mai
                        Q_w_f_BW.Juni = F_Pn_Gerät.Juni * t_w_Pn_day.Juni / COP_Monat.Juni
                        Q_w_f_BW.Juli = F_Pn_Gerät.Juli * t_w_Pn_day.Juli / COP_Monat.Juli
                        Q_w_f_BW.August = F_Pn_Gerät.August * t_w_Pn_day.August / COP_Monat.August
                        Q_w_f_BW.September = F_Pn_Gerät.September * t_w_Pn_day.September / COP_Monat.September
                        Q_w_f_BW.Oktober = F_Pn_Gerät.Oktober * t_w_Pn_day.Oktober / COP_Monat.Oktober
                        Q_w_f_BW.November = F_Pn_Gerät.November * t_w_Pn_day.November / COP_Monat.November
                        ' After Dezember the local series is complete. The storage select then
                        ' copies it month by month.
                        Q_w_f_BW.Dezember = F_Pn_Gerät.Dezember * t_w_Pn_day.Dezember / COP_Monat.Dezember

                        ' This select decides which result set of DLL_Zone_Ergebnisse is written.
                        ' A Nutzung outside both cases writes none of them.
                        Select Case Nutzung

                            Case VarNutzung.Nutz

                                ' Type 125 resets Q_w_g, Q_w_g_aux and Q_w_g_l of the Normal run
                                ' via Nullnummer(0). No auxiliary energy is assigned afterwards,
                                ' unlike types 126 to 128.
                                .Q_w_g_Normal = Nullnummer(0)
                                ' The auxiliary energy keeps this reset value, because type 125
                                ' has no auxiliary step.
                                .Q_w_g_aux_Normal = Nullnummer(0)
                                ' The loss for normal days is reset as well, so no loss from an
                                ' earlier call is carried over.
                                .Q_w_g_l_Normal = Nullnummer(0)

                                'In Normal-Zone Einsetzen
                                .Q_w_f_BW_Normal.Januar = Q_w_f_BW.Januar
                                ' Copying month by month writes only the twelve month members.
                                ' Jahr is set separately after the last month.
                                .Q_w_f_BW_Normal.Februar = Q_w_f_BW.Februar
                                .Q_w_f_BW_Normal.Maerz = Q_w_f_BW.Maerz
                                .Q_w_f_BW_Normal.April = Q_w_f_BW.April
                                .Q_w_f_BW_Normal.Mai = Q_w_f_BW.Mai
                                .Q_w_f_BW_Normal.Juni = Q_w_f_BW.Juni
                                .Q_w_f_BW_Normal.Juli = Q_w_f_BW.Juli
                                .Q_w_f_BW_Normal.August = Q_w_f_BW.August
                                .Q_w_f_BW_Normal.September = Q_w_f_BW.September
                                .Q_w_f_BW_Normal.Oktober = Q_w_f_BW.Oktober
                                .Q_w_f_BW_Normal.November = Q_w_f_BW.November
                                .Q_w_f_BW_Normal.Dezember = Q_w_f_BW.Dezember

                                ' Jahressumme runs after all twelve months are assigned, so the
                                ' annual total covers the values just written.
                                .Q_w_f_BW_Normal.Jahr = Jahressumme(.Q_w_f_BW_Normal)

                            ' The WE branch resets the three _WE fields and fills in the weekend
                            ' final energy.
                            Case VarNutzung.WE

                                'In WE-Zone Einsetzen
                                .Q_w_g_WE = Nullnummer(0)
                                ' The auxiliary energy for non-use days is reset in the same way
                                ' as for normal days, because type 125 never computes it.
                                .Q_w_g_aux_WE = Nullnummer(0)
                                ' The loss for non-use days is reset as well.
                                .Q_w_g_l_WE = Nullnummer(0)

                                ' Only the _WE fields are written in this run. The _Normal results
                                ' from an earlier Nutz call stay as they are.
                                .Q_w_f_BW_WE.Januar = Q_w_f_BW.Januar
                                .Q_w_f_BW_WE.Februar = Q_w_f_BW.Februar
                                .Q_w_f_BW_WE.Maerz = Q_w_f_BW.Maerz
                                .Q_w_f_BW_WE.April = Q_w_f_BW.April
                                .Q_w_f_BW_WE.Mai = Q_w_f_BW.Mai
                                .Q_w_f_BW_WE.Juni = Q_w_f_BW.Juni
                                .Q_w_f_BW_WE.Juli = Q_w_f_BW.Juli
                                .Q_w_f_BW_WE.August = Q_w_f_BW.August
                                .Q_w_f_BW_WE.September = Q_w_f_BW.September
                                .Q_w_f_BW_WE.Oktober = Q_w_f_BW.Oktober
                                .Q_w_f_BW_WE.November = Q_w_f_BW.November
                                .Q_w_f_BW_WE.Dezember = Q_w_f_BW.Dezember

                                ' The annual weekend total must follow the twelve monthly
                                ' assignments above it.
                                .Q_w_f_BW_WE.Jahr = Jahressumme(.Q_w_f_BW_WE)

                        End Select

                    ' Type 126 runs the same steps as type 125, but with source support points -5,
                    ' 0 and 5, its own device and loss rows, and the auxiliary energy step after
                    ' Q_w_f_BW.
                    Case 126  '//Warmwasser-Wärmepumpe

                        ' Type 126 uses the same value of 4 as type 125, so its monthly cap is
                        ' also days * Bilanzanteil * 20.
                        Temperaturdifferenz = 4

                        '//Parameter − Wärmeleistung entsprechend EN 255-3
                        Temperatur_Stuetzpunkt(1) = 35
                        ' The supply support points are the same as in type 125, and the query 55
                        ' again equals point 3.
                        Temperatur_Stuetzpunkt(2) = 45
                        Temperatur_Stuetzpunkt(3) = 55

                        '//Parameter − Temperatur entsprechend EN 255-3
                        Tetraeger_WP_A_Kelvin(1) = -5
                        ' The source support points are -5 on the line above, then 0 and 5. All
                        ' monthly queries of this type lie between 1.6 and 4.4, inside this range.
                        Tetraeger_WP_A_Kelvin(2) = 0
                        ' Source point 3 is 5 for this type. The Juli query of 4.4 comes closest
                        ' to it.
                        Tetraeger_WP_A_Kelvin(3) = 5

                        '//Parameter − Temperatur nach Verbraucherprofil
                        Temperatur_19_C_Verbraucherprofil = 55

                        '//Hilfsberechnung nach Tabelle 30 "Wärmeleistung der Wärmepumpe"
                        Temperatur_Waermequelle.Januar = 1.7
                        ' Januar 1.7 above and these months vary only between 1.6 and 4.4, so
                        ' COP_Monat and F_Pn_Gerät change little across the year for this type.
                        Temperatur_Waermequelle.Februar = 1.8
                        Temperatur_Waermequelle.Maerz = 2.2
                        Temperatur_Waermequelle.April = 2.9
                        Temperatur_Waermequelle.Mai = 3.6
                        Temperatur_Waermequelle.Juni = 4
                        ' Juli at 4.4 is the highest query of type 126.
                        Temperatur_Waermequelle.Juli = 4.4
                        Temperatur_Waermequelle.August = 4.3
                        Temperatur_Waermequelle.September = 3.6
                        Temperatur_Waermequelle.Oktober = 2.9
                        Temperatur_Waermequelle.November = 2.1
                        ' Dezember at 1.6 is the lowest query of type 126. Every month lies
                        ' between source points 0 and 5.
                        Temperatur_Waermequelle.Dezember = 1.6

                        ' There is no Case Else here either, so a Baujahr outside 0 to 3 leaves
                        ' all three device rows of type 126 at 0.
                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_WP_Baujahr

                            ' For this type, Baujahr 0 and 1 carry identical values. Editing one
                            ' case does not change the other.
                            Case 0

                                ' For the same Baujahr, every row of type 126 lies above the
                                ' matching row of type 125 at each supply point. For example,
                                ' Heizleistung at 35 is 3.7 here against 2.8.
                                Heizleistung_Stuetzpunkt(1) = 3.7
                                Heizleistung_Stuetzpunkt(2) = 3
                                Heizleistung_Stuetzpunkt(3) = 2.2

                                ' Row A for Baujahr 0, placed at source point 0 after the first
                                ' stage.
                                Stromaufnahme_A_Stuetzpunkt(1) = 4.3
                                Stromaufnahme_A_Stuetzpunkt(2) = 3.4
                                Stromaufnahme_A_Stuetzpunkt(3) = 2.6

                                ' Row B for Baujahr 0, placed at source point 5 after the first
                                ' stage.
                                Stromaufnahme_B_Stuetzpunkt(1) = 4.9
                                Stromaufnahme_B_Stuetzpunkt(2) = 3.9
                                Stromaufnahme_B_Stuetzpunkt(3) = 2.9

                            Case 1

                                Heizleistung_Stuetzpunkt(1) = 3.7
                                Heizleistung_Stuetzpunkt(2) = 3
                                Heizleistung_Stuetzpunkt(3) = 2.2

                                Stromaufnahme_A_Stuetzpunkt(1) = 4.3
                                Stromaufnahme_A_Stuetzpunkt(2) = 3.4
                                Stromaufnahme_A_Stuetzpunkt(3) = 2.6

                                Stromaufnahme_B_Stuetzpunkt(1) = 4.9
                                Stromaufnahme_B_Stuetzpunkt(2) = 3.9
                                Stromaufnahme_B_Stuetzpunkt(3) = 2.9

                            ' Baujahr 2 and 3 have lower values than Baujahr 0 and 1 at every
                            ' support point.
                            Case 2

                                ' Baujahr 2 lowers Heizleistung at 35 from 3.7 to 3.0.
                                Heizleistung_Stuetzpunkt(1) = 3.0
                                Heizleistung_Stuetzpunkt(2) = 2.4
                                Heizleistung_Stuetzpunkt(3) = 1.8

                                Stromaufnahme_A_Stuetzpunkt(1) = 3.5
                                Stromaufnahme_A_Stuetzpunkt(2) = 2.8
                                Stromaufnahme_A_Stuetzpunkt(3) = 2.0

                                Stromaufnahme_B_Stuetzpunkt(1) = 4.0
                                Stromaufnahme_B_Stuetzpunkt(2) = 3.2
                                Stromaufnahme_B_Stuetzpunkt(3) = 2.4

                            Case 3

                                ' Baujahr 3 carries the lowest values of type 126 at every supply
                                ' point.
                                Heizleistung_Stuetzpunkt(1) = 2.7
                                Heizleistung_Stuetzpunkt(2) = 2.2
                                Heizleistung_Stuetzpunkt(3) = 1.6

                                Stromaufnahme_A_Stuetzpunkt(1) = 3.1
                                Stromaufnahme_A_Stuetzpunkt(2) = 2.5
                                Stromaufnahme_A_Stuetzpunkt(3) = 1.9

                                Stromaufnahme_B_Stuetzpunkt(1) = 3.5
                                Stromaufnahme_B_Stuetzpunkt(2) = 2.8
                                Stromaufnahme_B_Stuetzpunkt(3) = 2.2

                        End Select

                        ' This is the same positional mapping as in type 125: Heizleistung to
                        ' source point 1, row A to 2 and row B to 3, each evaluated at 55.
                        Stromaufnahme_Stuetzpunkt(1) = Function_Interpolieren_3(Temperatur_Stuetzpunkt(1), Temperatur_Stuetzpunkt(2), Temperatur_Stuetzpunkt(3), Heizleistung_Stuetzpunkt(1), Heizleistung_Stuetzpunkt(2), Heizleistung_Stuetzpunkt(3), Temperatur_19_C_Verbraucherprofil)
                        ' Row A, evaluated at the supply query, becomes the value at source point
                        ' 0.
                        Stromaufnahme_Stuetzpunkt(2) = Function_Interpolieren_3(Temperatur_Stuetzpunkt(1), Temperatur_Stuetzpunkt(2), Temperatur_Stuetzpunkt(3), Stromaufnahme_A_Stuetzpunkt(1), Stromaufnahme_A_Stuetzpunkt(2), Stromaufnahme_A_Stuetzpunkt(3), Temperatur_19_C_Verbraucherprofil)
                        ' Row B, evaluated at the supply query, becomes the value at source point
                        ' 5. All three lines must run before COP_Monat.
                        Stromaufnahme_Stuetzpunkt(3) = Function_Interpolieren_3(Temperatur_Stuetzpunkt(1), Temperatur_Stuetzpunkt(2), Temperatur_Stuetzpunkt(3), Stromaufnahme_B_Stuetzpunkt(1), Stromaufnahme_B_Stuetzpunkt(2), Stromaufnahme_B_Stuetzpunkt(3), Temperatur_19_C_Verbraucherprofil)

                        ' COP per month from the three first-stage results. It later divides
                        ' Q_w_f_BW, so a zero month gives Infinity or NaN.
                        COP_Monat.Januar = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Januar)
                        COP_Monat.Februar = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Februar)
                        COP_Monat.Maerz = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Maerz)
                        COP_Monat.April = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.April)
                        COP_Monat.Mai = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Mai)
                        COP_Monat.Juni = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Juni)
                        ' The Juli query of 4.4 is the one nearest to source point 5.
                        COP_Monat.Juli = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Juli)
                        COP_Monat.August = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.August)
                        COP_Monat.September = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.September)
                        COP_Monat.Oktober = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Oktober)
                        COP_Monat.November = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.November)
                        ' The Dezember query of 1.6 is the one nearest to source point 0.
                        COP_Monat.Dezember = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Dezember)

                        '//Wärmeleistung
                        Verluste_nutzungsgr_Stuetzpunkt(1) = 0.88
                        ' These are the loss rows of type 126. Type 127 uses the same numbers.
                        Verluste_nutzungsgr_Stuetzpunkt(2) = 0.86
                        Verluste_nutzungsgr_Stuetzpunkt(3) = 0.84

                        ' The charakteristisch row, whose result lands at source point 0.
                        Verluste_charakteristisch_Stuetzpunkt(1) = 1
                        Verluste_charakteristisch_Stuetzpunkt(2) = 0.99
                        Verluste_charakteristisch_Stuetzpunkt(3) = 0.97

                        ' The Korrekturf row is above 1 at every supply point. Its result lands at
                        ' source point 5.
                        Verluste_Korrekturf_Stuetzpunkt(1) = 1.12
                        Verluste_Korrekturf_Stuetzpunkt(2) = 1.1
                        Verluste_Korrekturf_Stuetzpunkt(3) = 1.08

                        ' The loss rows of type 126 are mapped by position to source points 1 to 3
                        ' after evaluation at 55.
                        F_Pn_Gerät_Stuetzpunkt(1) = Function_Interpolieren_3(Temperatur_Stuetzpunkt(1), Temperatur_Stuetzpunkt(2), Temperatur_Stuetzpunkt(3), Verluste_nutzungsgr_Stuetzpunkt(1), Verluste_nutzungsgr_Stuetzpunkt(2), Verluste_nutzungsgr_Stuetzpunkt(3), Temperatur_19_C_Verbraucherprofil)
                        ' The charakteristisch row, evaluated at the supply query, becomes the
                        ' value at source point 0.
                        F_Pn_Gerät_Stuetzpunkt(2) = Function_Interpolieren_3(Temperatur_Stuetzpunkt(1), Temperatur_Stuetzpunkt(2), Temperatur_Stuetzpunkt(3), Verluste_charakteristisch_Stuetzpunkt(1), Verluste_charakteristisch_Stuetzpunkt(2), Verluste_charakteristisch_Stuetzpunkt(3), Temperatur_19_C_Verbraucherprofil)
                        ' The Korrekturf row becomes the value at source point 5. These lines must
                        ' come before the monthly F_Pn_Gerät lines.
                        F_Pn_Gerät_Stuetzpunkt(3) = Function_Interpolieren_3(Temperatur_Stuetzpunkt(1), Temperatur_Stuetzpunkt(2), Temperatur_Stuetzpunkt(3), Verluste_Korrekturf_Stuetzpunkt(1), Verluste_Korrekturf_Stuetzpunkt(2), Verluste_Korrekturf_Stuetzpunkt(3), Temperatur_19_C_Verbraucherprofil)

                        ' The member .Q_N scales the factor here, while the auxiliary step further
                        ' down uses the local Q_N = .Q_N / 3.45.
                        F_Pn_Gerät.Januar = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Januar) * .Q_N
                        F_Pn_Gerät.Februar = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Februar) * .Q_N
                        F_Pn_Gerät.Maerz = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Maerz) * .Q_N
                        F_Pn_Gerät.April = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.April) * .Q_N
                        F_Pn_Gerät.Mai = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Mai) * .Q_N
                        F_Pn_Gerät.Juni = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Juni) * .Q_N
                        ' The Juli factor comes from the query 4.4, the highest of type 126.
                        F_Pn_Gerät.Juli = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Juli) * .Q_N
                        F_Pn_Gerät.August = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.August) * .Q_N
                        F_Pn_Gerät.September = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.September) * .Q_N
                        F_Pn_Gerät.Oktober = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Oktober) * .Q_N
                        F_Pn_Gerät.November = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.November) * .Q_N
                        ' After Dezember all twelve outputs are set, and both Nutzung branches
                        ' share them.
                        F_Pn_Gerät.Dezember = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Dezember) * .Q_N

                        ' This is days * Bilanzanteil * 24, identical to E_Pn_h_nd below.
                        PHz_NMH.Januar = Konstante.Anzahl_Tage.Januar * Bilanzanteil * 24
                        ' For example, Februar with 28 days and a Bilanzanteil of 1 gives 672
                        ' hours.
                        PHz_NMH.Februar = Konstante.Anzahl_Tage.Februar * Bilanzanteil * 24
                        PHz_NMH.Maerz = Konstante.Anzahl_Tage.Maerz * Bilanzanteil * 24
                        PHz_NMH.April = Konstante.Anzahl_Tage.April * Bilanzanteil * 24
                        PHz_NMH.Mai = Konstante.Anzahl_Tage.Mai * Bilanzanteil * 24
                        PHz_NMH.Juni = Konstante.Anzahl_Tage.Juni * Bilanzanteil * 24
                        PHz_NMH.Juli = Konstante.Anzahl_Tage.Juli * Bilanzanteil * 24
                        PHz_NMH.August = Konstante.Anzahl_Tage.August * Bilanzanteil * 24
                        PHz_NMH.September = Konstante.Anzahl_Tage.September * Bilanzanteil * 24
                        PHz_NMH.Oktober = Konstante.Anzahl_Tage.Oktober * Bilanzanteil * 24
                        PHz_NMH.November = Konstante.Anzahl_Tage.November * Bilanzanteil * 24
                        ' A Bilanzanteil of 0 makes every month 0 here and the cap NaN further
                        ' down.
                        PHz_NMH.Dezember = Konstante.Anzahl_Tage.Dezember * Bilanzanteil * 24

                        ' This is days * Bilanzanteil * 4 with Temperaturdifferenz 4, leaving 20
                        ' of 24 hours per day available.
                        q_h_gn_eg_Wochenende.Januar = Konstante.Anzahl_Tage.Januar * Bilanzanteil * Temperaturdifferenz
                        ' For example, 28 days and a Bilanzanteil of 1 give 112 hours taken off
                        ' Februar.
                        q_h_gn_eg_Wochenende.Februar = Konstante.Anzahl_Tage.Februar * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.Maerz = Konstante.Anzahl_Tage.Maerz * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.April = Konstante.Anzahl_Tage.April * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.Mai = Konstante.Anzahl_Tage.Mai * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.Juni = Konstante.Anzahl_Tage.Juni * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.Juli = Konstante.Anzahl_Tage.Juli * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.August = Konstante.Anzahl_Tage.August * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.September = Konstante.Anzahl_Tage.September * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.Oktober = Konstante.Anzahl_Tage.Oktober * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.November = Konstante.Anzahl_Tage.November * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.Dezember = Konstante.Anzahl_Tage.Dezember * Bilanzanteil * Temperaturdifferenz

                        ' This series is computed separately from PHz_NMH. Only its ratio to
                        ' PHz_NMH enters the cap.
                        E_Pn_h_nd.Januar = Konstante.Anzahl_Tage.Januar * Bilanzanteil * 24
                        E_Pn_h_nd.Februar = Konstante.Anzahl_Tage.Februar * Bilanzanteil * 24
                        E_Pn_h_nd.Maerz = Konstante.Anzahl_Tage.Maerz * Bilanzanteil * 24
                        E_Pn_h_nd.April = Konstante.Anzahl_Tage.April * Bilanzanteil * 24
                        E_Pn_h_nd.Mai = Konstante.Anzahl_Tage.Mai * Bilanzanteil * 24
                        E_Pn_h_nd.Juni = Konstante.Anzahl_Tage.Juni * Bilanzanteil * 24
                        E_Pn_h_nd.Juli = Konstante.Anzahl_Tage.Juli * Bilanzanteil * 24
                        E_Pn_h_nd.August = Konstante.Anzahl_Tage.August * Bilanzanteil * 24
                        E_Pn_h_nd.September = Konstante.Anzahl_Tage.September * Bilanzanteil * 24
                        E_Pn_h_nd.Oktober = Konstante.Anzahl_Tage.Oktober * Bilanzanteil * 24
                        E_Pn_h_nd.November = Konstante.Anzahl_Tage.November * Bilanzanteil * 24
                        E_Pn_h_nd.Dezember = Konstante.Anzahl_Tage.Dezember * Bilanzanteil * 24

                        ' This reduces to days * Bilanzanteil * 20, e.g. 310 for 31 days at 0.5.
                        ' Bilanzanteil 0 gives NaN.
                        F_Pn_Wochenende.Januar = (PHz_NMH.Januar - q_h_gn_eg_Wochenende.Januar) * E_Pn_h_nd.Januar / PHz_NMH.Januar
                        ' For example, Februar with 28 days and a Bilanzanteil of 1 gives (672 -
                        ' 112) * 672 / 672 = 560 hours.
                        F_Pn_Wochenende.Februar = (PHz_NMH.Februar - q_h_gn_eg_Wochenende.Februar) * E_Pn_h_nd.Februar / PHz_NMH.Februar
                        F_Pn_Wochenende.Maerz = (PHz_NMH.Maerz - q_h_gn_eg_Wochenende.Maerz) * E_Pn_h_nd.Maerz / PHz_NMH.Maerz
                        F_Pn_Wochenende.April = (PHz_NMH.April - q_h_gn_eg_Wochenende.April) * E_Pn_h_nd.April / PHz_NMH.April
                        F_Pn_Wochenende.Mai = (PHz_NMH.Mai - q_h_gn_eg_Wochenende.Mai) * E_Pn_h_nd.Mai / PHz_NMH.Mai
                        F_Pn_Wochenende.Juni = (PHz_NMH.Juni - q_h_gn_eg_Wochenende.Juni) * E_Pn_h_nd.Juni / PHz_NMH.Juni
                        F_Pn_Wochenende.Juli = (PHz_NMH.Juli - q_h_gn_eg_Wochenende.Juli) * E_Pn_h_nd.Juli / PHz_NMH.Juli
                        F_Pn_Wochenende.August = (PHz_NMH.August - q_h_gn_eg_Wochenende.August) * E_Pn_h_nd.August / PHz_NMH.August
                        F_Pn_Wochenende.September = (PHz_NMH.September - q_h_gn_eg_Wochenende.September) * E_Pn_h_nd.September / PHz_NMH.September
                        F_Pn_Wochenende.Oktober = (PHz_NMH.Oktober - q_h_gn_eg_Wochenende.Oktober) * E_Pn_h_nd.Oktober / PHz_NMH.Oktober
                        F_Pn_Wochenende.November = (PHz_NMH.November - q_h_gn_eg_Wochenende.November) * E_Pn_h_nd.November / PHz_NMH.November
                        ' The caps depend only on days, Bilanzanteil and Temperaturdifferenz, so
                        ' they match those of type 125 for the same share.
                        F_Pn_Wochenende.Dezember = (PHz_NMH.Dezember - q_h_gn_eg_Wochenende.Dezember) * E_Pn_h_nd.Dezember / PHz_NMH.Dezember

                        ' The Nutzung picks which demand series divides F_Pn_Gerät and which
                        ' stored field receives the hours.
                        Select Case Nutzung

                            ' The Nutz branch divides the reduced Normal demand.
                            Case VarNutzung.Nutz

                                ' The Normal demand over the device output is capped at
                                ' F_Pn_Wochenende, e.g. Min(150 / 2.0, 310) = 75.
                                t_w_Pn_day.Januar = Math.Min(.Q_w_outg_Normal.Januar / F_Pn_Gerät.Januar, F_Pn_Wochenende.Januar)
                                ' For example, a demand of 1200 over an output of 2.0 gives 600
                                ' hours against a cap of 560, so Februar gets 560.
                                t_w_Pn_day.Februar = Math.Min(.Q_w_outg_Normal.Februar / F_Pn_Gerät.Februar, F_Pn_Wochenende.Februar)
                                t_w_Pn_day.Maerz = Math.Min(.Q_w_outg_Normal.Maerz / F_Pn_Gerät.Maerz, F_Pn_Wochenende.Maerz)
                                t_w_Pn_day.April = Math.Min(.Q_w_outg_Normal.April / F_Pn_Gerät.April, F_Pn_Wochenende.April)
                                t_w_Pn_day.Mai = Math.Min(.Q_w_outg_Normal.Mai / F_Pn_Gerät.Mai, F_Pn_Wochenende.Mai)
                                t_w_Pn_day.Juni = Math.Min(.Q_w_outg_Normal.Juni / F_Pn_Gerät.Juni, F_Pn_Wochenende.Juni)
                                t_w_Pn_day.Juli = Math.Min(.Q_w_outg_Normal.Juli / F_Pn_Gerät.Juli, F_Pn_Wochenende.Juli)
                                t_w_Pn_day.August = Math.Min(.Q_w_outg_Normal.August / F_Pn_Gerät.August, F_Pn_Wochenende.August)
                                t_w_Pn_day.September = Math.Min(.Q_w_outg_Normal.September / F_Pn_Gerät.September, F_Pn_Wochenende.September)
                                t_w_Pn_day.Oktober = Math.Min(.Q_w_outg_Normal.Oktober / F_Pn_Gerät.Oktober, F_Pn_Wochenende.Oktober)
                                t_w_Pn_day.November = Math.Min(.Q_w_outg_Normal.November / F_Pn_Gerät.November, F_Pn_Wochenende.November)
                                t_w_Pn_day.Dezember = Math.Min(.Q_w_outg_Normal.Dezember / F_Pn_Gerät.Dezember, F_Pn_Wochenende.Dezember)
                                ' The Normal running hours are stored only after all twelve months
                                ' are set.
                                .t_w_Pn_day_Normal = t_w_Pn_day

                            ' The WE branch uses the weekend demand with the same outputs and
                            ' caps.
                            Case VarNutzung.WE

                                ' The weekend demand over the same F_Pn_Gerät is capped at the
                                ' same F_Pn_Wochenende, which already reflects Bilanzanteil_WE.
                                t_w_Pn_day.Januar = Math.Min(.Q_w_outg_WE.Januar / F_Pn_Gerät.Januar, F_Pn_Wochenende.Januar)
                                ' For example, a weekend demand of 30 over an output of 1.5 gives
                                ' 20 hours, which stays below any cap above 20.
                                t_w_Pn_day.Februar = Math.Min(.Q_w_outg_WE.Februar / F_Pn_Gerät.Februar, F_Pn_Wochenende.Februar)
                                t_w_Pn_day.Maerz = Math.Min(.Q_w_outg_WE.Maerz / F_Pn_Gerät.Maerz, F_Pn_Wochenende.Maerz)
                                t_w_Pn_day.April = Math.Min(.Q_w_outg_WE.April / F_Pn_Gerät.April, F_Pn_Wochenende.April)
                                t_w_Pn_day.Mai = Math.Min(.Q_w_outg_WE.Mai / F_Pn_Gerät.Mai, F_Pn_Wochenende.Mai)
                                t_w_Pn_day.Juni = Math.Min(.Q_w_outg_WE.Juni / F_Pn_Gerät.Juni, F_Pn_Wochenende.Juni)
                                t_w_Pn_day.Juli = Math.Min(.Q_w_outg_WE.Juli / F_Pn_Gerät.Juli, F_Pn_Wochenende.Juli)
                                t_w_Pn_day.August = Math.Min(.Q_w_outg_WE.August / F_Pn_Gerät.August, F_Pn_Wochenende.August)
                                t_w_Pn_day.September = Math.Min(.Q_w_outg_WE.September / F_Pn_Gerät.September, F_Pn_Wochenende.September)
                                t_w_Pn_day.Oktober = Math.Min(.Q_w_outg_WE.Oktober / F_Pn_Gerät.Oktober, F_Pn_Wochenende.Oktober)
                                t_w_Pn_day.November = Math.Min(.Q_w_outg_WE.November / F_Pn_Gerät.November, F_Pn_Wochenende.November)
                                t_w_Pn_day.Dezember = Math.Min(.Q_w_outg_WE.Dezember / F_Pn_Gerät.Dezember, F_Pn_Wochenende.Dezember)
                                ' The weekend running hours are stored after all twelve months are
                                ' set.
                                .t_w_Pn_day_WE = t_w_Pn_day

                        End Select

                        ' Uncapped months reduce to demand / COP_Monat. Capped months stay below
                        ' it.
                        Q_w_f_BW.Januar = F_Pn_Gerät.Januar * t_w_Pn_day.Januar / COP_Monat.Januar
                        ' For example, an uncapped month with an output of 2.0, 75 hours and a COP
                        ' of 3.0 gives 2.0 * 75 / 3.0 = 50. This is the same as a demand of 150 /
                        ' 3.0.
                        Q_w_f_BW.Februar = F_Pn_Gerät.Februar * t_w_Pn_day.Februar / COP_Monat.Februar
                        Q_w_f_BW.Maerz = F_Pn_Gerät.Maerz * t_w_Pn_day.Maerz / COP_Monat.Maerz
                        Q_w_f_BW.April = F_Pn_Gerät.April * t_w_Pn_day.April / COP_Monat.April
                        Q_w_f_BW.Mai = F_Pn_Gerät.Mai * t_w_Pn_day.Mai / COP_Monat.Mai
                        Q_w_f_BW.Juni = F_Pn_Gerät.Juni * t_w_Pn_day.Juni / COP_Monat.Juni
                        Q_w_f_BW.Juli = F_Pn_Gerät.Juli * t_w_Pn_day.Juli / COP_Monat.Juli
                        Q_w_f_BW.August = F_Pn_Gerät.August * t_w_Pn_day.August / COP_Monat.August
                        Q_w_f_BW.September = F_Pn_Gerät.September * t_w_Pn_day.September / COP_Monat.September
                        Q_w_f_BW.Oktober = F_Pn_Gerät.Oktober * t_w_Pn_day.Oktober / COP_Monat.Oktober
                        Q_w_f_BW.November = F_Pn_Gerät.November * t_w_Pn_day.November / COP_Monat.November
                        ' After Dezember the final energy of type 126 is complete. The auxiliary
                        ' step that follows reads t_w_Pn_day, not Q_w_f_BW.
                        Q_w_f_BW.Dezember = F_Pn_Gerät.Dezember * t_w_Pn_day.Dezember / COP_Monat.Dezember

                        '//Hilfsgröße 
                        F_Pn_Gerätliefertemp = 40

                        '//Hilfsgröße 
                        Q_N = .Q_N / 3.45

                        '//Hilfsgröße 
                        F_Pn_Wärmeserv = 0.3

                        '//Hilfsgröße 
                        t_h_on_Gerät_pro_Tag = F_Pn_Gerätliefertemp * Q_N / (F_Pn_Wärmeserv * 3.6)

                        '//Berechnung hilfsenergiebedarf
                        Q_w_aux_pro_Tag = 0

                        '//EnergiesummeHilfswesen
                        Q_w_g_aux.Januar = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.Januar + Q_w_aux_pro_Tag * t_w_Pn_day.Januar) * 0.001, 0)
                        ' The Januar line above and these eleven lines use the local Q_N (.Q_N /
                        ' 3.45), not the member .Q_N, so adding or dropping a leading dot changes
                        ' the result. Example: .Q_N = 6.9 gives Q_N = 2 and t_h_on_Gerät_pro_Tag =
                        ' 40 * 2 / (0.3 * 3.6) ≈ 74.07. With t_w_Pn_day = 100 the month gets 74.07
                        ' * 100 * 0.001 ≈ 7.41. Q_w_aux_pro_Tag is 0, so its term adds nothing.
                        ' Math.Max only keeps a negative product at 0.
                        Q_w_g_aux.Februar = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.Februar + Q_w_aux_pro_Tag * t_w_Pn_day.Februar) * 0.001, 0)
                        ' Taken together, each month's auxiliary energy is about 0.010735 * .Q_N *
                        ' t_w_Pn_day. In a month below the cap, t_w_Pn_day is demand / (factor *
                        ' .Q_N), so .Q_N cancels and the result is about 0.010735 * demand /
                        ' factor. For example, a demand of 150 and a factor of 1.0 give about
                        ' 1.61.
                        Q_w_g_aux.Maerz = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.Maerz + Q_w_aux_pro_Tag * t_w_Pn_day.Maerz) * 0.001, 0)
                        Q_w_g_aux.April = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.April + Q_w_aux_pro_Tag * t_w_Pn_day.April) * 0.001, 0)
                        Q_w_g_aux.Mai = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.Mai + Q_w_aux_pro_Tag * t_w_Pn_day.Mai) * 0.001, 0)
                        Q_w_g_aux.Juni = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.Juni + Q_w_aux_pro_Tag * t_w_Pn_day.Juni) * 0.001, 0)
                        Q_w_g_aux.Juli = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.Juli + Q_w_aux_pro_Tag * t_w_Pn_day.Juli) * 0.001, 0)
                        Q_w_g_aux.August = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.August + Q_w_aux_pro_Tag * t_w_Pn_day.August) * 0.001, 0)
                        Q_w_g_aux.September = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.September + Q_w_aux_pro_Tag * t_w_Pn_day.September) * 0.001, 0)
                        Q_w_g_aux.Oktober = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.Oktober + Q_w_aux_pro_Tag * t_w_Pn_day.Oktober) * 0.001, 0)
                        Q_w_g_aux.November = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.November + Q_w_aux_pro_Tag * t_w_Pn_day.November) * 0.001, 0)
                        ' In a capped month the result is 0.010735 * .Q_N * cap. For example, a
                        ' .Q_N of 2 and a cap of 400 hours give about 8.59. A NaN in t_w_Pn_day
                        ' stays NaN, because Math.Max returns NaN when an argument is NaN.
                        Q_w_g_aux.Dezember = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.Dezember + Q_w_aux_pro_Tag * t_w_Pn_day.Dezember) * 0.001, 0)


                        ' The auxiliary energy is stored per Nutzung. Q_w_g and Q_w_g_l are reset,
                        ' and Q_w_g_aux is copied month by month from the local series.
                        Select Case Nutzung

                            ' The Nutz branch writes the Normal auxiliary energy and final energy
                            ' of type 126.
                            Case VarNutzung.Nutz

                                ' The heat and loss fields of the Normal run are reset via
                                ' Nullnummer(0) before the auxiliary energy is assigned.
                                .Q_w_g_Normal = Nullnummer(0)
                                ' The heat and loss fields are reset, while the auxiliary energy
                                ' is filled from the local series just below.
                                .Q_w_g_l_Normal = Nullnummer(0)
                                ' Each month comes from the local Q_w_g_aux, which is already
                                ' clamped at 0 or above.
                                .Q_w_g_aux_Normal.Januar = Q_w_g_aux.Januar
                                ' Each month is copied from the local series, which is already
                                ' clamped at 0 unless it is NaN.
                                .Q_w_g_aux_Normal.Februar = Q_w_g_aux.Februar
                                .Q_w_g_aux_Normal.Maerz = Q_w_g_aux.Maerz
                                .Q_w_g_aux_Normal.April = Q_w_g_aux.April
                                .Q_w_g_aux_Normal.Mai = Q_w_g_aux.Mai
                                .Q_w_g_aux_Normal.Juni = Q_w_g_aux.Juni
                                .Q_w_g_aux_Normal.Juli = Q_w_g_aux.Juli
                                .Q_w_g_aux_Normal.August = Q_w_g_aux.August
                                .Q_w_g_aux_Normal.September = Q_w_g_aux.September
                                .Q_w_g_aux_Normal.Oktober = Q_w_g_aux.Oktober
                                .Q_w_g_aux_Normal.November = Q_w_g_aux.November
                                ' After Dezember all twelve Normal auxiliary months hold the
                                ' values of this run.
                                .Q_w_g_aux_Normal.Dezember = Q_w_g_aux.Dezember


                                'In Normal-Zone Einsetzen
                                .Q_w_f_BW_Normal.Januar = Q_w_f_BW.Januar
                                ' The final energy is copied after the auxiliary energy. The two
                                ' blocks do not depend on each other.
                                .Q_w_f_BW_Normal.Februar = Q_w_f_BW.Februar
                                .Q_w_f_BW_Normal.Maerz = Q_w_f_BW.Maerz
                                .Q_w_f_BW_Normal.April = Q_w_f_BW.April
                                .Q_w_f_BW_Normal.Mai = Q_w_f_BW.Mai
                                .Q_w_f_BW_Normal.Juni = Q_w_f_BW.Juni
                                .Q_w_f_BW_Normal.Juli = Q_w_f_BW.Juli
                                .Q_w_f_BW_Normal.August = Q_w_f_BW.August
                                .Q_w_f_BW_Normal.September = Q_w_f_BW.September
                                .Q_w_f_BW_Normal.Oktober = Q_w_f_BW.Oktober
                                .Q_w_f_BW_Normal.November = Q_w_f_BW.November
                                ' Dezember is the last month copied before Jahressumme runs.
                                .Q_w_f_BW_Normal.Dezember = Q_w_f_BW.Dezember

                                ' The annual total is built after the twelve months above are
                                ' assigned.
                                .Q_w_f_BW_Normal.Jahr = Jahressumme(.Q_w_f_BW_Normal)

                            ' The WE branch writes the weekend auxiliary energy and final energy
                            ' of type 126.
                            Case VarNutzung.WE

                                'In WE-Zone Einsetzen
                                .Q_w_g_WE = Nullnummer(0)
                                ' Only the weekend heat and loss fields are reset. The Normal
                                ' fields stay as they were.
                                .Q_w_g_l_WE = Nullnummer(0)
                                ' The weekend auxiliary energy is copied month by month. The
                                ' Normal fields from a Nutz call stay untouched.
                                .Q_w_g_aux_WE.Januar = Q_w_g_aux.Januar
                                ' Each weekend month comes from the local series filled in this WE
                                ' run.
                                .Q_w_g_aux_WE.Februar = Q_w_g_aux.Februar
                                .Q_w_g_aux_WE.Maerz = Q_w_g_aux.Maerz
                                .Q_w_g_aux_WE.April = Q_w_g_aux.April
                                .Q_w_g_aux_WE.Mai = Q_w_g_aux.Mai
                                .Q_w_g_aux_WE.Juni = Q_w_g_aux.Juni
                                .Q_w_g_aux_WE.Juli = Q_w_g_aux.Juli
                                .Q_w_g_aux_WE.August = Q_w_g_aux.August
                                .Q_w_g_aux_WE.September = Q_w_g_aux.September
                                .Q_w_g_aux_WE.Oktober = Q_w_g_aux.Oktober
                                .Q_w_g_aux_WE.November = Q_w_g_aux.November
                                ' After Dezember the weekend auxiliary energy is complete.
                                .Q_w_g_aux_WE.Dezember = Q_w_g_aux.Dezember

                                ' The weekend final energy is copied after the auxiliary energy.
                                .Q_w_f_BW_WE.Januar = Q_w_f_BW.Januar
                                .Q_w_f_BW_WE.Februar = Q_w_f_BW.Februar
                                .Q_w_f_BW_WE.Maerz = Q_w_f_BW.Maerz
                                .Q_w_f_BW_WE.April = Q_w_f_BW.April
                                .Q_w_f_BW_WE.Mai = Q_w_f_BW.Mai
                                .Q_w_f_BW_WE.Juni = Q_w_f_BW.Juni
                                .Q_w_f_BW_WE.Juli = Q_w_f_BW.Juli
                                .Q_w_f_BW_WE.August = Q_w_f_BW.August
                                .Q_w_f_BW_WE.September = Q_w_f_BW.September
                                .Q_w_f_BW_WE.Oktober = Q_w_f_BW.Oktober
                                .Q_w_f_BW_WE.November = Q_w_f_BW.November
                                ' Dezember is copied last, before the annual weekend sum.
                                .Q_w_f_BW_WE.Dezember = Q_w_f_BW.Dezember

                                ' Jahressumme for the weekend final energy must follow all twelve
                                ' monthly assignments.
                                .Q_w_f_BW_WE.Jahr = Jahressumme(.Q_w_f_BW_WE)

                        End Select

                    ' Type 127 uses the same support points, device rows and loss rows as type
                    ' 126. Only the monthly source temperatures differ, ranging from -0.4 to 2.4.
                    Case 127  '//Warmwasser-Wärmepumpe

                        ' Temperaturdifferenz is again 4, the same as in types 125 and 126.
                        Temperaturdifferenz = 4

                        '//Parameter − Wärmeleistung entsprechend EN 255-3
                        Temperatur_Stuetzpunkt(1) = 35
                        ' The supply support points are again 35, 45 and 55.
                        Temperatur_Stuetzpunkt(2) = 45
                        Temperatur_Stuetzpunkt(3) = 55

                        '//Parameter − Temperatur entsprechend EN 255-3
                        Tetraeger_WP_A_Kelvin(1) = -5
                        ' Source point 2 is 0, and the coldest months of type 127 sit just below
                        ' it.
                        Tetraeger_WP_A_Kelvin(2) = 0
                        ' Source point 3 is 5. The Juli query of 2.4 is the one of type 127
                        ' closest to it.
                        Tetraeger_WP_A_Kelvin(3) = 5

                        '//Parameter − Temperatur nach Verbraucherprofil
                        Temperatur_19_C_Verbraucherprofil = 55

                        '//Hilfsberechnung nach Tabelle 30 "Wärmeleistung der Wärmepumpe"
                        Temperatur_Waermequelle.Januar = -0.3
                        ' Januar -0.3 above, this month and Dezember -0.4 lie just below source
                        ' support point 0. All months stay inside -5 to 5.
                        Temperatur_Waermequelle.Februar = -0.2
                        ' Each month of type 127 is exactly 2 below the same month of type 126,
                        ' for example Maerz at 0.2 against 2.2.
                        Temperatur_Waermequelle.Maerz = 0.2
                        Temperatur_Waermequelle.April = 0.9
                        Temperatur_Waermequelle.Mai = 1.6
                        Temperatur_Waermequelle.Juni = 2
                        ' Juli at 2.4 is the highest query of type 127.
                        Temperatur_Waermequelle.Juli = 2.4
                        Temperatur_Waermequelle.August = 2.3
                        Temperatur_Waermequelle.September = 1.6
                        Temperatur_Waermequelle.Oktober = 0.9
                        Temperatur_Waermequelle.November = 0.1
                        ' Dezember at -0.4 is the lowest query of type 127.
                        Temperatur_Waermequelle.Dezember = -0.4

                        ' The Baujahr rows are identical to type 126, and Baujahr 0 and 1 again
                        ' share their values.
                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_WP_Baujahr

                            ' Baujahr 0 of type 127 repeats Baujahr 0 of type 126. To keep the two
                            ' types equal, a change must be made in both places.
                            Case 0

                                Heizleistung_Stuetzpunkt(1) = 3.7
                                Heizleistung_Stuetzpunkt(2) = 3
                                Heizleistung_Stuetzpunkt(3) = 2.2

                                Stromaufnahme_A_Stuetzpunkt(1) = 4.3
                                Stromaufnahme_A_Stuetzpunkt(2) = 3.4
                                Stromaufnahme_A_Stuetzpunkt(3) = 2.6

                                Stromaufnahme_B_Stuetzpunkt(1) = 4.9
                                Stromaufnahme_B_Stuetzpunkt(2) = 3.9
                                Stromaufnahme_B_Stuetzpunkt(3) = 2.9

                            Case 1

                                Heizleistung_Stuetzpunkt(1) = 3.7
                                Heizleistung_Stuetzpunkt(2) = 3
                                Heizleistung_Stuetzpunkt(3) = 2.2

                                Stromaufnahme_A_Stuetzpunkt(1) = 4.3
                                Stromaufnahme_A_Stuetzpunkt(2) = 3.4
                                Stromaufnahme_A_Stuetzpunkt(3) = 2.6

                                Stromaufnahme_B_Stuetzpunkt(1) = 4.9
                                Stromaufnahme_B_Stuetzpunkt(2) = 3.9
                                Stromaufnahme_B_Stuetzpunkt(3) = 2.9

                            ' Baujahr 2 lowers Heizleistung at 35 from 3.7 to 3.0, as in type 126.
                            Case 2

                                Heizleistung_Stuetzpunkt(1) = 3.0
                                Heizleistung_Stuetzpunkt(2) = 2.4
                                Heizleistung_Stuetzpunkt(3) = 1.8

                                Stromaufnahme_A_Stuetzpunkt(1) = 3.5
                                Stromaufnahme_A_Stuetzpunkt(2) = 2.8
                                Stromaufnahme_A_Stuetzpunkt(3) = 2.0

                                Stromaufnahme_B_Stuetzpunkt(1) = 4.0
                                Stromaufnahme_B_Stuetzpunkt(2) = 3.2
                                Stromaufnahme_B_Stuetzpunkt(3) = 2.4

                            ' Baujahr 3 carries the lowest device values of type 127.
                            Case 3

                                Heizleistung_Stuetzpunkt(1) = 2.7
                                Heizleistung_Stuetzpunkt(2) = 2.2
                                Heizleistung_Stuetzpunkt(3) = 1.6

                                Stromaufnahme_A_Stuetzpunkt(1) = 3.1
                                Stromaufnahme_A_Stuetzpunkt(2) = 2.5
                                Stromaufnahme_A_Stuetzpunkt(3) = 1.9

                                Stromaufnahme_B_Stuetzpunkt(1) = 3.5
                                Stromaufnahme_B_Stuetzpunkt(2) = 2.8
                                Stromaufnahme_B_Stuetzpunkt(3) = 2.2

                        End Select

                        ' This is the same positional mapping of the three rows to source points 1
                        ' to 3, evaluated at 55.
                        Stromaufnahme_Stuetzpunkt(1) = Function_Interpolieren_3(Temperatur_Stuetzpunkt(1), Temperatur_Stuetzpunkt(2), Temperatur_Stuetzpunkt(3), Heizleistung_Stuetzpunkt(1), Heizleistung_Stuetzpunkt(2), Heizleistung_Stuetzpunkt(3), Temperatur_19_C_Verbraucherprofil)
                        ' Row A, evaluated at the supply query, becomes the value at source point
                        ' 0.
                        Stromaufnahme_Stuetzpunkt(2) = Function_Interpolieren_3(Temperatur_Stuetzpunkt(1), Temperatur_Stuetzpunkt(2), Temperatur_Stuetzpunkt(3), Stromaufnahme_A_Stuetzpunkt(1), Stromaufnahme_A_Stuetzpunkt(2), Stromaufnahme_A_Stuetzpunkt(3), Temperatur_19_C_Verbraucherprofil)
                        ' Row B becomes the value at source point 5. The three lines must come
                        ' before COP_Monat.
                        Stromaufnahme_Stuetzpunkt(3) = Function_Interpolieren_3(Temperatur_Stuetzpunkt(1), Temperatur_Stuetzpunkt(2), Temperatur_Stuetzpunkt(3), Stromaufnahme_B_Stuetzpunkt(1), Stromaufnahme_B_Stuetzpunkt(2), Stromaufnahme_B_Stuetzpunkt(3), Temperatur_19_C_Verbraucherprofil)

                        ' These are COP values for source temperatures near 0, so every month
                        ' draws on the support values around point 2.
                        COP_Monat.Januar = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Januar)
                        ' The Februar query of -0.2 lies between source points -5 and 0.
                        COP_Monat.Februar = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Februar)
                        COP_Monat.Maerz = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Maerz)
                        COP_Monat.April = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.April)
                        COP_Monat.Mai = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Mai)
                        COP_Monat.Juni = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Juni)
                        COP_Monat.Juli = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Juli)
                        COP_Monat.August = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.August)
                        COP_Monat.September = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.September)
                        COP_Monat.Oktober = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Oktober)
                        COP_Monat.November = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.November)
                        ' Dezember at -0.4 is the coldest query of this type. After it, all COP
                        ' divisors of type 127 are set.
                        COP_Monat.Dezember = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Dezember)

                        '//Wärmeleistung
                        Verluste_nutzungsgr_Stuetzpunkt(1) = 0.88
                        ' The nutzungsgr row of type 127 runs 0.88, 0.86, 0.84 and lands at source
                        ' point -5.
                        Verluste_nutzungsgr_Stuetzpunkt(2) = 0.86
                        Verluste_nutzungsgr_Stuetzpunkt(3) = 0.84

                        ' The charakteristisch row lands at source point 0.
                        Verluste_charakteristisch_Stuetzpunkt(1) = 1
                        Verluste_charakteristisch_Stuetzpunkt(2) = 0.99
                        Verluste_charakteristisch_Stuetzpunkt(3) = 0.97

                        ' The Korrekturf row lands at source point 5.
                        Verluste_Korrekturf_Stuetzpunkt(1) = 1.12
                        Verluste_Korrekturf_Stuetzpunkt(2) = 1.1
                        Verluste_Korrekturf_Stuetzpunkt(3) = 1.08

                        ' The loss rows are mapped by position to source points 1 to 3, with the
                        ' same values as type 126.
                        F_Pn_Gerät_Stuetzpunkt(1) = Function_Interpolieren_3(Temperatur_Stuetzpunkt(1), Temperatur_Stuetzpunkt(2), Temperatur_Stuetzpunkt(3), Verluste_nutzungsgr_Stuetzpunkt(1), Verluste_nutzungsgr_Stuetzpunkt(2), Verluste_nutzungsgr_Stuetzpunkt(3), Temperatur_19_C_Verbraucherprofil)
                        ' The charakteristisch row, evaluated at the supply query, becomes the
                        ' value at source point 0.
                        F_Pn_Gerät_Stuetzpunkt(2) = Function_Interpolieren_3(Temperatur_Stuetzpunkt(1), Temperatur_Stuetzpunkt(2), Temperatur_Stuetzpunkt(3), Verluste_charakteristisch_Stuetzpunkt(1), Verluste_charakteristisch_Stuetzpunkt(2), Verluste_charakteristisch_Stuetzpunkt(3), Temperatur_19_C_Verbraucherprofil)
                        ' The Korrekturf row becomes the value at source point 5. The monthly
                        ' F_Pn_Gerät lines read all three.
                        F_Pn_Gerät_Stuetzpunkt(3) = Function_Interpolieren_3(Temperatur_Stuetzpunkt(1), Temperatur_Stuetzpunkt(2), Temperatur_Stuetzpunkt(3), Verluste_Korrekturf_Stuetzpunkt(1), Verluste_Korrekturf_Stuetzpunkt(2), Verluste_Korrekturf_Stuetzpunkt(3), Temperatur_19_C_Verbraucherprofil)

                        ' The member .Q_N scales the factor. A .Q_N of 0 makes the running-hour
                        ' quotient below Infinity or NaN.
                        F_Pn_Gerät.Januar = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Januar) * .Q_N
                        F_Pn_Gerät.Februar = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Februar) * .Q_N
                        F_Pn_Gerät.Maerz = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Maerz) * .Q_N
                        F_Pn_Gerät.April = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.April) * .Q_N
                        F_Pn_Gerät.Mai = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Mai) * .Q_N
                        F_Pn_Gerät.Juni = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Juni) * .Q_N
                        ' The Juli factor comes from the query 2.4.
                        F_Pn_Gerät.Juli = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Juli) * .Q_N
                        F_Pn_Gerät.August = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.August) * .Q_N
                        F_Pn_Gerät.September = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.September) * .Q_N
                        F_Pn_Gerät.Oktober = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Oktober) * .Q_N
                        F_Pn_Gerät.November = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.November) * .Q_N
                        ' After Dezember all outputs of type 127 are set.
                        F_Pn_Gerät.Dezember = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Dezember) * .Q_N

                        ' days * Bilanzanteil * 24, equal to E_Pn_h_nd.
                        PHz_NMH.Januar = Konstante.Anzahl_Tage.Januar * Bilanzanteil * 24
                        ' For example, 28 days and a Bilanzanteil of 0.5 give 336 hours for
                        ' Februar.
                        PHz_NMH.Februar = Konstante.Anzahl_Tage.Februar * Bilanzanteil * 24
                        PHz_NMH.Maerz = Konstante.Anzahl_Tage.Maerz * Bilanzanteil * 24
                        PHz_NMH.April = Konstante.Anzahl_Tage.April * Bilanzanteil * 24
                        PHz_NMH.Mai = Konstante.Anzahl_Tage.Mai * Bilanzanteil * 24
                        PHz_NMH.Juni = Konstante.Anzahl_Tage.Juni * Bilanzanteil * 24
                        PHz_NMH.Juli = Konstante.Anzahl_Tage.Juli * Bilanzanteil * 24
                        PHz_NMH.August = Konstante.Anzahl_Tage.August * Bilanzanteil * 24
                        PHz_NMH.September = Konstante.Anzahl_Tage.September * Bilanzanteil * 24
                        PHz_NMH.Oktober = Konstante.Anzahl_Tage.Oktober * Bilanzanteil * 24
                        PHz_NMH.November = Konstante.Anzahl_Tage.November * Bilanzanteil * 24
                        PHz_NMH.Dezember = Konstante.Anzahl_Tage.Dezember * Bilanzanteil * 24

                        ' days * Bilanzanteil * Temperaturdifferenz, with Temperaturdifferenz 4 as
                        ' in every shown type.
                        q_h_gn_eg_Wochenende.Januar = Konstante.Anzahl_Tage.Januar * Bilanzanteil * Temperaturdifferenz
                        ' For example, 28 days and a Bilanzanteil of 0.5 give 56 hours taken off
                        ' Februar.
                        q_h_gn_eg_Wochenende.Februar = Konstante.Anzahl_Tage.Februar * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.Maerz = Konstante.Anzahl_Tage.Maerz * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.April = Konstante.Anzahl_Tage.April * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.Mai = Konstante.Anzahl_Tage.Mai * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.Juni = Konstante.Anzahl_Tage.Juni * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.Juli = Konstante.Anzahl_Tage.Juli * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.August = Konstante.Anzahl_Tage.August * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.September = Konstante.Anzahl_Tage.September * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.Oktober = Konstante.Anzahl_Tage.Oktober * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.November = Konstante.Anzahl_Tage.November * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.Dezember = Konstante.Anzahl_Tage.Dezember * Bilanzanteil * Temperaturdifferenz

                        ' This series is computed separately from PHz_NMH. Its ratio to PHz_NMH is
                        ' 1 as long as both keep this formula.
                        E_Pn_h_nd.Januar = Konstante.Anzahl_Tage.Januar * Bilanzanteil * 24
                        E_Pn_h_nd.Februar = Konstante.Anzahl_Tage.Februar * Bilanzanteil * 24
                        E_Pn_h_nd.Maerz = Konstante.Anzahl_Tage.Maerz * Bilanzanteil * 24
                        E_Pn_h_nd.April = Konstante.Anzahl_Tage.April * Bilanzanteil * 24
                        E_Pn_h_nd.Mai = Konstante.Anzahl_Tage.Mai * Bilanzanteil * 24
                        E_Pn_h_nd.Juni = Konstante.Anzahl_Tage.Juni * Bilanzanteil * 24
                        E_Pn_h_nd.Juli = Konstante.Anzahl_Tage.Juli * Bilanzanteil * 24
                        E_Pn_h_nd.August = Konstante.Anzahl_Tage.August * Bilanzanteil * 24
                        E_Pn_h_nd.September = Konstante.Anzahl_Tage.September * Bilanzanteil * 24
                        E_Pn_h_nd.Oktober = Konstante.Anzahl_Tage.Oktober * Bilanzanteil * 24
                        E_Pn_h_nd.November = Konstante.Anzahl_Tage.November * Bilanzanteil * 24
                        E_Pn_h_nd.Dezember = Konstante.Anzahl_Tage.Dezember * Bilanzanteil * 24

                        ' This reduces to days * Bilanzanteil * 20 when Bilanzanteil is not 0.
                        F_Pn_Wochenende.Januar = (PHz_NMH.Januar - q_h_gn_eg_Wochenende.Januar) * E_Pn_h_nd.Januar / PHz_NMH.Januar
                        ' For example, Februar with 28 days and a Bilanzanteil of 0.5 gives (336 -
                        ' 56) * 336 / 336 = 280 hours.
                        F_Pn_Wochenende.Februar = (PHz_NMH.Februar - q_h_gn_eg_Wochenende.Februar) * E_Pn_h_nd.Februar / PHz_NMH.Februar
                        F_Pn_Wochenende.Maerz = (PHz_NMH.Maerz - q_h_gn_eg_Wochenende.Maerz) * E_Pn_h_nd.Maerz / PHz_NMH.Maerz
                        F_Pn_Wochenende.April = (PHz_NMH.April - q_h_gn_eg_Wochenende.April) * E_Pn_h_nd.April / PHz_NMH.April
                        F_Pn_Wochenende.Mai = (PHz_NMH.Mai - q_h_gn_eg_Wochenende.Mai) * E_Pn_h_nd.Mai / PHz_NMH.Mai
                        F_Pn_Wochenende.Juni = (PHz_NMH.Juni - q_h_gn_eg_Wochenende.Juni) * E_Pn_h_nd.Juni / PHz_NMH.Juni
                        F_Pn_Wochenende.Juli = (PHz_NMH.Juli - q_h_gn_eg_Wochenende.Juli) * E_Pn_h_nd.Juli / PHz_NMH.Juli
                        F_Pn_Wochenende.August = (PHz_NMH.August - q_h_gn_eg_Wochenende.August) * E_Pn_h_nd.August / PHz_NMH.August
                        F_Pn_Wochenende.September = (PHz_NMH.September - q_h_gn_eg_Wochenende.September) * E_Pn_h_nd.September / PHz_NMH.September
                        F_Pn_Wochenende.Oktober = (PHz_NMH.Oktober - q_h_gn_eg_Wochenende.Oktober) * E_Pn_h_nd.Oktober / PHz_NMH.Oktober
                        F_Pn_Wochenende.November = (PHz_NMH.November - q_h_gn_eg_Wochenende.November) * E_Pn_h_nd.November / PHz_NMH.November
                        F_Pn_Wochenende.Dezember = (PHz_NMH.Dezember - q_h_gn_eg_Wochenende.Dezember) * E_Pn_h_nd.Dezember / PHz_NMH.Dezember

                        ' Selects the demand series of the current Nutzung and the matching
                        ' storage field.
                        Select Case Nutzung

                            ' The Nutz branch uses the reduced Normal demand.
                            Case VarNutzung.Nutz

                                ' Demand over output, capped by the available hours. A month with
                                ' 0 demand gives 0 hours.
                                t_w_Pn_day.Januar = Math.Min(.Q_w_outg_Normal.Januar / F_Pn_Gerät.Januar, F_Pn_Wochenende.Januar)
                                ' For example, a demand of 500 over an output of 2.5 gives 200
                                ' hours against a cap of 280, so Februar keeps 200.
                                t_w_Pn_day.Februar = Math.Min(.Q_w_outg_Normal.Februar / F_Pn_Gerät.Februar, F_Pn_Wochenende.Februar)
                                t_w_Pn_day.Maerz = Math.Min(.Q_w_outg_Normal.Maerz / F_Pn_Gerät.Maerz, F_Pn_Wochenende.Maerz)
                                t_w_Pn_day.April = Math.Min(.Q_w_outg_Normal.April / F_Pn_Gerät.April, F_Pn_Wochenende.April)
                                t_w_Pn_day.Mai = Math.Min(.Q_w_outg_Normal.Mai / F_Pn_Gerät.Mai, F_Pn_Wochenende.Mai)
                                t_w_Pn_day.Juni = Math.Min(.Q_w_outg_Normal.Juni / F_Pn_Gerät.Juni, F_Pn_Wochenende.Juni)
                                t_w_Pn_day.Juli = Math.Min(.Q_w_outg_Normal.Juli / F_Pn_Gerät.Juli, F_Pn_Wochenende.Juli)
                                t_w_Pn_day.August = Math.Min(.Q_w_outg_Normal.August / F_Pn_Gerät.August, F_Pn_Wochenende.August)
                                t_w_Pn_day.September = Math.Min(.Q_w_outg_Normal.September / F_Pn_Gerät.September, F_Pn_Wochenende.September)
                                t_w_Pn_day.Oktober = Math.Min(.Q_w_outg_Normal.Oktober / F_Pn_Gerät.Oktober, F_Pn_Wochenende.Oktober)
                                t_w_Pn_day.November = Math.Min(.Q_w_outg_Normal.November / F_Pn_Gerät.November, F_Pn_Wochenende.November)
                                t_w_Pn_day.Dezember = Math.Min(.Q_w_outg_Normal.Dezember / F_Pn_Gerät.Dezember, F_Pn_Wochenende.Dezember)
                                ' The Normal running hours of type 127 are stored here.
                                .t_w_Pn_day_Normal = t_w_Pn_day

                            ' The WE branch uses the weekend demand with the same outputs and
                            ' caps.
                            Case VarNutzung.WE

                                ' For example, a weekend demand of 0 after the solar clamp gives 0
                                ' hours for the month, as long as the output is not 0 and the cap
                                ' is not NaN.
                                t_w_Pn_day.Januar = Math.Min(.Q_w_outg_WE.Januar / F_Pn_Gerät.Januar, F_Pn_Wochenende.Januar)
                                t_w_Pn_day.Februar = Math.Min(.Q_w_outg_WE.Februar / F_Pn_Gerät.Februar, F_Pn_Wochenende.Februar)
                                t_w_Pn_day.Maerz = Math.Min(.Q_w_outg_WE.Maerz / F_Pn_Gerät.Maerz, F_Pn_Wochenende.Maerz)
                                t_w_Pn_day.April = Math.Min(.Q_w_outg_WE.April / F_Pn_Gerät.April, F_Pn_Wochenende.April)
                                t_w_Pn_day.Mai = Math.Min(.Q_w_outg_WE.Mai / F_Pn_Gerät.Mai, F_Pn_Wochenende.Mai)
                                t_w_Pn_day.Juni = Math.Min(.Q_w_outg_WE.Juni / F_Pn_Gerät.Juni, F_Pn_Wochenende.Juni)
                                t_w_Pn_day.Juli = Math.Min(.Q_w_outg_WE.Juli / F_Pn_Gerät.Juli, F_Pn_Wochenende.Juli)
                                t_w_Pn_day.August = Math.Min(.Q_w_outg_WE.August / F_Pn_Gerät.August, F_Pn_Wochenende.August)
                                t_w_Pn_day.September = Math.Min(.Q_w_outg_WE.September / F_Pn_Gerät.September, F_Pn_Wochenende.September)
                                t_w_Pn_day.Oktober = Math.Min(.Q_w_outg_WE.Oktober / F_Pn_Gerät.Oktober, F_Pn_Wochenende.Oktober)
                                t_w_Pn_day.November = Math.Min(.Q_w_outg_WE.November / F_Pn_Gerät.November, F_Pn_Wochenende.November)
                                t_w_Pn_day.Dezember = Math.Min(.Q_w_outg_WE.Dezember / F_Pn_Gerät.Dezember, F_Pn_Wochenende.Dezember)
                                ' The weekend running hours of type 127 are stored here.
                                .t_w_Pn_day_WE = t_w_Pn_day

                        End Select

                        ' Reduces to demand / COP_Monat wherever the cap did not apply.
                        Q_w_f_BW.Januar = F_Pn_Gerät.Januar * t_w_Pn_day.Januar / COP_Monat.Januar
                        ' For example, an uncapped month with an output of 2.5, 200 hours and a
                        ' COP of 2.0 gives 250. This is the same as a demand of 500 / 2.0.
                        Q_w_f_BW.Februar = F_Pn_Gerät.Februar * t_w_Pn_day.Februar / COP_Monat.Februar
                        Q_w_f_BW.Maerz = F_Pn_Gerät.Maerz * t_w_Pn_day.Maerz / COP_Monat.Maerz
                        Q_w_f_BW.April = F_Pn_Gerät.April * t_w_Pn_day.April / COP_Monat.April
                        Q_w_f_BW.Mai = F_Pn_Gerät.Mai * t_w_Pn_day.Mai / COP_Monat.Mai
                        Q_w_f_BW.Juni = F_Pn_Gerät.Juni * t_w_Pn_day.Juni / COP_Monat.Juni
                        Q_w_f_BW.Juli = F_Pn_Gerät.Juli * t_w_Pn_day.Juli / COP_Monat.Juli
                        Q_w_f_BW.August = F_Pn_Gerät.August * t_w_Pn_day.August / COP_Monat.August
                        Q_w_f_BW.September = F_Pn_Gerät.September * t_w_Pn_day.September / COP_Monat.September
                        Q_w_f_BW.Oktober = F_Pn_Gerät.Oktober * t_w_Pn_day.Oktober / COP_Monat.Oktober
                        Q_w_f_BW.November = F_Pn_Gerät.November * t_w_Pn_day.November / COP_Monat.November
                        ' After Dezember the final energy of type 127 is complete.
                        Q_w_f_BW.Dezember = F_Pn_Gerät.Dezember * t_w_Pn_day.Dezember / COP_Monat.Dezember

                        '//Hilfsgröße 
                        F_Pn_Gerätliefertemp = 40

                        '//Hilfsgröße 
                        Q_N = .Q_N / 3.45

                        '//Hilfsgröße 
                        F_Pn_Wärmeserv = 0.3

                        '//Hilfsgröße 
                        t_h_on_Gerät_pro_Tag = F_Pn_Gerätliefertemp * Q_N / (F_Pn_Wärmeserv * 3.6)

                        '//Berechnung hilfsenergiebedarf
                        Q_w_aux_pro_Tag = 0

                        '//EnergiesummeHilfswesen
                        Q_w_g_aux.Januar = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.Januar + Q_w_aux_pro_Tag * t_w_Pn_day.Januar) * 0.001, 0)
                        ' Same auxiliary formula as types 125 to 126, using the local Q_N.
                        ' Example: .Q_N = 3.45 gives Q_N = 1, t_h_on_Gerät_pro_Tag ≈ 37.04, and 50
                        ' running hours give about 1.85.
                        Q_w_g_aux.Februar = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.Februar + Q_w_aux_pro_Tag * t_w_Pn_day.Februar) * 0.001, 0)
                        ' For example, a .Q_N of 5 gives a t_h_on_Gerät_pro_Tag of about 53.68.
                        ' With 200 running hours the month gets about 10.74.
                        Q_w_g_aux.Maerz = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.Maerz + Q_w_aux_pro_Tag * t_w_Pn_day.Maerz) * 0.001, 0)
                        Q_w_g_aux.April = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.April + Q_w_aux_pro_Tag * t_w_Pn_day.April) * 0.001, 0)
                        Q_w_g_aux.Mai = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.Mai + Q_w_aux_pro_Tag * t_w_Pn_day.Mai) * 0.001, 0)
                        Q_w_g_aux.Juni = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.Juni + Q_w_aux_pro_Tag * t_w_Pn_day.Juni) * 0.001, 0)
                        Q_w_g_aux.Juli = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.Juli + Q_w_aux_pro_Tag * t_w_Pn_day.Juli) * 0.001, 0)
                        Q_w_g_aux.August = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.August + Q_w_aux_pro_Tag * t_w_Pn_day.August) * 0.001, 0)
                        Q_w_g_aux.September = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.September + Q_w_aux_pro_Tag * t_w_Pn_day.September) * 0.001, 0)
                        Q_w_g_aux.Oktober = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.Oktober + Q_w_aux_pro_Tag * t_w_Pn_day.Oktober) * 0.001, 0)
                        Q_w_g_aux.November = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.November + Q_w_aux_pro_Tag * t_w_Pn_day.November) * 0.001, 0)
                        ' Dezember completes the auxiliary series of type 127.
                        Q_w_g_aux.Dezember = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.Dezember + Q_w_aux_pro_Tag * t_w_Pn_day.Dezember) * 0.001, 0)


                        ' Stores the auxiliary energy and final energy of type 127 in the fields
                        ' of the current Nutzung only.
                        Select Case Nutzung

                            ' The Nutz branch writes the Normal results of type 127.
                            Case VarNutzung.Nutz

                                ' Resets the heat and loss fields of the Normal run before copying
                                ' the auxiliary energy.
                                .Q_w_g_Normal = Nullnummer(0)
                                ' The loss field is reset, and the auxiliary months follow from
                                ' the local series.
                                .Q_w_g_l_Normal = Nullnummer(0)
                                .Q_w_g_aux_Normal.Januar = Q_w_g_aux.Januar
                                .Q_w_g_aux_Normal.Februar = Q_w_g_aux.Februar
                                .Q_w_g_aux_Normal.Maerz = Q_w_g_aux.Maerz
                                .Q_w_g_aux_Normal.April = Q_w_g_aux.April
                                .Q_w_g_aux_Normal.Mai = Q_w_g_aux.Mai
                                .Q_w_g_aux_Normal.Juni = Q_w_g_aux.Juni
                                .Q_w_g_aux_Normal.Juli = Q_w_g_aux.Juli
                                .Q_w_g_aux_Normal.August = Q_w_g_aux.August
                                .Q_w_g_aux_Normal.September = Q_w_g_aux.September
                                .Q_w_g_aux_Normal.Oktober = Q_w_g_aux.Oktober
                                .Q_w_g_aux_Normal.November = Q_w_g_aux.November
                                ' After Dezember the Normal auxiliary energy of type 127 is
                                ' complete.
                                .Q_w_g_aux_Normal.Dezember = Q_w_g_aux.Dezember


                                'In Normal-Zone Einsetzen
                                .Q_w_f_BW_Normal.Januar = Q_w_f_BW.Januar
                                ' The final energy months follow the auxiliary months. Neither
                                ' block reads the other.
                                .Q_w_f_BW_Normal.Februar = Q_w_f_BW.Februar
                                .Q_w_f_BW_Normal.Maerz = Q_w_f_BW.Maerz
                                .Q_w_f_BW_Normal.April = Q_w_f_BW.April
                                .Q_w_f_BW_Normal.Mai = Q_w_f_BW.Mai
                                .Q_w_f_BW_Normal.Juni = Q_w_f_BW.Juni
                                .Q_w_f_BW_Normal.Juli = Q_w_f_BW.Juli
                                .Q_w_f_BW_Normal.August = Q_w_f_BW.August
                                .Q_w_f_BW_Normal.September = Q_w_f_BW.September
                                .Q_w_f_BW_Normal.Oktober = Q_w_f_BW.Oktober
                                .Q_w_f_BW_Normal.November = Q_w_f_BW.November
                                .Q_w_f_BW_Normal.Dezember = Q_w_f_BW.Dezember

                                ' The annual Normal total is built after all monthly values.
                                .Q_w_f_BW_Normal.Jahr = Jahressumme(.Q_w_f_BW_Normal)

                            ' The WE branch writes the weekend results of type 127.
                            Case VarNutzung.WE

                                'In WE-Zone Einsetzen
                                .Q_w_g_WE = Nullnummer(0)
                                ' Only the weekend heat and loss fields are reset. The Normal
                                ' fields stay as they were.
                                .Q_w_g_l_WE = Nullnummer(0)
                                ' Copies the weekend auxiliary energy month by month.
                                .Q_w_g_aux_WE.Januar = Q_w_g_aux.Januar
                                .Q_w_g_aux_WE.Februar = Q_w_g_aux.Februar
                                .Q_w_g_aux_WE.Maerz = Q_w_g_aux.Maerz
                                .Q_w_g_aux_WE.April = Q_w_g_aux.April
                                .Q_w_g_aux_WE.Mai = Q_w_g_aux.Mai
                                .Q_w_g_aux_WE.Juni = Q_w_g_aux.Juni
                                .Q_w_g_aux_WE.Juli = Q_w_g_aux.Juli
                                .Q_w_g_aux_WE.August = Q_w_g_aux.August
                                .Q_w_g_aux_WE.September = Q_w_g_aux.September
                                .Q_w_g_aux_WE.Oktober = Q_w_g_aux.Oktober
                                .Q_w_g_aux_WE.November = Q_w_g_aux.November
                                ' After Dezember the weekend auxiliary energy of type 127 is
                                ' complete.
                                .Q_w_g_aux_WE.Dezember = Q_w_g_aux.Dezember

                                ' The weekend final energy is copied from the local series of this
                                ' run.
                                .Q_w_f_BW_WE.Januar = Q_w_f_BW.Januar
                                .Q_w_f_BW_WE.Februar = Q_w_f_BW.Februar
                                .Q_w_f_BW_WE.Maerz = Q_w_f_BW.Maerz
                                .Q_w_f_BW_WE.April = Q_w_f_BW.April
                                .Q_w_f_BW_WE.Mai = Q_w_f_BW.Mai
                                .Q_w_f_BW_WE.Juni = Q_w_f_BW.Juni
                                .Q_w_f_BW_WE.Juli = Q_w_f_BW.Juli
                                .Q_w_f_BW_WE.August = Q_w_f_BW.August
                                .Q_w_f_BW_WE.September = Q_w_f_BW.September
                                .Q_w_f_BW_WE.Oktober = Q_w_f_BW.Oktober
                                .Q_w_f_BW_WE.November = Q_w_f_BW.November
                                .Q_w_f_BW_WE.Dezember = Q_w_f_BW.Dezember

                                ' The annual weekend total is built last.
                                .Q_w_f_BW_WE.Jahr = Jahressumme(.Q_w_f_BW_WE)

                        End Select

                    ' Type 128 uses source support points 10 and 15 plus a third point, with
                    ' monthly source temperatures between 9.4 and 11.9.
                    Case 128

                        ' Temperaturdifferenz is again 4, so the caps match those of types 125 to
                        ' 127 for the same share.
                        Temperaturdifferenz = 4

                        '//Parameter − Wärmeleistung entsprechend EN 255-3
                        Temperatur_Stuetzpunkt(1) = 35
                        ' The supply support points are the same as in the other types, and the
                        ' query 55 equals point 3.
                        Temperatur_Stuetzpunkt(2) = 45
                        Temperatur_Stuetzpunkt(3) = 55

                        '//Parameter − Temperatur entsprechend EN 255-3
                        Tetraeger_WP_A_Kelvin(1) = 10
                        ' Source point 2 is 15. Every query of type 128 lies below it, the highest
                        ' being Juli at 11.9.
                        Tetraeger_WP_A_Kelvin(2) = 15
                        ' Source point 3 is 1000, far above every monthly query. It receives the
                        ' first-stage results of row B and of the Korrekturf row, both of which
                        ' are zero in every entry for this type.
                        Tetraeger_WP_A_Kelvin(3) = 1000

                        '//Parameter − Temperatur nach Verbraucherprofil
                        Temperatur_19_C_Verbraucherprofil = 55

                        '//Hilfsberechnung nach Tabelle 30 "Wärmeleistung der Wärmepumpe"
                        Temperatur_Waermequelle.Januar = 9.5
                        ' Januar 9.5 above, plus Februar 9.6, November 9.9 and Dezember 9.4, lie
                        ' below the lowest source support point 10. Those four months depend on
                        ' how Function_Interpolieren_3 treats queries below the range. Maerz sits
                        ' exactly on 10, and the rest fall between 10 and 15.
                        Temperatur_Waermequelle.Februar = 9.6
                        ' Maerz sits exactly on source point 10.
                        Temperatur_Waermequelle.Maerz = 10
                        Temperatur_Waermequelle.April = 10.6
                        Temperatur_Waermequelle.Mai = 11.2
                        Temperatur_Waermequelle.Juni = 11.6
                        ' Juli at 11.9 is the highest query of type 128.
                        Temperatur_Waermequelle.Juli = 11.9
                        Temperatur_Waermequelle.August = 11.8
                        Temperatur_Waermequelle.September = 11.2
                        Temperatur_Waermequelle.Oktober = 10.6
                        Temperatur_Waermequelle.November = 9.9
                        ' Dezember at 9.4 is the lowest query of type 128.
                        Temperatur_Waermequelle.Dezember = 9.4

                        ' Baujahr 0 and 1 share identical rows for this type. Row B is 0 in every
                        ' Baujahr.
                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_WP_Baujahr

                            Case 0

                                ' For the same Baujahr, Heizleistung and row A of type 128 are
                                ' above those of types 125 to 127 at every supply point, for
                                ' example 5.5 at 35 for Baujahr 0.
                                Heizleistung_Stuetzpunkt(1) = 5.5
                                Heizleistung_Stuetzpunkt(2) = 4.4
                                Heizleistung_Stuetzpunkt(3) = 3.2

                                ' Row A for Baujahr 0, placed at source point 15 after the first
                                ' stage.
                                Stromaufnahme_A_Stuetzpunkt(1) = 6.0
                                Stromaufnahme_A_Stuetzpunkt(2) = 4.7
                                Stromaufnahme_A_Stuetzpunkt(3) = 3.5

                                ' Row B is zero at all three supply points and ends up at source
                                ' point 1000.
                                Stromaufnahme_B_Stuetzpunkt(1) = 0
                                Stromaufnahme_B_Stuetzpunkt(2) = 0
                                Stromaufnahme_B_Stuetzpunkt(3) = 0


                            Case 1

                                Heizleistung_Stuetzpunkt(1) = 5.5
                                Heizleistung_Stuetzpunkt(2) = 4.4
                                Heizleistung_Stuetzpunkt(3) = 3.2

                                Stromaufnahme_A_Stuetzpunkt(1) = 6.0
                                Stromaufnahme_A_Stuetzpunkt(2) = 4.7
                                Stromaufnahme_A_Stuetzpunkt(3) = 3.5

                                Stromaufnahme_B_Stuetzpunkt(1) = 0
                                Stromaufnahme_B_Stuetzpunkt(2) = 0
                                Stromaufnahme_B_Stuetzpunkt(3) = 0

                            ' Baujahr 2 lowers Heizleistung at 35 from 5.5 to 4.6.
                            Case 2

                                Heizleistung_Stuetzpunkt(1) = 4.6
                                Heizleistung_Stuetzpunkt(2) = 3.7
                                Heizleistung_Stuetzpunkt(3) = 2.7

                                Stromaufnahme_A_Stuetzpunkt(1) = 5.0
                                Stromaufnahme_A_Stuetzpunkt(2) = 3.9
                                Stromaufnahme_A_Stuetzpunkt(3) = 2.9

                                Stromaufnahme_B_Stuetzpunkt(1) = 0
                                Stromaufnahme_B_Stuetzpunkt(2) = 0
                                Stromaufnahme_B_Stuetzpunkt(3) = 0

                            ' Baujahr 3 carries the lowest values of type 128.
                            Case 3

                                Heizleistung_Stuetzpunkt(1) = 3.9
                                Heizleistung_Stuetzpunkt(2) = 3.1
                                Heizleistung_Stuetzpunkt(3) = 2.3

                                Stromaufnahme_A_Stuetzpunkt(1) = 4.3
                                Stromaufnahme_A_Stuetzpunkt(2) = 3.4
                                Stromaufnahme_A_Stuetzpunkt(3) = 2.4

                                Stromaufnahme_B_Stuetzpunkt(1) = 0
                                Stromaufnahme_B_Stuetzpunkt(2) = 0
                                Stromaufnahme_B_Stuetzpunkt(3) = 0

                        End Select

                        ' Positional mapping as in the other types: Heizleistung to source point
                        ' 1, row A to 2, row B to 3, each evaluated at 55.
                        Stromaufnahme_Stuetzpunkt(1) = Function_Interpolieren_3(Temperatur_Stuetzpunkt(1), Temperatur_Stuetzpunkt(2), Temperatur_Stuetzpunkt(3), Heizleistung_Stuetzpunkt(1), Heizleistung_Stuetzpunkt(2), Heizleistung_Stuetzpunkt(3), Temperatur_19_C_Verbraucherprofil)
                        ' Row A, evaluated at the supply query, becomes the value at source point
                        ' 15.
                        Stromaufnahme_Stuetzpunkt(2) = Function_Interpolieren_3(Temperatur_Stuetzpunkt(1), Temperatur_Stuetzpunkt(2), Temperatur_Stuetzpunkt(3), Stromaufnahme_A_Stuetzpunkt(1), Stromaufnahme_A_Stuetzpunkt(2), Stromaufnahme_A_Stuetzpunkt(3), Temperatur_19_C_Verbraucherprofil)
                        ' Row B becomes the value at source point 1000. The three lines must come
                        ' before COP_Monat.
                        Stromaufnahme_Stuetzpunkt(3) = Function_Interpolieren_3(Temperatur_Stuetzpunkt(1), Temperatur_Stuetzpunkt(2), Temperatur_Stuetzpunkt(3), Stromaufnahme_B_Stuetzpunkt(1), Stromaufnahme_B_Stuetzpunkt(2), Stromaufnahme_B_Stuetzpunkt(3), Temperatur_19_C_Verbraucherprofil)

                        ' The monthly queries here lie around the first two support points, 10 and
                        ' 15.
                        COP_Monat.Januar = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Januar)
                        COP_Monat.Februar = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Februar)
                        ' Maerz queries exactly at source point 10.
                        COP_Monat.Maerz = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Maerz)
                        COP_Monat.April = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.April)
                        COP_Monat.Mai = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Mai)
                        COP_Monat.Juni = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Juni)
                        COP_Monat.Juli = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Juli)
                        COP_Monat.August = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.August)
                        COP_Monat.September = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.September)
                        COP_Monat.Oktober = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Oktober)
                        COP_Monat.November = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.November)
                        ' Dezember at 9.4 is the coldest query of type 128. After it, all COP
                        ' divisors are set.
                        COP_Monat.Dezember = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), Stromaufnahme_Stuetzpunkt(1), Stromaufnahme_Stuetzpunkt(2), Stromaufnahme_Stuetzpunkt(3), Temperatur_Waermequelle.Dezember)

                        '//Wärmeleistung
                        Verluste_nutzungsgr_Stuetzpunkt(1) = 1
                        ' The nutzungsgr row of type 128 runs 1, 0.96, 0.91 and lands at source
                        ' point 10.
                        Verluste_nutzungsgr_Stuetzpunkt(2) = 0.96
                        Verluste_nutzungsgr_Stuetzpunkt(3) = 0.91

                        ' The charakteristisch row runs 1.12, 1.08, 1.03 and lands at source point
                        ' 15.
                        Verluste_charakteristisch_Stuetzpunkt(1) = 1.12
                        Verluste_charakteristisch_Stuetzpunkt(2) = 1.08
                        Verluste_charakteristisch_Stuetzpunkt(3) = 1.03

                        ' The Korrekturf row is zero at every supply point and lands at source
                        ' point 1000.
                        Verluste_Korrekturf_Stuetzpunkt(1) = 0
                        Verluste_Korrekturf_Stuetzpunkt(2) = 0
                        Verluste_Korrekturf_Stuetzpunkt(3) = 0

                        ' The loss rows are mapped by position to source points 1 to 3 after
                        ' evaluation at 55.
                        F_Pn_Gerät_Stuetzpunkt(1) = Function_Interpolieren_3(Temperatur_Stuetzpunkt(1), Temperatur_Stuetzpunkt(2), Temperatur_Stuetzpunkt(3), Verluste_nutzungsgr_Stuetzpunkt(1), Verluste_nutzungsgr_Stuetzpunkt(2), Verluste_nutzungsgr_Stuetzpunkt(3), Temperatur_19_C_Verbraucherprofil)
                        ' The charakteristisch row, evaluated at the supply query, becomes the
                        ' value at source point 15.
                        F_Pn_Gerät_Stuetzpunkt(2) = Function_Interpolieren_3(Temperatur_Stuetzpunkt(1), Temperatur_Stuetzpunkt(2), Temperatur_Stuetzpunkt(3), Verluste_charakteristisch_Stuetzpunkt(1), Verluste_charakteristisch_Stuetzpunkt(2), Verluste_charakteristisch_Stuetzpunkt(3), Temperatur_19_C_Verbraucherprofil)
                        ' The Korrekturf row becomes the value at source point 1000. The monthly
                        ' lines below read all three.
                        F_Pn_Gerät_Stuetzpunkt(3) = Function_Interpolieren_3(Temperatur_Stuetzpunkt(1), Temperatur_Stuetzpunkt(2), Temperatur_Stuetzpunkt(3), Verluste_Korrekturf_Stuetzpunkt(1), Verluste_Korrekturf_Stuetzpunkt(2), Verluste_Korrekturf_Stuetzpunkt(3), Temperatur_19_C_Verbraucherprofil)

                        ' The member .Q_N scales the factor, which then divides the demand in
                        ' t_w_Pn_day.
                        F_Pn_Gerät.Januar = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Januar) * .Q_N
                        F_Pn_Gerät.Februar = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Februar) * .Q_N
                        F_Pn_Gerät.Maerz = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Maerz) * .Q_N
                        F_Pn_Gerät.April = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.April) * .Q_N
                        F_Pn_Gerät.Mai = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Mai) * .Q_N
                        F_Pn_Gerät.Juni = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Juni) * .Q_N
                        ' The Juli factor comes from the query 11.9.
                        F_Pn_Gerät.Juli = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Juli) * .Q_N
                        F_Pn_Gerät.August = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.August) * .Q_N
                        F_Pn_Gerät.September = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.September) * .Q_N
                        F_Pn_Gerät.Oktober = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Oktober) * .Q_N
                        F_Pn_Gerät.November = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.November) * .Q_N
                        ' After Dezember all outputs of type 128 are set.
                        F_Pn_Gerät.Dezember = Function_Interpolieren_3(Tetraeger_WP_A_Kelvin(1), Tetraeger_WP_A_Kelvin(2), Tetraeger_WP_A_Kelvin(3), F_Pn_Gerät_Stuetzpunkt(1), F_Pn_Gerät_Stuetzpunkt(2), F_Pn_Gerät_Stuetzpunkt(3), Temperatur_Waermequelle.Dezember) * .Q_N

                        ' days * Bilanzanteil * 24, identical to E_Pn_h_nd.
                        PHz_NMH.Januar = Konstante.Anzahl_Tage.Januar * Bilanzanteil * 24
                        ' For example, 28 days and a Bilanzanteil of 5/7 give 480 hours for
                        ' Februar.
                        PHz_NMH.Februar = Konstante.Anzahl_Tage.Februar * Bilanzanteil * 24
                        PHz_NMH.Maerz = Konstante.Anzahl_Tage.Maerz * Bilanzanteil * 24
                        PHz_NMH.April = Konstante.Anzahl_Tage.April * Bilanzanteil * 24
                        PHz_NMH.Mai = Konstante.Anzahl_Tage.Mai * Bilanzanteil * 24
                        PHz_NMH.Juni = Konstante.Anzahl_Tage.Juni * Bilanzanteil * 24
                        PHz_NMH.Juli = Konstante.Anzahl_Tage.Juli * Bilanzanteil * 24
                        PHz_NMH.August = Konstante.Anzahl_Tage.August * Bilanzanteil * 24
                        PHz_NMH.September = Konstante.Anzahl_Tage.September * Bilanzanteil * 24
                        PHz_NMH.Oktober = Konstante.Anzahl_Tage.Oktober * Bilanzanteil * 24
                        PHz_NMH.November = Konstante.Anzahl_Tage.November * Bilanzanteil * 24
                        PHz_NMH.Dezember = Konstante.Anzahl_Tage.Dezember * Bilanzanteil * 24

                        ' days * Bilanzanteil * 4.
                        q_h_gn_eg_Wochenende.Januar = Konstante.Anzahl_Tage.Januar * Bilanzanteil * Temperaturdifferenz
                        ' For example, 28 days and a Bilanzanteil of 5/7 give 80 hours taken off
                        ' Februar.
                        q_h_gn_eg_Wochenende.Februar = Konstante.Anzahl_Tage.Februar * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.Maerz = Konstante.Anzahl_Tage.Maerz * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.April = Konstante.Anzahl_Tage.April * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.Mai = Konstante.Anzahl_Tage.Mai * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.Juni = Konstante.Anzahl_Tage.Juni * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.Juli = Konstante.Anzahl_Tage.Juli * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.August = Konstante.Anzahl_Tage.August * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.September = Konstante.Anzahl_Tage.September * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.Oktober = Konstante.Anzahl_Tage.Oktober * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.November = Konstante.Anzahl_Tage.November * Bilanzanteil * Temperaturdifferenz
                        q_h_gn_eg_Wochenende.Dezember = Konstante.Anzahl_Tage.Dezember * Bilanzanteil * Temperaturdifferenz

                        ' This series is computed separately from PHz_NMH. Its ratio to PHz_NMH is
                        ' 1 as long as both keep this formula.
                        E_Pn_h_nd.Januar = Konstante.Anzahl_Tage.Januar * Bilanzanteil * 24
                        E_Pn_h_nd.Februar = Konstante.Anzahl_Tage.Februar * Bilanzanteil * 24
                        E_Pn_h_nd.Maerz = Konstante.Anzahl_Tage.Maerz * Bilanzanteil * 24
                        E_Pn_h_nd.April = Konstante.Anzahl_Tage.April * Bilanzanteil * 24
                        E_Pn_h_nd.Mai = Konstante.Anzahl_Tage.Mai * Bilanzanteil * 24
                        E_Pn_h_nd.Juni = Konstante.Anzahl_Tage.Juni * Bilanzanteil * 24
                        E_Pn_h_nd.Juli = Konstante.Anzahl_Tage.Juli * Bilanzanteil * 24
                        E_Pn_h_nd.August = Konstante.Anzahl_Tage.August * Bilanzanteil * 24
                        E_Pn_h_nd.September = Konstante.Anzahl_Tage.September * Bilanzanteil * 24
                        E_Pn_h_nd.Oktober = Konstante.Anzahl_Tage.Oktober * Bilanzanteil * 24
                        E_Pn_h_nd.November = Konstante.Anzahl_Tage.November * Bilanzanteil * 24
                        E_Pn_h_nd.Dezember = Konstante.Anzahl_Tage.Dezember * Bilanzanteil * 24

                        ' This reduces to days * Bilanzanteil * 20, e.g. 30 * 1 * 20 = 600 hours.
                        F_Pn_Wochenende.Januar = (PHz_NMH.Januar - q_h_gn_eg_Wochenende.Januar) * E_Pn_h_nd.Januar / PHz_NMH.Januar
                        ' For example, Februar with 28 days and a Bilanzanteil of 5/7 gives (480 -
                        ' 80) * 480 / 480 = 400 hours.
                        F_Pn_Wochenende.Februar = (PHz_NMH.Februar - q_h_gn_eg_Wochenende.Februar) * E_Pn_h_nd.Februar / PHz_NMH.Februar
                        F_Pn_Wochenende.Maerz = (PHz_NMH.Maerz - q_h_gn_eg_Wochenende.Maerz) * E_Pn_h_nd.Maerz / PHz_NMH.Maerz
                        F_Pn_Wochenende.April = (PHz_NMH.April - q_h_gn_eg_Wochenende.April) * E_Pn_h_nd.April / PHz_NMH.April
                        F_Pn_Wochenende.Mai = (PHz_NMH.Mai - q_h_gn_eg_Wochenende.Mai) * E_Pn_h_nd.Mai / PHz_NMH.Mai
                        F_Pn_Wochenende.Juni = (PHz_NMH.Juni - q_h_gn_eg_Wochenende.Juni) * E_Pn_h_nd.Juni / PHz_NMH.Juni
                        F_Pn_Wochenende.Juli = (PHz_NMH.Juli - q_h_gn_eg_Wochenende.Juli) * E_Pn_h_nd.Juli / PHz_NMH.Juli
                        F_Pn_Wochenende.August = (PHz_NMH.August - q_h_gn_eg_Wochenende.August) * E_Pn_h_nd.August / PHz_NMH.August
                        F_Pn_Wochenende.September = (PHz_NMH.September - q_h_gn_eg_Wochenende.September) * E_Pn_h_nd.September / PHz_NMH.September
                        F_Pn_Wochenende.Oktober = (PHz_NMH.Oktober - q_h_gn_eg_Wochenende.Oktober) * E_Pn_h_nd.Oktober / PHz_NMH.Oktober
                        F_Pn_Wochenende.November = (PHz_NMH.November - q_h_gn_eg_Wochenende.November) * E_Pn_h_nd.November / PHz_NMH.November
                        F_Pn_Wochenende.Dezember = (PHz_NMH.Dezember - q_h_gn_eg_Wochenende.Dezember) * E_Pn_h_nd.Dezember / PHz_NMH.Dezember

                        ' The current Nutzung selects both the demand series and the stored
                        ' running-hour field.
                        Select Case Nutzung

                            ' The Nutz branch uses the reduced Normal demand.
                            Case VarNutzung.Nutz

                                ' Min(demand / F_Pn_Gerät, F_Pn_Wochenende). A zero F_Pn_Gerät
                                ' makes the first argument Infinity or NaN.
                                t_w_Pn_day.Januar = Math.Min(.Q_w_outg_Normal.Januar / F_Pn_Gerät.Januar, F_Pn_Wochenende.Januar)
                                ' For example, a demand of 1000 over an output of 4.0 gives 250
                                ' hours against a cap of 400, so Februar keeps 250.
                                t_w_Pn_day.Februar = Math.Min(.Q_w_outg_Normal.Februar / F_Pn_Gerät.Februar, F_Pn_Wochenende.Februar)
                                t_w_Pn_day.Maerz = Math.Min(.Q_w_outg_Normal.Maerz / F_Pn_Gerät.Maerz, F_Pn_Wochenende.Maerz)
                                t_w_Pn_day.April = Math.Min(.Q_w_outg_Normal.April / F_Pn_Gerät.April, F_Pn_Wochenende.April)
                                t_w_Pn_day.Mai = Math.Min(.Q_w_outg_Normal.Mai / F_Pn_Gerät.Mai, F_Pn_Wochenende.Mai)
                                t_w_Pn_day.Juni = Math.Min(.Q_w_outg_Normal.Juni / F_Pn_Gerät.Juni, F_Pn_Wochenende.Juni)
                                t_w_Pn_day.Juli = Math.Min(.Q_w_outg_Normal.Juli / F_Pn_Gerät.Juli, F_Pn_Wochenende.Juli)
                                t_w_Pn_day.August = Math.Min(.Q_w_outg_Normal.August / F_Pn_Gerät.August, F_Pn_Wochenende.August)
                                t_w_Pn_day.September = Math.Min(.Q_w_outg_Normal.September / F_Pn_Gerät.September, F_Pn_Wochenende.September)
                                t_w_Pn_day.Oktober = Math.Min(.Q_w_outg_Normal.Oktober / F_Pn_Gerät.Oktober, F_Pn_Wochenende.Oktober)
                                t_w_Pn_day.November = Math.Min(.Q_w_outg_Normal.November / F_Pn_Gerät.November, F_Pn_Wochenende.November)
                                t_w_Pn_day.Dezember = Math.Min(.Q_w_outg_Normal.Dezember / F_Pn_Gerät.Dezember, F_Pn_Wochenende.Dezember)
                                ' The Normal running hours of type 128 are stored here.
                                .t_w_Pn_day_Normal = t_w_Pn_day

                            ' The WE branch uses the weekend demand with the same outputs and
                            ' caps.
                            Case VarNutzung.WE

                                ' For example, a weekend demand of 80 over an output of 4.0 gives
                                ' 20 hours for the month.
                                t_w_Pn_day.Januar = Math.Min(.Q_w_outg_WE.Januar / F_Pn_Gerät.Januar, F_Pn_Wochenende.Januar)
                                t_w_Pn_day.Februar = Math.Min(.Q_w_outg_WE.Februar / F_Pn_Gerät.Februar, F_Pn_Wochenende.Februar)
                                t_w_Pn_day.Maerz = Math.Min(.Q_w_outg_WE.Maerz / F_Pn_Gerät.Maerz, F_Pn_Wochenende.Maerz)
                                t_w_Pn_day.April = Math.Min(.Q_w_outg_WE.April / F_Pn_Gerät.April, F_Pn_Wochenende.April)
                                t_w_Pn_day.Mai = Math.Min(.Q_w_outg_WE.Mai / F_Pn_Gerät.Mai, F_Pn_Wochenende.Mai)
                                t_w_Pn_day.Juni = Math.Min(.Q_w_outg_WE.Juni / F_Pn_Gerät.Juni, F_Pn_Wochenende.Juni)
                                t_w_Pn_day.Juli = Math.Min(.Q_w_outg_WE.Juli / F_Pn_Gerät.Juli, F_Pn_Wochenende.Juli)
                                t_w_Pn_day.August = Math.Min(.Q_w_outg_WE.August / F_Pn_Gerät.August, F_Pn_Wochenende.August)
                                t_w_Pn_day.September = Math.Min(.Q_w_outg_WE.September / F_Pn_Gerät.September, F_Pn_Wochenende.September)
                                t_w_Pn_day.Oktober = Math.Min(.Q_w_outg_WE.Oktober / F_Pn_Gerät.Oktober, F_Pn_Wochenende.Oktober)
                                t_w_Pn_day.November = Math.Min(.Q_w_outg_WE.November / F_Pn_Gerät.November, F_Pn_Wochenende.November)
                                t_w_Pn_day.Dezember = Math.Min(.Q_w_outg_WE.Dezember / F_Pn_Gerät.Dezember, F_Pn_Wochenende.Dezember)
                                ' The weekend running hours of type 128 are stored here.
                                .t_w_Pn_day_WE = t_w_Pn_day

                        End Select

                        ' Final energy per month. Equal to demand / COP_Monat for months below the
                        ' cap.
                        Q_w_f_BW.Januar = F_Pn_Gerät.Januar * t_w_Pn_day.Januar / COP_Monat.Januar
                        ' For example, an uncapped month with an output of 4.0, 250 hours and a
                        ' COP of 4.0 gives 250. This is the same as a demand of 1000 / 4.0.
                        Q_w_f_BW.Februar = F_Pn_Gerät.Februar * t_w_Pn_day.Februar / COP_Monat.Februar
                        Q_w_f_BW.Maerz = F_Pn_Gerät.Maerz * t_w_Pn_day.Maerz / COP_Monat.Maerz
                        Q_w_f_BW.April = F_Pn_Gerät.April * t_w_Pn_day.April / COP_Monat.April
                        Q_w_f_BW.Mai = F_Pn_Gerät.Mai * t_w_Pn_day.Mai / COP_Monat.Mai
                        Q_w_f_BW.Juni = F_Pn_Gerät.Juni * t_w_Pn_day.Juni / COP_Monat.Juni
                        Q_w_f_BW.Juli = F_Pn_Gerät.Juli * t_w_Pn_day.Juli / COP_Monat.Juli
                        Q_w_f_BW.August = F_Pn_Gerät.August * t_w_Pn_day.August / COP_Monat.August
                        Q_w_f_BW.September = F_Pn_Gerät.September * t_w_Pn_day.September / COP_Monat.September
                        Q_w_f_BW.Oktober = F_Pn_Gerät.Oktober * t_w_Pn_day.Oktober / COP_Monat.Oktober
                        Q_w_f_BW.November = F_Pn_Gerät.November * t_w_Pn_day.November / COP_Monat.November
                        ' After Dezember the final energy of type 128 is complete.
                        Q_w_f_BW.Dezember = F_Pn_Gerät.Dezember * t_w_Pn_day.Dezember / COP_Monat.Dezember

                        '//Hilfsgröße 
                        F_Pn_Gerätliefertemp = 40

                        '//Hilfsgröße 
                        Q_N = .Q_N / 3.45

                        '//Hilfsgröße 
                        F_Pn_Wärmeserv = 0.3

                        '//Hilfsgröße 
                        t_h_on_Gerät_pro_Tag = F_Pn_Gerätliefertemp * Q_N / (F_Pn_Wärmeserv * 3.6)

                        '//Berechnung hilfsenergiebedarf
                        Q_w_aux_pro_Tag = 0

                        '//EnergiesummeHilfswesen
                        Q_w_g_aux.Januar = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.Januar + Q_w_aux_pro_Tag * t_w_Pn_day.Januar) * 0.001, 0)
                        ' Same auxiliary formula as types 126 and 127, with the local Q_N = .Q_N /
                        ' 3.45 and a factor of 0.001 on the product.
                        Q_w_g_aux.Februar = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.Februar + Q_w_aux_pro_Tag * t_w_Pn_day.Februar) * 0.001, 0)
                        ' For example, a .Q_N of 8 gives a t_h_on_Gerät_pro_Tag of about 85.88.
                        ' With 250 hours the month gets about 21.47.
                        Q_w_g_aux.Maerz = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.Maerz + Q_w_aux_pro_Tag * t_w_Pn_day.Maerz) * 0.001, 0)
                        Q_w_g_aux.April = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.April + Q_w_aux_pro_Tag * t_w_Pn_day.April) * 0.001, 0)
                        Q_w_g_aux.Mai = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.Mai + Q_w_aux_pro_Tag * t_w_Pn_day.Mai) * 0.001, 0)
                        Q_w_g_aux.Juni = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.Juni + Q_w_aux_pro_Tag * t_w_Pn_day.Juni) * 0.001, 0)
                        Q_w_g_aux.Juli = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.Juli + Q_w_aux_pro_Tag * t_w_Pn_day.Juli) * 0.001, 0)
                        Q_w_g_aux.August = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.August + Q_w_aux_pro_Tag * t_w_Pn_day.August) * 0.001, 0)
                        Q_w_g_aux.September = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.September + Q_w_aux_pro_Tag * t_w_Pn_day.September) * 0.001, 0)
                        Q_w_g_aux.Oktober = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.Oktober + Q_w_aux_pro_Tag * t_w_Pn_day.Oktober) * 0.001, 0)
                        Q_w_g_aux.November = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.November + Q_w_aux_pro_Tag * t_w_Pn_day.November) * 0.001, 0)
                        ' Dezember completes the auxiliary series of type 128.
                        Q_w_g_aux.Dezember = Math.Max((t_h_on_Gerät_pro_Tag * t_w_Pn_day.Dezember + Q_w_aux_pro_Tag * t_w_Pn_day.Dezember) * 0.001, 0)


                        ' Stores the type 128 results for the current Nutzung only.
                        Select Case Nutzung

                            ' The Nutz branch writes the Normal results of type 128.
                            Case VarNutzung.Nutz

                                ' Resets the heat and loss fields of the Normal run via
                                ' Nullnummer(0).
                                .Q_w_g_Normal = Nullnummer(0)
                                ' The loss field is reset, and the auxiliary months follow from
                                ' the local series.
                                .Q_w_g_l_Normal = Nullnummer(0)
                                .Q_w_g_aux_Normal.Januar = Q_w_g_aux.Januar
                                .Q_w_g_aux_Normal.Februar = Q_w_g_aux.Februar
                                .Q_w_g_aux_Normal.Maerz = Q_w_g_aux.Maerz
                                .Q_w_g_aux_Normal.April = Q_w_g_aux.April
                                .Q_w_g_aux_Normal.Mai = Q_w_g_aux.Mai
                                .Q_w_g_aux_Normal.Juni = Q_w_g_aux.Juni
                                .Q_w_g_aux_Normal.Juli = Q_w_g_aux.Juli
                                .Q_w_g_aux_Normal.August = Q_w_g_aux.August
                                .Q_w_g_aux_Normal.September = Q_w_g_aux.September
                                .Q_w_g_aux_Normal.Oktober = Q_w_g_aux.Oktober
                                .Q_w_g_aux_Normal.November = Q_w_g_aux.November
                                ' After Dezember the Normal auxiliary energy of type 128 is
                                ' complete.
                                .Q_w_g_aux_Normal.Dezember = Q_w_g_aux.Dezember


                                'In Normal-Zone Einsetzen
                                .Q_w_f_BW_Normal.Januar = Q_w_f_BW.Januar
                                ' The final energy months are copied after the auxiliary months.
                                .Q_w_f_BW_Normal.Februar = Q_w_f_BW.Februar
                                .Q_w_f_BW_Normal.Maerz = Q_w_f_BW.Maerz
                                .Q_w_f_BW_Normal.April = Q_w_f_BW.April
                                .Q_w_f_BW_Normal.Mai = Q_w_f_BW.Mai
                                .Q_w_f_BW_Normal.Juni = Q_w_f_BW.Juni
                                .Q_w_f_BW_Normal.Juli = Q_w_f_BW.Juli
                                .Q_w_f_BW_Normal.August = Q_w_f_BW.August
                                .Q_w_f_BW_Normal.September = Q_w_f_BW.September
                                .Q_w_f_BW_Normal.Oktober = Q_w_f_BW.Oktober
                                .Q_w_f_BW_Normal.November = Q_w_f_BW.November
                                .Q_w_f_BW_Normal.Dezember = Q_w_f_BW.Dezember

                                ' The annual Normal total is built after all monthly values are
                                ' assigned.
                                .Q_w_f_BW_Normal.Jahr = Jahressumme(.Q_w_f_BW_Normal)

                            ' The WE branch writes the weekend results of type 128.
                            Case VarNutzung.WE

                                'In WE-Zone Einsetzen
                                .Q_w_g_WE = Nullnummer(0)
                                ' Only the weekend heat and loss fields are reset. The Normal
                                ' fields stay as they were.
                                .Q_w_g_l_WE = Nullnummer(0)
                                ' Copies the weekend auxiliary energy month by month.
                                .Q_w_g_aux_WE.Januar = Q_w_g_aux.Januar
                                .Q_w_g_aux_WE.Februar = Q_w_g_aux.Februar
                                .Q_w_g_aux_WE.Maerz = Q_w_g_aux.Maerz
                                .Q_w_g_aux_WE.April = Q_w_g_aux.April
                                .Q_w_g_aux_WE.Mai = Q_w_g_aux.Mai
                                .Q_w_g_aux_WE.Juni = Q_w_g_aux.Juni
                                .Q_w_g_aux_WE.Juli = Q_w_g_aux.Juli
                                .Q_w_g_aux_WE.August = Q_w_g_aux.August
                                .Q_w_g_aux_WE.September = Q_w_g_aux.September
                                .Q_w_g_aux_WE.Oktober = Q_w_g_aux.Oktober
                                .Q_w_g_aux_WE.November = Q_w_g_aux.November
                                ' After Dezember the weekend auxiliary energy of type 128 is
                                ' complete.
                                .Q_w_g_aux_WE.Dezember = Q_w_g_aux.Dezember

                                ' The weekend final energy is copied from the local series of this
                                ' run.
                                .Q_w_f_BW_WE.Januar = Q_w_f_BW.Januar
                                .Q_w_f_BW_WE.Februar = Q_w_f_BW.Februar
                                .Q_w_f_BW_WE.Maerz = Q_w_f_BW.Maerz
                                .Q_w_f_BW_WE.April = Q_w_f_BW.April
                                .Q_w_f_BW_WE.Mai = Q_w_f_BW.Mai
                                .Q_w_f_BW_WE.Juni = Q_w_f_BW.Juni
                                .Q_w_f_BW_WE.Juli = Q_w_f_BW.Juli
                                .Q_w_f_BW_WE.August = Q_w_f_BW.August
                                .Q_w_f_BW_WE.September = Q_w_f_BW.September
                                .Q_w_f_BW_WE.Oktober = Q_w_f_BW.Oktober
                                .Q_w_f_BW_WE.November = Q_w_f_BW.November
                                .Q_w_f_BW_WE.Dezember = Q_w_f_BW.Dezember

                                ' The annual weekend total is built last.
                                .Q_w_f_BW_WE.Jahr = Jahressumme(.Q_w_f_BW_WE)

                        End Select

                    Case 129

                    Case 130

                End Select

            End With

        Catch ex As Exception
            ' An exception shows a message box and the sub then returns normally, without
            ' rethrowing. Fields written before the failure keep their new values, such as the
            ' already reduced Q_w_outg months.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

#End Region


End Class
