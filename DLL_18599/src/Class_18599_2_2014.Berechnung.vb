' Runs the whole zone calculation by writing results into the fields of the shared DLL_Zone object
' in one fixed sequence. The sequence is envelope area and U-value averages, then the balance
' temperatures and the split of the year into normal-use and weekend shares, then sink and source
' sums for the Klima, heating and cooling balances, and finally times, operating days and
' operating hours. Most later steps read fields written by earlier ones, so reordering assignments
' changes results. Konditonierung selects the balances: 1 and 3 fill the heating blocks, and 2 and
' 3 fill the Klima and cooling blocks. Skipped balances have their results set with Nullnummer(0),
' so the closing time and day calculations always have inputs. Option Strict Off lets the file
' rely on implicit conversions between numeric types.
Option Strict Off
Option Explicit On


Partial Public Class Class_18599_2_2014


    ''' <summary>
    ''' Takes no arguments and returns nothing; inputs and outputs are members of DLL_Zone or
    ''' class-level values such as DLL_Wohnbau and DLL_Anzahl_Durchlauf, so fields read directly
    ''' here (usage profile, Konditonierung, Wochenendnutzung, the Berechnung_Aktiv_* flags and
    ''' _WE_Wert values) must hold their values before the call.
    ''' </summary>
    Sub Berechnung()
        ' Every leading-dot member below resolves to DLL_Zone, which the With block evaluates once
        ' at its start, so all writes go to that one object for the whole run.
        With DLL_Zone


            'Berechnung Zone

            .Umfassungsflaeche = Berechnung_Umfassungsflaeche()
            ' Fensterflaechenanteil takes no arguments, so whatever it needs comes from state its
            ' helper reads itself; it does not receive the Umfassungsflaeche assigned just above.
            .Fensterflaechenanteil = Berechnung_Fensterflaechenanteil()

            ' HT_vorh is derived from the gross volume and the envelope area assigned just above;
            ' if the Umfassungsflaeche line were moved below this one, the previous value of that
            ' field would be passed in.
            .HT_vorh = Berechnung_HT_vorh(.Bruttovolumen, .Umfassungsflaeche)

            ' The U-value averages come in opaque/transparent pairs for the _vorh, _zul and
            ' _Flaeche fields, each from a parameterless helper, so none of them receives the
            ' values assigned above as arguments.
            .U_Durchschnitt_Opake_vorh = Berechnung_U_Durchschnitt_Opake_vorh()

            .U_Durchschnitt_Transparent_vorh = Berechnung_U_Durchschnitt_Transparent_vorh()


            .U_Durchschnitt_Opake_zul = Berechnung_U_Durchschnitt_Opake_zul()

            .U_Durchschnitt_Transparent_zul = Berechnung_U_Durchschnitt_Transparent_zul()

            .U_Durchschnitt_Opake_Flaeche = Berechnung_U_Durchschnitt_Opake_Flaeche()

            .U_Durchschnitt_Transparent_Flaeche = Berechnung_U_Durchschnitt_Transparent_Flaeche()

            ' The same helper is called with 100, 70 and 55, and each result goes to the BEG field
            ' carrying that number; for example the call with 70 fills
            ' U_Durchschnitt_BEG_70_Opake_zul. Adding a level means adding both a field and a call
            ' with its number.
            .U_Durchschnitt_BEG_100_Opake_zul = Berechnung_U_Durchschnitt_KfW_Opake_zul(100)
            .U_Durchschnitt_BEG_70_Opake_zul = Berechnung_U_Durchschnitt_KfW_Opake_zul(70)
            .U_Durchschnitt_BEG_55_Opake_zul = Berechnung_U_Durchschnitt_KfW_Opake_zul(55)

            ' Mirrors the opaque triple with the transparent helper, mapping the same 100, 70 and
            ' 55 arguments to the matching BEG fields.
            .U_Durchschnitt_BEG_100_Transparent_zul = Berechnung_U_Durchschnitt_KfW_Transparent_zul(100)
            .U_Durchschnitt_BEG_70_Transparent_zul = Berechnung_U_Durchschnitt_KfW_Transparent_zul(70)
            .U_Durchschnitt_BEG_55_Transparent_zul = Berechnung_U_Durchschnitt_KfW_Transparent_zul(55)


            ' Berechnung_Bilanzinnentemperatur is selected by an integer index. Index 4 feeds the
            ' Klima balance and 5 the separate maximum-heating-load block. Indices 0 to 3 give the
            ' heating and cooling temperatures for normal and weekend days. All six must be set
            ' here, before the Select Case blocks pass them into the sink and source helpers.
            .Bilanzinnentemperatur_Klima = Berechnung_Bilanzinnentemperatur(4)
            .Bilanzinnentemperatur_Heiz = Berechnung_Bilanzinnentemperatur(5)

            .Bilanzinnentemperatur_Heiz_Normal = Berechnung_Bilanzinnentemperatur(0)
            .Bilanzinnentemperatur_Heiz_WE = Berechnung_Bilanzinnentemperatur(1)
            .Bilanzinnentemperatur_Kuehl_Normal = Berechnung_Bilanzinnentemperatur(2)
            .Bilanzinnentemperatur_Kuehl_WE = Berechnung_Bilanzinnentemperatur(3)


            ' The normal-use share of the year is its usage days divided by 365; for example 250
            ' usage days give 250 / 365 ≈ 0.685. Each Normal/WE pair of partial results below
            ' receives one of the two shares.
            .Bilanzanteil_Normal = .Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365.0F
            ' The weekend share is the remainder, ≈ 0.315 in that example, so the two shares add
            ' up to 1. A profile with 365 usage days therefore passes 0 as the WE share to every
            ' weekend call.
            .Bilanzanteil_WE = 1.0F - .Bilanzanteil_Normal

            ' First balance, run for Konditonierung 2 and 3: a single Klima balance at
            ' Bilanzinnentemperatur_Klima for normal usage only, with no Normal/WE share. Its only
            ' result used later in this method is the maximum cooling load Q_c_max.
            Select Case .Konditonierung
                Case 2, 3

                    ' The sink side fills the Q_T parts e, u, z and s, the Q_V parts inf and win,
                    ' and the Q_L_sink parts fac and goods. Q_T_z and the two Q_L_sink parts are
                    ' computed without a temperature argument.
                    .Q_sink_Klima.Q_T.Q_T_e = Berechnung_Sink_Klima_Q_T_e(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                    .Q_sink_Klima.Q_T.Q_T_u = Berechnung_Sink_Klima_Q_T_u(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                    .Q_sink_Klima.Q_T.Q_T_z = Berechnung_Sink_Klima_Q_T_z(VarNutzung.Nutz)
                    .Q_sink_Klima.Q_T.Q_T_s = Berechnung_Sink_Klima_Q_T_s(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                    .Q_sink_Klima.Q_V.Q_V_inf = Berechnung_Sink_Klima_Q_V_inf(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                    .Q_sink_Klima.Q_V.Q_V_win = Berechnung_Sink_Klima_Q_V_win(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                    .Q_sink_Klima.Q_L_sink.Q_L_fac = Berechnung_Sink_Klima_Q_I_sink_fac(VarNutzung.Nutz)
                    .Q_sink_Klima.Q_L_sink.Q_L_goods = Berechnung_Sink_Klima_Q_I_sink_goods(VarNutzung.Nutz)

                    ' The source side adds a Q_S group (tr, op, ti) that the Klima sink side
                    ' lacks, and its Q_L_source group has four parts. Unlike on the sink side,
                    ' Q_T_z here does receive the Klima temperature.
                    .Q_source_Klima.Q_S.Q_S_tr = Berechnung_Source_Klima_Q_S_tr(VarNutzung.Nutz)
                    .Q_source_Klima.Q_S.Q_S_op = Berechnung_Source_Klima_Q_S_op(VarNutzung.Nutz)
                    .Q_source_Klima.Q_S.Q_S_ti = Berechnung_Source_Klima_Q_S_ti(VarNutzung.Nutz)
                    .Q_source_Klima.Q_T.Q_T_e = Berechnung_Source_Klima_Q_T_e(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                    .Q_source_Klima.Q_T.Q_T_u = Berechnung_Source_Klima_Q_T_u(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                    .Q_source_Klima.Q_T.Q_T_z = Berechnung_Source_Klima_Q_T_z(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                    .Q_source_Klima.Q_T.Q_T_s = Berechnung_Source_Klima_Q_T_s(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                    .Q_source_Klima.Q_V.Q_V_inf = Berechnung_Source_Klima_Q_V_inf(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                    .Q_source_Klima.Q_V.Q_V_win = Berechnung_Source_Klima_Q_V_win(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                    .Q_source_Klima.Q_L_source.Q_L_p = Berechnung_Source_Klima_Q_L_source_p(VarNutzung.Nutz)
                    .Q_source_Klima.Q_L_source.Q_L_L = Berechnung_Source_Klima_Q_L_source_L(VarNutzung.Nutz)
                    .Q_source_Klima.Q_L_source.Q_L_fac = Berechnung_Source_Klima_Q_L_source_fac(VarNutzung.Nutz)
                    .Q_source_Klima.Q_L_source.Q_L_goods = Berechnung_Source_Klima_Q_L_source_goods(VarNutzung.Nutz)

                    ' Totals are formed bottom-up: each group's Value is the Addition of its
                    ' parts, then the overall Value is the Addition of the group Values, so every
                    ' part must be assigned before its group line runs.
                    .Q_sink_Klima.Q_T.Value = Addition(.Q_sink_Klima.Q_T.Q_T_e, .Q_sink_Klima.Q_T.Q_T_u, .Q_sink_Klima.Q_T.Q_T_z, .Q_sink_Klima.Q_T.Q_T_s)
                    .Q_sink_Klima.Q_V.Value = Addition(.Q_sink_Klima.Q_V.Q_V_inf, .Q_sink_Klima.Q_V.Q_V_win)
                    .Q_sink_Klima.Q_L_sink.Value = Addition(.Q_sink_Klima.Q_L_sink.Q_L_fac, .Q_sink_Klima.Q_L_sink.Q_L_goods)
                    .Q_sink_Klima.Value = Addition(.Q_sink_Klima.Q_T.Value, .Q_sink_Klima.Q_V.Value, .Q_sink_Klima.Q_L_sink.Value)

                    ' The source total has four groups (Q_S, Q_T, Q_V, Q_L_source) against three
                    ' on the sink side.
                    .Q_source_Klima.Q_S.Value = Addition(.Q_source_Klima.Q_S.Q_S_op, .Q_source_Klima.Q_S.Q_S_tr, .Q_source_Klima.Q_S.Q_S_ti)

                    .Q_source_Klima.Q_T.Value = Addition(.Q_source_Klima.Q_T.Q_T_e, .Q_source_Klima.Q_T.Q_T_u, .Q_source_Klima.Q_T.Q_T_z, .Q_source_Klima.Q_T.Q_T_s)
                    .Q_source_Klima.Q_V.Value = Addition(.Q_source_Klima.Q_V.Q_V_inf, .Q_source_Klima.Q_V.Q_V_win)
                    .Q_source_Klima.Q_L_source.Value = Addition(.Q_source_Klima.Q_L_source.Q_L_p, .Q_source_Klima.Q_L_source.Q_L_L, .Q_source_Klima.Q_L_source.Q_L_fac, .Q_source_Klima.Q_L_source.Q_L_goods)

                    .Q_source_Klima.Value = Addition(.Q_source_Klima.Q_S.Value, .Q_source_Klima.Q_T.Value, .Q_source_Klima.Q_V.Value, .Q_source_Klima.Q_L_source.Value)


                    ' Q_V_mech is assigned after the sink totals were formed, so it is not part of
                    ' Q_sink_Klima.Q_V.Value or Q_sink_Klima.Value. It reaches
                    ' Berechnung_Maximale_Kuehlleistung only as the separate fourth argument, and
                    ' adding it to the Q_V sum as well would put it into two arguments of that
                    ' call.
                    .Q_sink_Klima.Q_V.Q_V_mech = Berechnung_Sink_Klima_Q_V_mech(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)


                    '----------------------------
                    'Heizen und Kuehlen

                    .Q_c_max = Berechnung_Maximale_Kuehlleistung(VarNutzung.Nutz, .Q_sink_Klima.Value, .Q_source_Klima.Value, .Q_sink_Klima.Q_V.Q_V_mech)
                ' Zones without the Klima balance still get a Q_c_max value, because
                ' Kuehlzeit_Normal and Kuehlzeit_WE at the end read it for every Konditonierung.
                Case Else
                    .Q_c_max = Nullnummer(0)

            End Select

            ' Second balance, run for Konditonierung 1 and 3: the heating demand, computed once
            ' for normal-use days and once for weekend days. Normal calls use VarNutzung.Nutz,
            ' Bilanzanteil_Normal and the Heiz_Normal temperature, while WE calls use
            ' VarNutzung.WE, Bilanzanteil_WE and the Heiz_WE temperature. Every line pair follows
            ' this pattern, so keep both members of a pair in step when changing one.
            Select Case .Konditonierung

                Case 1, 3

                    .Q_sink_Normal.Q_T.Q_T_e = Berechnung_Sink_Q_T_e(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                    .Q_sink_WE.Q_T.Q_T_e = Berechnung_Sink_Q_T_e(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE)

                    .Q_sink_Normal.Q_T.Q_T_u = Berechnung_Sink_Q_T_u(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                    .Q_sink_WE.Q_T.Q_T_u = Berechnung_Sink_Q_T_u(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE)

                    ' Q_T_z, and further down Q_V_z, Q_L_fac, Q_L_goods and Q_S_op, receive only
                    ' the usage type and share, no balance temperature.
                    .Q_sink_Normal.Q_T.Q_T_z = Berechnung_Sink_Q_T_z(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_sink_WE.Q_T.Q_T_z = Berechnung_Sink_Q_T_z(VarNutzung.WE, .Bilanzanteil_WE)


                    .Q_sink_Normal.Q_T.Q_T_s = Berechnung_Sink_Q_T_s(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                    .Q_sink_WE.Q_T.Q_T_s = Berechnung_Sink_Q_T_s(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE)


                    .Q_sink_Normal.Q_V.Q_V_inf = Berechnung_Sink_Q_V_inf(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                    .Q_sink_WE.Q_V.Q_V_inf = Berechnung_Sink_Q_V_inf(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE)


                    .Q_sink_Normal.Q_V.Q_V_win = Berechnung_Sink_Q_V_win(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                    .Q_sink_WE.Q_V.Q_V_win = Berechnung_Sink_Q_V_win(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE)


                    .Q_sink_Normal.Q_V.Q_V_mech = Berechnung_Sink_Q_V_mech(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                    .Q_sink_WE.Q_V.Q_V_mech = Berechnung_Sink_Q_V_mech(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE)


                    .Q_sink_Normal.Q_V.Q_V_z = Berechnung_Sink_Q_V_z(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_sink_WE.Q_V.Q_V_z = Berechnung_Sink_Q_V_z(VarNutzung.WE, .Bilanzanteil_WE)


                    ' Q_L_c here and Q_L_h on the source side are the only calls in this block
                    ' that also receive DLL_Anzahl_Durchlauf.
                    .Q_sink_Normal.Q_L_sink.Q_L_c = Berechnung_Sink_Q_I_sink_c(VarNutzung.Nutz, .Bilanzanteil_Normal, DLL_Anzahl_Durchlauf)
                    .Q_sink_WE.Q_L_sink.Q_L_c = Berechnung_Sink_Q_I_sink_c(VarNutzung.WE, .Bilanzanteil_WE, DLL_Anzahl_Durchlauf)
                    .Q_sink_Normal.Q_L_sink.Q_L_fac = Berechnung_Sink_Q_I_sink_fac(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_sink_WE.Q_L_sink.Q_L_fac = Berechnung_Sink_Q_I_sink_fac(VarNutzung.WE, .Bilanzanteil_WE)
                    .Q_sink_Normal.Q_L_sink.Q_L_goods = Berechnung_Sink_Q_I_sink_goods(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_sink_WE.Q_L_sink.Q_L_goods = Berechnung_Sink_Q_I_sink_goods(VarNutzung.WE, .Bilanzanteil_WE)


                    .Q_sink_Normal.Q_S.Q_S_op = Berechnung_Sink_Q_S_op(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_sink_WE.Q_S.Q_S_op = Berechnung_Sink_Q_S_op(VarNutzung.WE, .Bilanzanteil_WE)

                    ' Q_C is non-zero only when Wochenendnutzung is set, and then only on the
                    ' Normal side. That value is computed for normal usage but with the weekend
                    ' heating temperature. The WE side, and both sides without weekend use, get
                    ' Nullnummer(0); the value enters the sink totals below.
                    If .Wochenendnutzung Then
                        .Q_sink_Normal.Q_C_sink.Q_C = Berechnung_Sink_Q_C_sink(VarNutzung.Nutz, .Bilanzinnentemperatur_Heiz_WE)
                        .Q_sink_WE.Q_C_sink.Q_C = Nullnummer(0)
                    Else
                        .Q_sink_Normal.Q_C_sink.Q_C = Nullnummer(0)
                        .Q_sink_WE.Q_C_sink.Q_C = Nullnummer(0)
                    End If


                    ' The Q_S, Q_T and Q_V source parts are computed for every building type.
                    ' Q_V_mech is the only source part that takes both the heating and the cooling
                    ' temperature of its day type.
                    .Q_source_Normal.Q_S.Q_S_tr = Berechnung_Source_Q_S_tr(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_source_WE.Q_S.Q_S_tr = Berechnung_Source_Q_S_tr(VarNutzung.WE, .Bilanzanteil_WE)
                    .Q_source_Normal.Q_S.Q_S_op = Berechnung_Source_Q_S_op(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_source_WE.Q_S.Q_S_op = Berechnung_Source_Q_S_op(VarNutzung.WE, .Bilanzanteil_WE)
                    .Q_source_Normal.Q_S.Q_S_ti = Berechnung_Source_Q_S_ti(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_source_WE.Q_S.Q_S_ti = Berechnung_Source_Q_S_ti(VarNutzung.WE, .Bilanzanteil_WE)


                    .Q_source_Normal.Q_T.Q_T_e = Berechnung_Source_Q_T_e(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                    .Q_source_WE.Q_T.Q_T_e = Berechnung_Source_Q_T_e(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE)
                    .Q_source_Normal.Q_T.Q_T_u = Berechnung_Source_Q_T_u(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                    .Q_source_WE.Q_T.Q_T_u = Berechnung_Source_Q_T_u(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE)
                    .Q_source_Normal.Q_T.Q_T_z = Berechnung_Source_Q_T_z(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                    .Q_source_WE.Q_T.Q_T_z = Berechnung_Source_Q_T_z(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE)
                    .Q_source_Normal.Q_T.Q_T_s = Berechnung_Source_Q_T_s(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                    .Q_source_WE.Q_T.Q_T_s = Berechnung_Source_Q_T_s(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE)
                    .Q_source_Normal.Q_V.Q_V_inf = Berechnung_Source_Q_V_inf(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                    .Q_source_WE.Q_V.Q_V_inf = Berechnung_Source_Q_V_inf(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE)
                    .Q_source_Normal.Q_V.Q_V_win = Berechnung_Source_Q_V_win(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                    .Q_source_WE.Q_V.Q_V_win = Berechnung_Source_Q_V_win(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE)
                    .Q_source_Normal.Q_V.Q_V_mech = Berechnung_Source_Q_V_mech(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                    .Q_source_WE.Q_V.Q_V_mech = Berechnung_Source_Q_V_mech(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE, .Bilanzinnentemperatur_Kuehl_WE)
                    .Q_source_Normal.Q_V.Q_V_z = Berechnung_Source_Q_V_z(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_source_WE.Q_V.Q_V_z = Berechnung_Source_Q_V_z(VarNutzung.WE, .Bilanzanteil_WE)

                    ' When DLL_Wohnbau is False, the p, L, fac and goods parts are set, each with
                    ' its Berechnung_Aktiv_* flag. Normal calls pass a fixed 100 where WE calls
                    ' pass the matching _WE_Wert field. Parts not set in a run keep whatever their
                    ' fields already hold.
                    If Not DLL_Wohnbau Then .Q_source_Normal.Q_L_source.Q_L_p = Berechnung_Source_Q_L_source_p(VarNutzung.Nutz, .Bilanzanteil_Normal, .Berechnung_Aktiv_Personen_Normal, 100)
                    If Not DLL_Wohnbau Then .Q_source_WE.Q_L_source.Q_L_p = Berechnung_Source_Q_L_source_p(VarNutzung.WE, .Bilanzanteil_WE, .Berechnung_Aktiv_Personen_WE, .Berechnung_Aktiv_Personen_WE_Wert)

                    ' The normal-day Q_L_L call always receives True; the weekend call passes
                    ' Beleuchtung_WE_eingeschaltet instead.
                    If Not DLL_Wohnbau Then .Q_source_Normal.Q_L_source.Q_L_L = Berechnung_Source_Q_L_source_L(VarNutzung.Nutz, .Bilanzanteil_Normal, True)
                    If Not DLL_Wohnbau Then .Q_source_WE.Q_L_source.Q_L_L = Berechnung_Source_Q_L_source_L(VarNutzung.WE, .Bilanzanteil_WE, .Beleuchtung_WE_eingeschaltet)

                    If Not DLL_Wohnbau Then .Q_source_Normal.Q_L_source.Q_L_fac = Berechnung_Source_Q_L_source_fac(VarNutzung.Nutz, .Bilanzanteil_Normal, .Berechnung_Aktiv_Geraete_Normal, 100)
                    If Not DLL_Wohnbau Then .Q_source_WE.Q_L_source.Q_L_fac = Berechnung_Source_Q_L_source_fac(VarNutzung.WE, .Bilanzanteil_WE, .Berechnung_Aktiv_Geraete_WE, .Berechnung_Aktiv_Geraete_WE_Wert)

                    If Not DLL_Wohnbau Then .Q_source_Normal.Q_L_source.Q_L_goods = Berechnung_Source_Q_L_source_goods(VarNutzung.Nutz, .Bilanzanteil_Normal, .Berechnung_Aktiv_Stofftransport_Normal, 100)
                    If Not DLL_Wohnbau Then .Q_source_WE.Q_L_source.Q_L_goods = Berechnung_Source_Q_L_source_goods(VarNutzung.WE, .Bilanzanteil_WE, .Berechnung_Aktiv_Stofftransport_WE, .Berechnung_Aktiv_Stofftransport_WE_Wert)
                    ' When DLL_Wohnbau is True, Q_L_WB replaces the four parts above for both day
                    ' types.
                    If DLL_Wohnbau Then .Q_source_Normal.Q_L_source.Q_L_WB = Berechnung_Source_Q_L_source_WB(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    If DLL_Wohnbau Then .Q_source_WE.Q_L_source.Q_L_WB = Berechnung_Source_Q_L_source_WB(VarNutzung.WE, .Bilanzanteil_WE)
                    ' Q_L_h is set whatever DLL_Wohnbau holds; it is the only Q_L_source part
                    ' assigned unconditionally in this block.
                    .Q_source_Normal.Q_L_source.Q_L_h = Berechnung_Source_Q_L_source_h(VarNutzung.Nutz, .Bilanzanteil_Normal, DLL_Anzahl_Durchlauf)
                    .Q_source_WE.Q_L_source.Q_L_h = Berechnung_Source_Q_L_source_h(VarNutzung.WE, .Bilanzanteil_WE, DLL_Anzahl_Durchlauf)

                    ' The sums follow the Klima block, but Q_V has four parts (inf, win, mech, z)
                    ' and Q_L_sink three. Q_S and Q_C_sink on the sink side have a single part
                    ' each, so their Value is a plain copy.
                    .Q_sink_Normal.Q_T.Value = Addition(.Q_sink_Normal.Q_T.Q_T_e, .Q_sink_Normal.Q_T.Q_T_u, .Q_sink_Normal.Q_T.Q_T_z, .Q_sink_Normal.Q_T.Q_T_s)
                    .Q_sink_WE.Q_T.Value = Addition(.Q_sink_WE.Q_T.Q_T_e, .Q_sink_WE.Q_T.Q_T_u, .Q_sink_WE.Q_T.Q_T_z, .Q_sink_WE.Q_T.Q_T_s)

                    .Q_sink_Normal.Q_V.Value = Addition(.Q_sink_Normal.Q_V.Q_V_inf, .Q_sink_Normal.Q_V.Q_V_win, .Q_sink_Normal.Q_V.Q_V_mech, .Q_sink_Normal.Q_V.Q_V_z)
                    .Q_sink_WE.Q_V.Value = Addition(.Q_sink_WE.Q_V.Q_V_inf, .Q_sink_WE.Q_V.Q_V_win, .Q_sink_WE.Q_V.Q_V_mech, .Q_sink_WE.Q_V.Q_V_z)
                    .Q_sink_Normal.Q_L_sink.Value = Addition(.Q_sink_Normal.Q_L_sink.Q_L_c, .Q_sink_Normal.Q_L_sink.Q_L_fac, .Q_sink_Normal.Q_L_sink.Q_L_goods)
                    .Q_sink_WE.Q_L_sink.Value = Addition(.Q_sink_WE.Q_L_sink.Q_L_c, .Q_sink_WE.Q_L_sink.Q_L_fac, .Q_sink_WE.Q_L_sink.Q_L_goods)
                    .Q_sink_Normal.Q_S.Value = .Q_sink_Normal.Q_S.Q_S_op
                    .Q_sink_WE.Q_S.Value = .Q_sink_WE.Q_S.Q_S_op

                    .Q_sink_Normal.Q_C_sink.Value = .Q_sink_Normal.Q_C_sink.Q_C
                    .Q_sink_WE.Q_C_sink.Value = .Q_sink_WE.Q_C_sink.Q_C

                    ' The sink total adds five terms and passes Q_C_sink.Q_C directly, which
                    ' equals the Q_C_sink.Value copied just above.
                    .Q_sink_Normal.Value = Addition(.Q_sink_Normal.Q_T.Value, .Q_sink_Normal.Q_V.Value, .Q_sink_Normal.Q_L_sink.Value, .Q_sink_Normal.Q_S.Value, .Q_sink_Normal.Q_C_sink.Q_C)
                    .Q_sink_WE.Value = Addition(.Q_sink_WE.Q_T.Value, .Q_sink_WE.Q_V.Value, .Q_sink_WE.Q_L_sink.Value, .Q_sink_WE.Q_S.Value, .Q_sink_WE.Q_C_sink.Q_C)

                    .Q_source_Normal.Q_S.Value = Addition(.Q_source_Normal.Q_S.Q_S_op, .Q_source_Normal.Q_S.Q_S_tr, .Q_source_Normal.Q_S.Q_S_ti)
                    .Q_source_WE.Q_S.Value = Addition(.Q_source_WE.Q_S.Q_S_op, .Q_source_WE.Q_S.Q_S_tr, .Q_source_WE.Q_S.Q_S_ti)

                    .Q_source_Normal.Q_T.Value = Addition(.Q_source_Normal.Q_T.Q_T_e, .Q_source_Normal.Q_T.Q_T_u, .Q_source_Normal.Q_T.Q_T_z, .Q_source_Normal.Q_T.Q_T_s)
                    .Q_source_WE.Q_T.Value = Addition(.Q_source_WE.Q_T.Q_T_e, .Q_source_WE.Q_T.Q_T_u, .Q_source_WE.Q_T.Q_T_z, .Q_source_WE.Q_T.Q_T_s)

                    .Q_source_Normal.Q_V.Value = Addition(.Q_source_Normal.Q_V.Q_V_inf, .Q_source_Normal.Q_V.Q_V_win, .Q_source_Normal.Q_V.Q_V_mech, .Q_source_Normal.Q_V.Q_V_z)
                    .Q_source_WE.Q_V.Value = Addition(.Q_source_WE.Q_V.Q_V_inf, .Q_source_WE.Q_V.Q_V_win, .Q_source_WE.Q_V.Q_V_mech, .Q_source_WE.Q_V.Q_V_z)
                    ' All six Q_L_source parts are summed regardless of DLL_Wohnbau, so the parts
                    ' skipped above enter the total with their current field values.
                    .Q_source_Normal.Q_L_source.Value = Addition(.Q_source_Normal.Q_L_source.Q_L_p, .Q_source_Normal.Q_L_source.Q_L_L, .Q_source_Normal.Q_L_source.Q_L_fac, .Q_source_Normal.Q_L_source.Q_L_goods, .Q_source_Normal.Q_L_source.Q_L_h, .Q_source_Normal.Q_L_source.Q_L_WB)
                    .Q_source_WE.Q_L_source.Value = Addition(.Q_source_WE.Q_L_source.Q_L_p, .Q_source_WE.Q_L_source.Q_L_L, .Q_source_WE.Q_L_source.Q_L_fac, .Q_source_WE.Q_L_source.Q_L_goods, .Q_source_WE.Q_L_source.Q_L_h, .Q_source_WE.Q_L_source.Q_L_WB)

                    .Q_source_Normal.Value = Addition(.Q_source_Normal.Q_S.Value, .Q_source_Normal.Q_T.Value, .Q_source_Normal.Q_V.Value, .Q_source_Normal.Q_L_source.Value)
                    .Q_source_WE.Value = Addition(.Q_source_WE.Q_S.Value, .Q_source_WE.Q_T.Value, .Q_source_WE.Q_V.Value, .Q_source_WE.Q_L_source.Value)
                    ' The time constants are stored through Nullnummer and are not passed to any
                    ' other call in this method.
                    .Q_h_Zeitkonstante_Normal = Nullnummer(Berechnung_Zeitkonstante(VarNutzung.Nutz))
                    .Q_h_Zeitkonstante_WE = Nullnummer(Berechnung_Zeitkonstante(VarNutzung.WE))

                    ' Utilisation factors take the finished sink and source totals of each day
                    ' type, so they must follow the sum lines.
                    .Q_h_Ausnutzungsgrad_Normal = Berechnung_Ausnutzungsgrad(VarNutzung.Nutz, .Q_sink_Normal.Value, .Q_source_Normal.Value)
                    .Q_h_Ausnutzungsgrad_WE = Berechnung_Ausnutzungsgrad(VarNutzung.WE, .Q_sink_WE.Value, .Q_source_WE.Value)
                    If .Wochenendnutzung Then
                        ' With weekend use, delta_Q_C_b is computed for both day types from the
                        ' weekend sink and source totals. The Normal call passes True and the WE
                        ' call False, and each heating demand then takes its own delta and
                        ' temperature.
                        .delta_Q_C_b_Normal = Berechnung_delta_Q_C_b(VarNutzung.Nutz, .Q_sink_WE.Value, .Q_source_WE.Value, .Bilanzinnentemperatur_Heiz_Normal, True)
                        .delta_Q_C_b_WE = Berechnung_delta_Q_C_b(VarNutzung.WE, .Q_sink_WE.Value, .Q_source_WE.Value, .Bilanzinnentemperatur_Heiz_WE, False)

                        .Q_h_b_Normal = Berechnung_Heizwaermebedarf(VarNutzung.Nutz, .Q_sink_Normal.Value, .Q_source_Normal.Value, .delta_Q_C_b_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                        .Q_h_b_WE = Berechnung_Heizwaermebedarf(VarNutzung.WE, .Q_sink_WE.Value, .Q_source_WE.Value, .delta_Q_C_b_WE, .Bilanzinnentemperatur_Heiz_WE)
                    Else
                        ' Without weekend use, delta_Q_C_b_Normal is zeroed first because the
                        ' Normal demand call below takes it as an argument; the weekend demand is
                        ' set to zero directly rather than computed.
                        .delta_Q_C_b_Normal = Nullnummer(0)
                        .delta_Q_C_b_WE = Nullnummer(0)
                        .Q_h_b_Normal = Berechnung_Heizwaermebedarf(VarNutzung.Nutz, .Q_sink_Normal.Value, .Q_source_Normal.Value, .delta_Q_C_b_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                        .Q_h_b_WE = Nullnummer(0)
                    End If

                    ' The total heating demand is the sum of both day types; with no weekend use
                    ' it equals Q_h_b_Normal.
                    .Q_h_b = Addition(.Q_h_b_WE, .Q_h_b_Normal)
                ' Other Konditonierung values zero the three demand fields, which the Heizzeit
                ' lines at the end read for every zone. The sink and source fields of this block
                ' are not touched.
                Case Else
                    .Q_h_b_Normal = Nullnummer(0)
                    .Q_h_b_WE = Nullnummer(0)
                    .Q_h_b = Nullnummer(0)

            End Select

            ' Third balance, run for Konditonierung 2 and 3: the cooling demand, built line for
            ' line like the heating balance. It uses the Kuehl_Normal and Kuehl_WE temperatures
            ' and its own Q_sink_Kuehl_* and Q_source_Kuehl_* objects, so the heating sums are not
            ' overwritten.
            Select Case .Konditonierung

                Case 2, 3
                    ' The temperature-dependent sinks take the Kuehl temperatures, while the
                    ' temperature-free parts (Q_T_z, Q_V_z, Q_L_c, Q_L_fac, Q_L_goods, Q_S_op) use
                    ' the same calls and arguments as in the heating block.
                    .Q_sink_Kuehl_Normal.Q_T.Q_T_e = Berechnung_Sink_Q_T_e(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                    .Q_sink_Kuehl_WE.Q_T.Q_T_e = Berechnung_Sink_Q_T_e(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE)

                    .Q_sink_Kuehl_Normal.Q_T.Q_T_u = Berechnung_Sink_Q_T_u(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                    .Q_sink_Kuehl_WE.Q_T.Q_T_u = Berechnung_Sink_Q_T_u(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE)

                    .Q_sink_Kuehl_Normal.Q_T.Q_T_z = Berechnung_Sink_Q_T_z(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_sink_Kuehl_WE.Q_T.Q_T_z = Berechnung_Sink_Q_T_z(VarNutzung.WE, .Bilanzanteil_WE)


                    .Q_sink_Kuehl_Normal.Q_T.Q_T_s = Berechnung_Sink_Q_T_s(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                    .Q_sink_Kuehl_WE.Q_T.Q_T_s = Berechnung_Sink_Q_T_s(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE)


                    .Q_sink_Kuehl_Normal.Q_V.Q_V_inf = Berechnung_Sink_Q_V_inf(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                    .Q_sink_Kuehl_WE.Q_V.Q_V_inf = Berechnung_Sink_Q_V_inf(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE)


                    .Q_sink_Kuehl_Normal.Q_V.Q_V_win = Berechnung_Sink_Q_V_win(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                    .Q_sink_Kuehl_WE.Q_V.Q_V_win = Berechnung_Sink_Q_V_win(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE)


                    .Q_sink_Kuehl_Normal.Q_V.Q_V_mech = Berechnung_Sink_Q_V_mech(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                    .Q_sink_Kuehl_WE.Q_V.Q_V_mech = Berechnung_Sink_Q_V_mech(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE)


                    .Q_sink_Kuehl_Normal.Q_V.Q_V_z = Berechnung_Sink_Q_V_z(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_sink_Kuehl_WE.Q_V.Q_V_z = Berechnung_Sink_Q_V_z(VarNutzung.WE, .Bilanzanteil_WE)


                    .Q_sink_Kuehl_Normal.Q_L_sink.Q_L_c = Berechnung_Sink_Q_I_sink_c(VarNutzung.Nutz, .Bilanzanteil_Normal, DLL_Anzahl_Durchlauf)
                    .Q_sink_Kuehl_WE.Q_L_sink.Q_L_c = Berechnung_Sink_Q_I_sink_c(VarNutzung.WE, .Bilanzanteil_WE, DLL_Anzahl_Durchlauf)


                    .Q_sink_Kuehl_Normal.Q_L_sink.Q_L_fac = Berechnung_Sink_Q_I_sink_fac(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_sink_Kuehl_WE.Q_L_sink.Q_L_fac = Berechnung_Sink_Q_I_sink_fac(VarNutzung.WE, .Bilanzanteil_WE)

                    .Q_sink_Kuehl_Normal.Q_L_sink.Q_L_goods = Berechnung_Sink_Q_I_sink_goods(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_sink_Kuehl_WE.Q_L_sink.Q_L_goods = Berechnung_Sink_Q_I_sink_goods(VarNutzung.WE, .Bilanzanteil_WE)


                    .Q_sink_Kuehl_Normal.Q_S.Q_S_op = Berechnung_Sink_Q_S_op(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_sink_Kuehl_WE.Q_S.Q_S_op = Berechnung_Sink_Q_S_op(VarNutzung.WE, .Bilanzanteil_WE)


                    ' Q_C is zero on both sides of the cooling balance, whatever Wochenendnutzung
                    ' holds.
                    .Q_sink_Kuehl_Normal.Q_C_sink.Q_C = Nullnummer(0)
                    .Q_sink_Kuehl_WE.Q_C_sink.Q_C = Nullnummer(0)


                    ' The cooling Q_S source parts use exactly the same calls and arguments as the
                    ' heating block's Q_S parts.
                    .Q_source_Kuehl_Normal.Q_S.Q_S_tr = Berechnung_Source_Q_S_tr(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_source_Kuehl_WE.Q_S.Q_S_tr = Berechnung_Source_Q_S_tr(VarNutzung.WE, .Bilanzanteil_WE)
                    .Q_source_Kuehl_Normal.Q_S.Q_S_op = Berechnung_Source_Q_S_op(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_source_Kuehl_WE.Q_S.Q_S_op = Berechnung_Source_Q_S_op(VarNutzung.WE, .Bilanzanteil_WE)
                    .Q_source_Kuehl_Normal.Q_S.Q_S_ti = Berechnung_Source_Q_S_ti(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_source_Kuehl_WE.Q_S.Q_S_ti = Berechnung_Source_Q_S_ti(VarNutzung.WE, .Bilanzanteil_WE)

                    .Q_source_Kuehl_Normal.Q_T.Q_T_e = Berechnung_Source_Q_T_e(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                    .Q_source_Kuehl_WE.Q_T.Q_T_e = Berechnung_Source_Q_T_e(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE)
                    .Q_source_Kuehl_Normal.Q_T.Q_T_u = Berechnung_Source_Q_T_u(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                    .Q_source_Kuehl_WE.Q_T.Q_T_u = Berechnung_Source_Q_T_u(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE)
                    .Q_source_Kuehl_Normal.Q_T.Q_T_z = Berechnung_Source_Q_T_z(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                    .Q_source_Kuehl_WE.Q_T.Q_T_z = Berechnung_Source_Q_T_z(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE)
                    .Q_source_Kuehl_Normal.Q_T.Q_T_s = Berechnung_Source_Q_T_s(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                    .Q_source_Kuehl_WE.Q_T.Q_T_s = Berechnung_Source_Q_T_s(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE)
                    .Q_source_Kuehl_Normal.Q_V.Q_V_inf = Berechnung_Source_Q_V_inf(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                    .Q_source_Kuehl_WE.Q_V.Q_V_inf = Berechnung_Source_Q_V_inf(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE)
                    .Q_source_Kuehl_Normal.Q_V.Q_V_win = Berechnung_Source_Q_V_win(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                    .Q_source_Kuehl_WE.Q_V.Q_V_win = Berechnung_Source_Q_V_win(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE)
                    ' Q_V_mech again receives both temperatures, Heiz first and Kuehl second, in
                    ' the same order as in the heating block.
                    .Q_source_Kuehl_Normal.Q_V.Q_V_mech = Berechnung_Source_Q_V_mech(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                    .Q_source_Kuehl_WE.Q_V.Q_V_mech = Berechnung_Source_Q_V_mech(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE, .Bilanzinnentemperatur_Kuehl_WE)
                    .Q_source_Kuehl_Normal.Q_V.Q_V_z = Berechnung_Source_Q_V_z(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_source_Kuehl_WE.Q_V.Q_V_z = Berechnung_Source_Q_V_z(VarNutzung.WE, .Bilanzanteil_WE)
                    ' Unlike in the heating block, these Q_L_source parts are set without a
                    ' DLL_Wohnbau check, and no Q_L_WB part is computed.
                    .Q_source_Kuehl_Normal.Q_L_source.Q_L_p = Berechnung_Source_Q_L_source_p(VarNutzung.Nutz, .Bilanzanteil_Normal, .Berechnung_Aktiv_Personen_Normal, 100)
                    .Q_source_Kuehl_WE.Q_L_source.Q_L_p = Berechnung_Source_Q_L_source_p(VarNutzung.WE, .Bilanzanteil_WE, .Berechnung_Aktiv_Personen_WE, .Berechnung_Aktiv_Personen_WE_Wert)
                    .Q_source_Kuehl_Normal.Q_L_source.Q_L_L = Berechnung_Source_Q_L_source_L(VarNutzung.Nutz, .Bilanzanteil_Normal, True)
                    .Q_source_Kuehl_WE.Q_L_source.Q_L_L = Berechnung_Source_Q_L_source_L(VarNutzung.WE, .Bilanzanteil_WE, .Beleuchtung_WE_eingeschaltet)
                    .Q_source_Kuehl_Normal.Q_L_source.Q_L_fac = Berechnung_Source_Q_L_source_fac(VarNutzung.Nutz, .Bilanzanteil_Normal, .Berechnung_Aktiv_Geraete_Normal, 100)
                    .Q_source_Kuehl_WE.Q_L_source.Q_L_fac = Berechnung_Source_Q_L_source_fac(VarNutzung.WE, .Bilanzanteil_WE, .Berechnung_Aktiv_Geraete_WE, .Berechnung_Aktiv_Geraete_WE_Wert)
                    .Q_source_Kuehl_Normal.Q_L_source.Q_L_goods = Berechnung_Source_Q_L_source_goods(VarNutzung.Nutz, .Bilanzanteil_Normal, .Berechnung_Aktiv_Stofftransport_Normal, 100)
                    .Q_source_Kuehl_WE.Q_L_source.Q_L_goods = Berechnung_Source_Q_L_source_goods(VarNutzung.WE, .Bilanzanteil_WE, .Berechnung_Aktiv_Stofftransport_WE, .Berechnung_Aktiv_Stofftransport_WE_Wert)
                    .Q_source_Kuehl_Normal.Q_L_source.Q_L_h = Berechnung_Source_Q_L_source_h(VarNutzung.Nutz, .Bilanzanteil_Normal, DLL_Anzahl_Durchlauf)
                    .Q_source_Kuehl_WE.Q_L_source.Q_L_h = Berechnung_Source_Q_L_source_h(VarNutzung.WE, .Bilanzanteil_WE, DLL_Anzahl_Durchlauf)


                    .Q_sink_Kuehl_Normal.Q_T.Value = Addition(.Q_sink_Kuehl_Normal.Q_T.Q_T_e, .Q_sink_Kuehl_Normal.Q_T.Q_T_u, .Q_sink_Kuehl_Normal.Q_T.Q_T_z, .Q_sink_Kuehl_Normal.Q_T.Q_T_s)
                    .Q_sink_Kuehl_WE.Q_T.Value = Addition(.Q_sink_Kuehl_WE.Q_T.Q_T_e, .Q_sink_Kuehl_WE.Q_T.Q_T_u, .Q_sink_Kuehl_WE.Q_T.Q_T_z, .Q_sink_Kuehl_WE.Q_T.Q_T_s)

                    .Q_sink_Kuehl_Normal.Q_V.Value = Addition(.Q_sink_Kuehl_Normal.Q_V.Q_V_inf, .Q_sink_Kuehl_Normal.Q_V.Q_V_win, .Q_sink_Kuehl_Normal.Q_V.Q_V_mech, .Q_sink_Kuehl_Normal.Q_V.Q_V_z)
                    .Q_sink_Kuehl_WE.Q_V.Value = Addition(.Q_sink_Kuehl_WE.Q_V.Q_V_inf, .Q_sink_Kuehl_WE.Q_V.Q_V_win, .Q_sink_Kuehl_WE.Q_V.Q_V_mech, .Q_sink_Kuehl_WE.Q_V.Q_V_z)

                    .Q_sink_Kuehl_Normal.Q_L_sink.Value = Addition(.Q_sink_Kuehl_Normal.Q_L_sink.Q_L_c, .Q_sink_Kuehl_Normal.Q_L_sink.Q_L_fac, .Q_sink_Kuehl_Normal.Q_L_sink.Q_L_goods)
                    .Q_sink_Kuehl_WE.Q_L_sink.Value = Addition(.Q_sink_Kuehl_WE.Q_L_sink.Q_L_c, .Q_sink_Kuehl_WE.Q_L_sink.Q_L_fac, .Q_sink_Kuehl_WE.Q_L_sink.Q_L_goods)

                    .Q_sink_Kuehl_Normal.Q_S.Value = .Q_sink_Kuehl_Normal.Q_S.Q_S_op
                    .Q_sink_Kuehl_WE.Q_S.Value = .Q_sink_Kuehl_WE.Q_S.Q_S_op

                    .Q_sink_Kuehl_Normal.Value = Addition(.Q_sink_Kuehl_Normal.Q_T.Value, .Q_sink_Kuehl_Normal.Q_V.Value, .Q_sink_Kuehl_Normal.Q_L_sink.Value, .Q_sink_Kuehl_Normal.Q_S.Value, .Q_sink_Kuehl_Normal.Q_C_sink.Q_C)
                    .Q_sink_Kuehl_WE.Value = Addition(.Q_sink_Kuehl_WE.Q_T.Value, .Q_sink_Kuehl_WE.Q_V.Value, .Q_sink_Kuehl_WE.Q_L_sink.Value, .Q_sink_Kuehl_WE.Q_S.Value, .Q_sink_Kuehl_WE.Q_C_sink.Q_C)

                    .Q_source_Kuehl_Normal.Q_S.Value = Addition(.Q_source_Kuehl_Normal.Q_S.Q_S_op, .Q_source_Kuehl_Normal.Q_S.Q_S_tr, .Q_source_Kuehl_Normal.Q_S.Q_S_ti)
                    .Q_source_Kuehl_WE.Q_S.Value = Addition(.Q_source_Kuehl_WE.Q_S.Q_S_op, .Q_source_Kuehl_WE.Q_S.Q_S_tr, .Q_source_Kuehl_WE.Q_S.Q_S_ti)

                    .Q_source_Kuehl_Normal.Q_T.Value = Addition(.Q_source_Kuehl_Normal.Q_T.Q_T_e, .Q_source_Kuehl_Normal.Q_T.Q_T_u, .Q_source_Kuehl_Normal.Q_T.Q_T_z, .Q_source_Kuehl_Normal.Q_T.Q_T_s)
                    .Q_source_Kuehl_WE.Q_T.Value = Addition(.Q_source_Kuehl_WE.Q_T.Q_T_e, .Q_source_Kuehl_WE.Q_T.Q_T_u, .Q_source_Kuehl_WE.Q_T.Q_T_z, .Q_source_Kuehl_WE.Q_T.Q_T_s)

                    .Q_source_Kuehl_Normal.Q_V.Value = Addition(.Q_source_Kuehl_Normal.Q_V.Q_V_inf, .Q_source_Kuehl_Normal.Q_V.Q_V_win, .Q_source_Kuehl_Normal.Q_V.Q_V_mech, .Q_source_Kuehl_Normal.Q_V.Q_V_z)
                    .Q_source_Kuehl_WE.Q_V.Value = Addition(.Q_source_Kuehl_WE.Q_V.Q_V_inf, .Q_source_Kuehl_WE.Q_V.Q_V_win, .Q_source_Kuehl_WE.Q_V.Q_V_mech, .Q_source_Kuehl_WE.Q_V.Q_V_z)

                    ' Five Q_L_source parts are summed here; Q_L_WB is not part of the cooling
                    ' source total.
                    .Q_source_Kuehl_Normal.Q_L_source.Value = Addition(.Q_source_Kuehl_Normal.Q_L_source.Q_L_p, .Q_source_Kuehl_Normal.Q_L_source.Q_L_L, .Q_source_Kuehl_Normal.Q_L_source.Q_L_fac, .Q_source_Kuehl_Normal.Q_L_source.Q_L_goods, .Q_source_Kuehl_Normal.Q_L_source.Q_L_h)
                    .Q_source_Kuehl_WE.Q_L_source.Value = Addition(.Q_source_Kuehl_WE.Q_L_source.Q_L_p, .Q_source_Kuehl_WE.Q_L_source.Q_L_L, .Q_source_Kuehl_WE.Q_L_source.Q_L_fac, .Q_source_Kuehl_WE.Q_L_source.Q_L_goods, .Q_source_Kuehl_WE.Q_L_source.Q_L_h)

                    .Q_source_Kuehl_Normal.Value = Addition(.Q_source_Kuehl_Normal.Q_S.Value, .Q_source_Kuehl_Normal.Q_T.Value, .Q_source_Kuehl_Normal.Q_V.Value, .Q_source_Kuehl_Normal.Q_L_source.Value)
                    .Q_source_Kuehl_WE.Value = Addition(.Q_source_Kuehl_WE.Q_S.Value, .Q_source_Kuehl_WE.Q_T.Value, .Q_source_Kuehl_WE.Q_V.Value, .Q_source_Kuehl_WE.Q_L_source.Value)

                    ' As in the heating block, the cooling time constants are only stored.
                    .Q_c_Zeitkonstante_Normal = Nullnummer(Berechnung_Zeitkonstante(VarNutzung.Nutz))
                    .Q_c_Zeitkonstante_WE = Nullnummer(Berechnung_Zeitkonstante(VarNutzung.WE))

                    ' The cooling utilisation factors use the Kuehl sink and source totals just
                    ' formed, so these lines must stay after the sums.
                    .Q_c_Ausnutzungsgrad_Normal = Berechnung_Ausnutzungsgrad(VarNutzung.Nutz, .Q_sink_Kuehl_Normal.Value, .Q_source_Kuehl_Normal.Value)
                    .Q_c_Ausnutzungsgrad_WE = Berechnung_Ausnutzungsgrad(VarNutzung.WE, .Q_sink_Kuehl_WE.Value, .Q_source_Kuehl_WE.Value)
                    'Berechnung Kühlbedarf
                    If .Wochenendnutzung Then
                        ' With weekend use, demands are computed for both day types and added.
                        .Q_c_b_Normal = Berechnung_Kuehlbedarf(VarNutzung.Nutz, .Q_sink_Kuehl_Normal.Value, .Q_source_Kuehl_Normal.Value, .Q_source_Kuehl_Normal.Value, .Bilanzinnentemperatur_Kuehl_Normal)
                        .Q_c_b_WE = Berechnung_Kuehlbedarf(VarNutzung.WE, .Q_sink_Kuehl_WE.Value, .Q_source_Kuehl_WE.Value, .Q_source_Kuehl_WE.Value, .Bilanzinnentemperatur_Kuehl_WE)
                        .Q_c_b = Addition(.Q_c_b_WE, .Q_c_b_Normal)
                    Else
                        ' Without weekend use, only the Normal demand is computed and Q_c_b_WE is
                        ' zero, so Q_c_b equals Q_c_b_Normal.
                        .Q_c_b_Normal = Berechnung_Kuehlbedarf(VarNutzung.Nutz, .Q_sink_Kuehl_Normal.Value, .Q_source_Kuehl_Normal.Value, .Q_source_Kuehl_Normal.Value, .Bilanzinnentemperatur_Kuehl_Normal)
                        .Q_c_b_WE = Nullnummer(0)
                        .Q_c_b = Addition(.Q_c_b_WE, .Q_c_b_Normal)
                    End If

                ' Other Konditonierung values zero the three cooling demand fields, so the
                ' Kuehlzeit lines at the end have defined inputs.
                Case Else
                    .Q_c_b_Normal = Nullnummer(0)
                    .Q_c_b_WE = Nullnummer(0)
                    .Q_c_b = Nullnummer(0)

            End Select

            ' Fourth block, for Konditonierung 1 and 3: the maximum heating load Q_h_max. It is
            ' computed from its own Q_sink_Heiz object at Bilanzinnentemperatur_Heiz, once for
            ' normal usage and without a day-type share.
            Select Case .Konditonierung

                Case 1, 3
                    .Q_sink_Heiz.Q_T.Q_T_e = Berechnung_Sink_Heiz_Q_T_e(VarNutzung.Nutz, .Bilanzinnentemperatur_Heiz)
                    .Q_sink_Heiz.Q_T.Q_T_u = Berechnung_Sink_Heiz_Q_T_u(VarNutzung.Nutz, .Bilanzinnentemperatur_Heiz)
                    .Q_sink_Heiz.Q_T.Q_T_z = Berechnung_Sink_Heiz_Q_T_z(VarNutzung.Nutz)
                    .Q_sink_Heiz.Q_T.Q_T_s = Berechnung_Sink_Heiz_Q_T_s(VarNutzung.Nutz, .Bilanzinnentemperatur_Heiz)
                    .Q_sink_Heiz.Q_V.Q_V_inf = Berechnung_Sink_Heiz_Q_V_inf(VarNutzung.Nutz, .Bilanzinnentemperatur_Heiz)
                    .Q_sink_Heiz.Q_V.Q_V_win = Berechnung_Sink_Heiz_Q_V_win(VarNutzung.Nutz, .Bilanzinnentemperatur_Heiz)
                    ' Unlike in the Klima balance, Q_V_mech is set before its group sum and so is
                    ' included in the Q_V total.
                    .Q_sink_Heiz.Q_V.Q_V_mech = Berechnung_Sink_Heiz_Q_V_mech(VarNutzung.Nutz, .Bilanzinnentemperatur_Heiz)

                    .Q_sink_Heiz.Q_T.Value = Addition(.Q_sink_Heiz.Q_T.Q_T_e, .Q_sink_Heiz.Q_T.Q_T_u, .Q_sink_Heiz.Q_T.Q_T_z, .Q_sink_Heiz.Q_T.Q_T_s)
                    .Q_sink_Heiz.Q_V.Value = Addition(.Q_sink_Heiz.Q_V.Q_V_inf, .Q_sink_Heiz.Q_V.Q_V_win, .Q_sink_Heiz.Q_V.Q_V_mech)

                    ' Q_h_max is only the Q_T plus Q_V sink total; no source or Q_L terms enter
                    ' it.
                    .Q_h_max = Addition(.Q_sink_Heiz.Q_T.Value, .Q_sink_Heiz.Q_V.Value)
                ' Other Konditonierung values set Q_h_max through Nullnummer(0), since the
                ' Heizzeit lines below run for every zone.
                Case Else
                    .Q_h_max = Nullnummer(0)
            End Select

            ' Heating and cooling times are derived per day type from that type's demand, the
            ' maximum load and the day-type share. They run outside all Select Case blocks and
            ' rely on the zeroed values above when a balance was skipped. Each maximum load is
            ' computed once and passed to both day types.
            .Heizzeit_Normal = Berechnung_Heizzeit_Nutz(.Q_h_b_Normal, .Q_h_max, .Bilanzanteil_Normal)
            .Heizzeit_WE = Berechnung_Heizzeit_WE(.Q_h_b_WE, .Q_h_max, .Bilanzanteil_WE)

            .Kuehlzeit_Normal = Berechnung_Kuehlzeit_Nutz(.Q_c_b_Normal, .Q_c_max, .Bilanzanteil_Normal)
            .Kuehlzeit_WE = Berechnung_Kuehlzeit_WE(.Q_c_b_WE, .Q_c_max, .Bilanzanteil_WE)

            'Berechnung der monatl Betriebstage

            .d_h_rB_Normal = Berechnung_Monatliche_Betriebstage(.Heizzeit_Normal, VarNutzung.Nutz)
            ' d_h_rB comes from Berechnung_Monatliche_Betriebstage and Betriebstage below from the
            ' _Neu helper, both fed the same Heizzeit value; both results are stored.
            .d_h_rB_WE = Berechnung_Monatliche_Betriebstage(.Heizzeit_WE, VarNutzung.WE)

            .Betriebstage_Normal = Berechnung_Monatliche_Betriebstage_Neu(.Heizzeit_Normal, VarNutzung.Nutz)
            .Betriebstage_WE = Berechnung_Monatliche_Betriebstage_Neu(.Heizzeit_WE, VarNutzung.WE)


            ' The runtime per day receives only the usage type, not the heating time or demand.
            .t_h_rL_T_Normal = Berechnung_Laufzeit_Heizung(VarNutzung.Nutz)
            .t_h_rL_T_WE = Berechnung_Laufzeit_Heizung(VarNutzung.WE)


            ' Operating hours combine the runtime with Betriebstage from the _Neu helper, so they
            ' must come after both; d_h_rB is not used here.
            .Betriebsstunden_Normal = Berechnung_Monatliche_Betriebsstunden_Neu(.t_h_rL_T_Normal, .Betriebstage_Normal, VarNutzung.Nutz)
            .Betriebsstunden_WE = Berechnung_Monatliche_Betriebsstunden_Neu(.t_h_rL_T_WE, .Betriebstage_WE, VarNutzung.WE)

            ' d_rv_mech is computed only when DLL_Wohnbau is True, from each day type's heating
            ' demand; otherwise those fields keep their previous values.
            If DLL_Wohnbau Then
                .d_rv_mech_Normal = Berechnung_Monatliche_Betriebstage_Wohnungslueftung(.Q_h_b_Normal, VarNutzung.Nutz)
                .d_rv_mech_WE = Berechnung_Monatliche_Betriebstage_Wohnungslueftung(.Q_h_b_WE, VarNutzung.WE)
            End If

        End With

    End Sub


End Class
