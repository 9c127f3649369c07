' Computes the envelope figures and the heating and cooling balance for the zone held in DLL_Zone,
' and stores every result back into that zone's properties. Berechnung is one long ordered
' sequence in which each step reads values that earlier steps wrote. Envelope area comes before
' HT_vorh, temperatures and year shares come before the sink and source terms, component terms
' come before their aggregates, and demands come before the operating times derived from them.
' DLL_Anbau chooses between an envelope-only pass and the full balance, DLL_Wohnbau swaps
' residential and non-residential term sets, and the zone's Konditonierung code picks the heating
' (1, 3) and cooling (2, 3) blocks. Most sink and source terms are computed twice, once for the
' normal-use profile VarNutzung.Nutz and once for the weekend profile VarNutzung.WE, each given
' its share of the year.
Imports System.Math
Partial Public Class Class_18599_2_2018

    ''' <summary>
    ''' Entry point that fills DLL_Zone from the class-level flags DLL_Anbau, DLL_Wohnbau,
    ''' DLL_Vorbemessung and DLL_Anzahl_Durchlauf. All of these and the zone's inputs must be set
    ''' before the call. Results are written in place, so a repeated call overwrites the previous
    ''' pass. Because almost every step consumes a property written a few lines earlier, moving a
    ''' statement above the one that produces its input makes it read the stale value from the
    ''' previous call instead.
    ''' </summary>
    Public Sub Berechnung()

        ' The two top-level Ifs test the same Boolean for True and False, so exactly one branch
        ' runs. This branch computes only envelope geometry and, for non-residential zones, the
        ' mean U-value checks. It computes no energy balance, temperatures or operating times, so
        ' those zone properties keep whatever they already held.
        If DLL_Anbau = True Then

            With DLL_Zone
                ' Umfassungsflaeche must be computed first because the HT_vorh call two lines
                ' below reads it back from the zone through the With block.
                .Umfassungsflaeche = Berechnung_Umfassungsflaeche()
                .Fensterflaechenanteil = Berechnung_Fensterflaechenanteil()
                ' HT_vorh receives the zone's stored Bruttovolumen and the enclosing area just
                ' written above. Both are passed explicitly rather than read inside the method.
                .HT_vorh = Berechnung_HT_vorh(.Bruttovolumen, .Umfassungsflaeche)

                ' The mean U-value comparisons are produced only for non-residential zones. For
                ' residential zones these nine properties are not touched in this pass.
                If DLL_Wohnbau = False Then
                    ' The values come in triplets per element group (opaque, transparent,
                    ' Lichtband): the existing value, the permitted value and the related area.
                    ' Each is computed independently by its own method here, with no argument
                    ' passed between them.
                    .U_Durchschnitt_Opake_vorh = Berechnung_U_Durchschnitt_Opake_vorh()
                    .U_Durchschnitt_Transparent_vorh = Berechnung_U_Durchschnitt_Transparent_vorh()
                    .U_Durchschnitt_Lichtband_vorh = Berechnung_U_Durchschnitt_Lichtband_vorh()
                    .U_Durchschnitt_Opake_zul = Berechnung_U_Durchschnitt_Opake_zul()
                    .U_Durchschnitt_Transparent_zul = Berechnung_U_Durchschnitt_Transparent_zul()
                    .U_Durchschnitt_Lichtband_zul = Berechnung_U_Durchschnitt_Lichtband_zul()
                    .U_Durchschnitt_Opake_Flaeche = Berechnung_U_Durchschnitt_Opake_Flaeche()
                    .U_Durchschnitt_Transparent_Flaeche = Berechnung_U_Durchschnitt_Transparent_Flaeche()
                    .U_Durchschnitt_Lichtband_Flaeche = Berechnung_U_Durchschnitt_Lichtband_Flaeche()
                End If
            End With
        End If

        ' Full calculation path: envelope figures, then balance temperatures and year shares, heat
        ' transfer coefficients, the cooling-load block, the heating balance, the cooling balance,
        ' the heating-load block, and finally heating and cooling times and operating days and
        ' hours.
        If DLL_Anbau = False Then

            With DLL_Zone
                ' Same first three envelope steps as the Anbau branch, in the same order. HT_vorh
                ' again depends on Umfassungsflaeche being written on the line just before it.
                .Umfassungsflaeche = Berechnung_Umfassungsflaeche()
                .Fensterflaechenanteil = Berechnung_Fensterflaechenanteil()
                .HT_vorh = Berechnung_HT_vorh(.Bruttovolumen, .Umfassungsflaeche)
                If DLL_Wohnbau = False Then
                    .U_Durchschnitt_Opake_vorh = Berechnung_U_Durchschnitt_Opake_vorh()
                    .U_Durchschnitt_Transparent_vorh = Berechnung_U_Durchschnitt_Transparent_vorh()
                    .U_Durchschnitt_Lichtband_vorh = Berechnung_U_Durchschnitt_Lichtband_vorh()
                    .U_Durchschnitt_Opake_zul = Berechnung_U_Durchschnitt_Opake_zul()
                    .U_Durchschnitt_Transparent_zul = Berechnung_U_Durchschnitt_Transparent_zul()
                    .U_Durchschnitt_Lichtband_zul = Berechnung_U_Durchschnitt_Lichtband_zul()

                    .U_Durchschnitt_Opake_Flaeche = Berechnung_U_Durchschnitt_Opake_Flaeche()
                    .U_Durchschnitt_Transparent_Flaeche = Berechnung_U_Durchschnitt_Transparent_Flaeche()
                    .U_Durchschnitt_Lichtband_Flaeche = Berechnung_U_Durchschnitt_Lichtband_Flaeche()
                    ' In addition to the statutory limits, this branch computes permitted mean
                    ' U-values for each BEG level. The same method is called with the integer
                    ' level 100, 85, 70, 55 or 40, giving five results each for the opaque,
                    ' transparent and Lichtband groups.
                    .U_Durchschnitt_BEG_100_Opake_zul = Berechnung_U_Durchschnitt_KfW_Opake_zul(100)
                    .U_Durchschnitt_BEG_85_Opake_zul = Berechnung_U_Durchschnitt_KfW_Opake_zul(85)
                    .U_Durchschnitt_BEG_70_Opake_zul = Berechnung_U_Durchschnitt_KfW_Opake_zul(70)
                    .U_Durchschnitt_BEG_55_Opake_zul = Berechnung_U_Durchschnitt_KfW_Opake_zul(55)
                    .U_Durchschnitt_BEG_40_Opake_zul = Berechnung_U_Durchschnitt_KfW_Opake_zul(40)
                    .U_Durchschnitt_BEG_100_Transparent_zul = Berechnung_U_Durchschnitt_KfW_Transparent_zul(100)
                    .U_Durchschnitt_BEG_85_Transparent_zul = Berechnung_U_Durchschnitt_KfW_Transparent_zul(85)
                    .U_Durchschnitt_BEG_70_Transparent_zul = Berechnung_U_Durchschnitt_KfW_Transparent_zul(70)
                    .U_Durchschnitt_BEG_55_Transparent_zul = Berechnung_U_Durchschnitt_KfW_Transparent_zul(55)
                    .U_Durchschnitt_BEG_40_Transparent_zul = Berechnung_U_Durchschnitt_KfW_Transparent_zul(40)
                    .U_Durchschnitt_BEG_100_Lichtband_zul = Berechnung_U_Durchschnitt_KfW_Lichtband_zul(100)
                    .U_Durchschnitt_BEG_85_Lichtband_zul = Berechnung_U_Durchschnitt_KfW_Lichtband_zul(85)
                    .U_Durchschnitt_BEG_70_Lichtband_zul = Berechnung_U_Durchschnitt_KfW_Lichtband_zul(70)
                    .U_Durchschnitt_BEG_55_Lichtband_zul = Berechnung_U_Durchschnitt_KfW_Lichtband_zul(55)
                    .U_Durchschnitt_BEG_40_Lichtband_zul = Berechnung_U_Durchschnitt_KfW_Lichtband_zul(40)
                End If
                ' Berechnung_Bilanzinnentemperatur is driven by an integer selector. As assigned
                ' here, 4 yields the Klima value, 5 the Heiz value, 0 and 1 the normal and weekend
                ' heating values, and 2 and 3 the normal and weekend cooling values. Later blocks
                ' read these properties, so this block must stay ahead of every sink and source
                ' call.
                .Bilanzinnentemperatur_Klima = Berechnung_Bilanzinnentemperatur(4)
                .Bilanzinnentemperatur_Heiz = Berechnung_Bilanzinnentemperatur(5)
                .Bilanzinnentemperatur_Heiz_Normal = Berechnung_Bilanzinnentemperatur(0)
                .Bilanzinnentemperatur_Heiz_WE = Berechnung_Bilanzinnentemperatur(1)
                .Bilanzinnentemperatur_Kuehl_Normal = Berechnung_Bilanzinnentemperatur(2)
                .Bilanzinnentemperatur_Kuehl_WE = Berechnung_Bilanzinnentemperatur(3)
                ' Share of the year covered by the normal-use profile, from its annual usage days.
                ' For example, 250 days gives 250 / 365 ≈ 0.685. This share is passed into every
                ' normal-profile sink and source term below.
                .Bilanzanteil_Normal = .Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365
                ' The weekend share is the remainder, so the two shares always add up to 1. With
                ' 250 usage days it is about 0.315. With 365 usage days it is 0, and the weekend
                ' terms are then computed with a zero share.
                .Bilanzanteil_WE = 1 - .Bilanzanteil_Normal

                ' Transmission heat transfer coefficients, split by boundary type. They are
                ' computed only for the normal-use profile and are not repeated for VarNutzung.WE,
                ' unlike the ventilation coefficients below.
                .H_T_D = Berechnung_H_T_D(VarNutzung.Nutz)
                .H_T_UWB = Berechnung_H_T_UWB(VarNutzung.Nutz)
                .H_T_iu = Berechnung_H_T_iu(VarNutzung.Nutz)
                .H_T_z = Berechnung_H_T_z(VarNutzung.Nutz)
                .H_T_s = Berechnung_H_T_s(VarNutzung.Nutz)

                ' Ventilation coefficients for the normal-use profile. Each kind comes as a single
                ' value plus a Monatswerte series, computed by separate methods.
                .H_V_inf_Normal = Berechnung_H_V_inf(VarNutzung.Nutz)
                .H_V_inf_Normal_Monatswerte = Berechnung_H_V_inf_Monatswerte(VarNutzung.Nutz)
                .H_V_win_Normal = Berechnung_H_V_win(VarNutzung.Nutz)
                .H_V_win_Normal_Monatswerte = Berechnung_H_V_win_Monatswerte(VarNutzung.Nutz)
                .H_V_win_seasonal_Normal = Berechnung_H_V_win_seasonal(VarNutzung.Nutz)
                .H_V_win_seasonal_Normal_Monatswerte = Berechnung_H_V_win_seasonal_Monatswerte(VarNutzung.Nutz)
                ' Berechnung_H_V_mech returns an object whose H_V_mech_v member holds the series.
                ' The single value is obtained by passing that series to Durchschnitt. The method
                ' is called again on the next line for the series itself, so it runs twice per
                ' profile.
                .H_V_mech_Normal = Durchschnitt(Berechnung_H_V_mech(VarNutzung.Nutz).H_V_mech_v)
                .H_V_mech_Normal_Monatswerte = Berechnung_H_V_mech(VarNutzung.Nutz).H_V_mech_v

                ' The same set of ventilation coefficients, recomputed for the weekend profile,
                ' matching the Normal block above property for property.
                .H_V_inf_WE = Berechnung_H_V_inf(VarNutzung.WE)
                .H_V_inf_WE_Monatswerte = Berechnung_H_V_inf_Monatswerte(VarNutzung.WE)
                .H_V_win_WE = Berechnung_H_V_win(VarNutzung.WE)
                .H_V_win_WE_Monatswerte = Berechnung_H_V_win_Monatswerte(VarNutzung.WE)
                .H_V_win_seasonal_WE = Berechnung_H_V_win_seasonal(VarNutzung.WE)
                .H_V_win_seasonal_WE_Monatswerte = Berechnung_H_V_win_seasonal_Monatswerte(VarNutzung.WE)
                .H_V_mech_WE = Durchschnitt(Berechnung_H_V_mech(VarNutzung.WE).H_V_mech_v)
                .H_V_mech_WE_Monatswerte = Berechnung_H_V_mech(VarNutzung.WE).H_V_mech_v

                ' H_V_z and the time constant Tau are computed once, for the normal-use profile
                ' only. Tau is stored without the Nullnummer wrapper that the heating and cooling
                ' blocks apply to their own time-constant values.
                .H_V_z = Berechnung_H_V_z(VarNutzung.Nutz)
                .Tau = Berechnung_Zeitkonstante(VarNutzung.Nutz)

                ' Cooling-load block for Konditonierung 2 or 3. It uses the single Klima
                ' temperature and the normal-use profile only, with no year shares, and ends by
                ' deriving Q_c_max. Q_c_max is read later by Berechnung_Kuehlzeit_Nutz and
                ' Berechnung_Kuehlzeit_WE.
                Select Case .Konditonierung
                Case 2, 3
                    ' Transmission and ventilation sinks, each taking the Klima balance
                    ' temperature computed in the temperature block above.
                    .Q_sink_Klima.Q_T.Q_T_e = Berechnung_Sink_Klima_Q_T_e(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                    .Q_sink_Klima.Q_T.Q_T_u = Berechnung_Sink_Klima_Q_T_u(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                    .Q_sink_Klima.Q_T.Q_T_s = Berechnung_Sink_Klima_Q_T_s(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                    .Q_sink_Klima.Q_T.Q_T_z = Berechnung_Sink_Klima_Q_T_z(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                    .Q_sink_Klima.Q_V.Q_V_inf = Berechnung_Sink_Klima_Q_V_inf(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                    .Q_sink_Klima.Q_V.Q_V_win = Berechnung_Sink_Klima_Q_V_win(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                    If DLL_Wohnbau = False Then .Q_sink_Klima.Q_L_sink.Q_L_fac = Berechnung_Sink_Klima_Q_I_fac(VarNutzung.Nutz)
                    If DLL_Wohnbau = False Then .Q_sink_Klima.Q_L_sink.Q_L_goods = Berechnung_Sink_Klima_Q_I_goods(VarNutzung.Nutz)

                    ' The source side repeats the transmission and ventilation terms at the same
                    ' Klima temperature, followed by the solar terms, which take only the profile.
                    .Q_source_Klima.Q_T.Q_T_e = Berechnung_Source_Klima_Q_T_e(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                    .Q_source_Klima.Q_T.Q_T_u = Berechnung_Source_Klima_Q_T_u(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                    .Q_source_Klima.Q_T.Q_T_s = Berechnung_Source_Klima_Q_T_s(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                    .Q_source_Klima.Q_T.Q_T_z = Berechnung_Source_Klima_Q_T_z(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                    .Q_source_Klima.Q_V.Q_V_inf = Berechnung_Source_Klima_Q_V_inf(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                    .Q_source_Klima.Q_V.Q_V_win = Berechnung_Source_Klima_Q_V_win(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                    .Q_source_Klima.Q_S.Q_S_tr = Berechnung_Source_Klima_Q_S_tr(VarNutzung.Nutz)
                    .Q_source_Klima.Q_S.Q_S_op = Berechnung_Source_Klima_Q_S_op(VarNutzung.Nutz)
                    .Q_source_Klima.Q_S.Q_S_ti = Berechnung_Source_Klima_Q_S_ti(VarNutzung.Nutz)
                    ' Internal sources are split by the residential flag. Non-residential zones
                    ' get separate person, lighting, facility and goods terms, while residential
                    ' zones get the single Q_L_WB term.
                    If DLL_Wohnbau = False Then .Q_source_Klima.Q_L_source.Q_L_p = Berechnung_Source_Klima_Q_L_p(VarNutzung.Nutz)
                    If DLL_Wohnbau = False Then .Q_source_Klima.Q_L_source.Q_L_L = Berechnung_Source_Klima_Q_L_L(VarNutzung.Nutz)
                    If DLL_Wohnbau = False Then .Q_source_Klima.Q_L_source.Q_L_fac = Berechnung_Source_Klima_Q_L_fac(VarNutzung.Nutz)
                    If DLL_Wohnbau = False Then .Q_source_Klima.Q_L_source.Q_L_goods = Berechnung_Source_Klima_Q_L_goods(VarNutzung.Nutz)
                    If DLL_Wohnbau = True Then .Q_source_Klima.Q_L_source.Q_L_WB = Berechnung_Source_Klima_Q_L_WB(VarNutzung.Nutz, .Bilanzanteil_Normal)

                    .Q_sink_Klima.Q_T.Value = Addition(.Q_sink_Klima.Q_T.Q_T_e, .Q_sink_Klima.Q_T.Q_T_u, .Q_sink_Klima.Q_T.Q_T_z, .Q_sink_Klima.Q_T.Q_T_s)
                    .Q_sink_Klima.Q_V.Value = Addition(.Q_sink_Klima.Q_V.Q_V_inf, .Q_sink_Klima.Q_V.Q_V_win)
                    .Q_sink_Klima.Q_L_sink.Value = Addition(.Q_sink_Klima.Q_L_sink.Q_L_fac, .Q_sink_Klima.Q_L_sink.Q_L_goods)
                    .Q_sink_Klima.Value = Addition(.Q_sink_Klima.Q_T.Value, .Q_sink_Klima.Q_V.Value, .Q_sink_Klima.Q_L_sink.Value)
                    .Q_source_Klima.Q_S.Value = Addition(.Q_source_Klima.Q_S.Q_S_op, .Q_source_Klima.Q_S.Q_S_tr, .Q_source_Klima.Q_S.Q_S_ti)
                    .Q_source_Klima.Q_T.Value = Addition(.Q_source_Klima.Q_T.Q_T_e, .Q_source_Klima.Q_T.Q_T_u, .Q_source_Klima.Q_T.Q_T_z, .Q_source_Klima.Q_T.Q_T_s)
                    .Q_source_Klima.Q_V.Value = Addition(.Q_source_Klima.Q_V.Q_V_inf, .Q_source_Klima.Q_V.Q_V_win)
                    ' All five internal-source fields enter the aggregate, including the ones the
                    ' residential flag skipped above. In either zone type, the fields not assigned
                    ' in this block contribute their existing contents.
                    .Q_source_Klima.Q_L_source.Value = Addition(.Q_source_Klima.Q_L_source.Q_L_p, .Q_source_Klima.Q_L_source.Q_L_L, .Q_source_Klima.Q_L_source.Q_L_fac, .Q_source_Klima.Q_L_source.Q_L_goods, .Q_source_Klima.Q_L_source.Q_L_WB)
                    .Q_source_Klima.Value = Addition(.Q_source_Klima.Q_S.Value, .Q_source_Klima.Q_T.Value, .Q_source_Klima.Q_V.Value, .Q_source_Klima.Q_L_source.Value)
                    ' The mechanical-ventilation sink is computed after the overall sink Value, so
                    ' it is not part of Q_sink_Klima.Value. Instead it is passed to
                    ' Berechnung_Q_c_max as its own argument, next to the sink and source totals.
                    .Q_sink_Klima.Q_V.Q_V_mech = Berechnung_Sink_Klima_Q_V_mech(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                    .Q_c_max = Berechnung_Q_c_max(VarNutzung.Nutz, .Q_sink_Klima.Value, .Q_source_Klima.Value, .Q_sink_Klima.Q_V.Q_V_mech)
                Case Else
                    ' Zones without cooling (Konditonierung other than 2 or 3) get Q_c_max from
                    ' Nullnummer(0). Later cooling-time steps therefore always have a defined
                    ' input.
                    .Q_c_max = Nullnummer(0)
                End Select

                ' Heating balance for Konditonierung 1 or 3. Each term is computed as a Normal/WE
                ' pair: the profile, its year share and its heating balance temperature go into
                ' the same method. The pairs are then aggregated, utilisation factors are applied
                ' and heating demand is derived.
                Select Case .Konditonierung
                Case 1, 3
                    .Q_sink_Normal.Q_T.Q_T_e = Berechnung_Sink_Q_T_e(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                    .Q_sink_WE.Q_T.Q_T_e = Berechnung_Sink_Q_T_e(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE)
                    ' The trailing False marks these unheated, adjacent-zone and ground
                    ' transmission calls as heating. The cooling block below calls the same
                    ' methods with True. Berechnung_Sink_Q_T_z receives no temperature argument,
                    ' only the profile, share and flag.
                    .Q_sink_Normal.Q_T.Q_T_u = Berechnung_Sink_Q_T_u(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal, False)
                    .Q_sink_WE.Q_T.Q_T_u = Berechnung_Sink_Q_T_u(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE, False)
                    .Q_sink_Normal.Q_T.Q_T_z = Berechnung_Sink_Q_T_z(VarNutzung.Nutz, .Bilanzanteil_Normal, False)
                    .Q_sink_WE.Q_T.Q_T_z = Berechnung_Sink_Q_T_z(VarNutzung.WE, .Bilanzanteil_WE, False)
                    .Q_sink_Normal.Q_T.Q_T_s = Berechnung_Sink_Q_T_s(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal, False)
                    .Q_sink_WE.Q_T.Q_T_s = Berechnung_Sink_Q_T_s(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE, False)
                    .Q_sink_Normal.Q_V.Q_V_inf = Berechnung_Sink_Q_V_inf(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                    .Q_sink_WE.Q_V.Q_V_inf = Berechnung_Sink_Q_V_inf(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE)
                    .Q_sink_Normal.Q_V.Q_V_win = Berechnung_Sink_Q_V_win(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                    .Q_sink_WE.Q_V.Q_V_win = Berechnung_Sink_Q_V_win(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE)
                    .Q_sink_Normal.Q_V.Q_V_mech = Berechnung_Sink_Q_V_mech(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                    .Q_sink_WE.Q_V.Q_V_mech = Berechnung_Sink_Q_V_mech(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE)
                    ' Q_V_z takes only the profile and share, with no temperature. It is an
                    ' additional ventilation sink that the Klima block does not have.
                    .Q_sink_Normal.Q_V.Q_V_z = Berechnung_Sink_Q_V_z(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_sink_WE.Q_V.Q_V_z = Berechnung_Sink_Q_V_z(VarNutzung.WE, .Bilanzanteil_WE)
                    .Q_sink_Normal.Q_S.Q_S_op = Berechnung_Sink_Q_S_op(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_sink_WE.Q_S.Q_S_op = Berechnung_Sink_Q_S_op(VarNutzung.WE, .Bilanzanteil_WE)
                    ' Both Q_I_c here and Q_L_h in the source block receive DLL_Anzahl_Durchlauf,
                    ' so their values can vary from one call of Berechnung to the next. The other
                    ' terms in this block do not take it.
                    .Q_sink_Normal.Q_L_sink.Q_L_c = Berechnung_Sink_Q_I_c(VarNutzung.Nutz, .Bilanzanteil_Normal, DLL_Anzahl_Durchlauf)
                    .Q_sink_WE.Q_L_sink.Q_L_c = Berechnung_Sink_Q_I_c(VarNutzung.WE, .Bilanzanteil_WE, DLL_Anzahl_Durchlauf)
                    .Q_sink_Normal.Q_L_sink.Q_L_fac = Berechnung_Sink_Q_I_fac(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_sink_WE.Q_L_sink.Q_L_fac = Berechnung_Sink_Q_I_fac(VarNutzung.WE, .Bilanzanteil_WE)
                    .Q_sink_Normal.Q_L_sink.Q_L_goods = Berechnung_Sink_Q_I_goods(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_sink_WE.Q_L_sink.Q_L_goods = Berechnung_Sink_Q_I_goods(VarNutzung.WE, .Bilanzanteil_WE)
                    ' Q_C is filled only when the zone has weekend use. It goes on the
                    ' normal-profile sink and is computed at the weekend heating temperature,
                    ' while the weekend sink's Q_C is set from Nullnummer(0) in both cases.
                    If .Wochenendnutzung = True Then
                        .Q_sink_Normal.Q_C_sink.Q_C = Berechnung_Sink_Q_C(VarNutzung.Nutz, .Bilanzinnentemperatur_Heiz_WE)
                        .Q_sink_WE.Q_C_sink.Q_C = Nullnummer(0)
                    Else
                        .Q_sink_Normal.Q_C_sink.Q_C = Nullnummer(0)
                        .Q_sink_WE.Q_C_sink.Q_C = Nullnummer(0)
                    End If


                    ' The source side of the heating balance uses the same Normal/WE pairing.
                    ' Solar terms take only the profile and share, and transmission and
                    ' ventilation terms also take the heating temperature.
                    .Q_source_Normal.Q_S.Q_S_tr = Berechnung_Source_Q_S_tr(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_source_WE.Q_S.Q_S_tr = Berechnung_Source_Q_S_tr(VarNutzung.WE, .Bilanzanteil_WE)
                    .Q_source_Normal.Q_S.Q_S_op = Berechnung_Source_Q_S_op(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_source_WE.Q_S.Q_S_op = Berechnung_Source_Q_S_op(VarNutzung.WE, .Bilanzanteil_WE)
                    .Q_source_Normal.Q_S.Q_S_ti = Berechnung_Source_Q_S_ti(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_source_WE.Q_S.Q_S_ti = Berechnung_Source_Q_S_ti(VarNutzung.WE, .Bilanzanteil_WE)
                    .Q_source_Normal.Q_T.Q_T_e = Berechnung_Source_Q_T_e(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                    .Q_source_WE.Q_T.Q_T_e = Berechnung_Source_Q_T_e(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE)
                    ' The heating-mode False flag is passed to the unheated, adjacent-zone and
                    ' ground source terms, as on the sink side. Unlike its sink counterpart,
                    ' Berechnung_Source_Q_T_z does take the balance temperature.
                    .Q_source_Normal.Q_T.Q_T_u = Berechnung_Source_Q_T_u(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal, False)
                    .Q_source_WE.Q_T.Q_T_u = Berechnung_Source_Q_T_u(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE, False)
                    .Q_source_Normal.Q_T.Q_T_z = Berechnung_Source_Q_T_z(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal, False)
                    .Q_source_WE.Q_T.Q_T_z = Berechnung_Source_Q_T_z(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE, False)
                    .Q_source_Normal.Q_T.Q_T_s = Berechnung_Source_Q_T_s(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal, False)
                    .Q_source_WE.Q_T.Q_T_s = Berechnung_Source_Q_T_s(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE, False)
                    .Q_source_Normal.Q_V.Q_V_inf = Berechnung_Source_Q_V_inf(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                    .Q_source_WE.Q_V.Q_V_inf = Berechnung_Source_Q_V_inf(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE)
                    .Q_source_Normal.Q_V.Q_V_win = Berechnung_Source_Q_V_win(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                    .Q_source_WE.Q_V.Q_V_win = Berechnung_Source_Q_V_win(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE)
                    .Q_source_Normal.Q_V.Q_V_mech = Berechnung_Source_Q_V_mech(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                    .Q_source_WE.Q_V.Q_V_mech = Berechnung_Source_Q_V_mech(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE, .Bilanzinnentemperatur_Kuehl_WE)
                    .Q_source_Normal.Q_V.Q_V_z = Berechnung_Source_Q_V_z(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_source_WE.Q_V.Q_V_z = Berechnung_Source_Q_V_z(VarNutzung.WE, .Bilanzanteil_WE)
                    ' The normal-day call passes a fixed 100 where the weekend call passes the
                    ' zone's Berechnung_Aktiv_Personen_WE_Wert. The Aktiv flag for each profile
                    ' comes from the zone. Facility and goods gains below follow the same pattern.
                    If DLL_Wohnbau = False Then .Q_source_Normal.Q_L_source.Q_L_p = Berechnung_Source_Q_L_p(VarNutzung.Nutz, .Bilanzanteil_Normal, .Berechnung_Aktiv_Personen_Normal, 100)
                    If DLL_Wohnbau = False Then .Q_source_WE.Q_L_source.Q_L_p = Berechnung_Source_Q_L_p(VarNutzung.WE, .Bilanzanteil_WE, .Berechnung_Aktiv_Personen_WE, .Berechnung_Aktiv_Personen_WE_Wert)

                    ' Lighting gains are always switched on for the normal profile (literal True).
                    ' For the weekend profile they follow the zone's Beleuchtung_WE_eingeschaltet
                    ' setting.
                    If DLL_Wohnbau = False Then .Q_source_Normal.Q_L_source.Q_L_L = Berechnung_Source_Q_L_L(VarNutzung.Nutz, .Bilanzanteil_Normal, True)
                    If DLL_Wohnbau = False Then .Q_source_WE.Q_L_source.Q_L_L = Berechnung_Source_Q_L_L(VarNutzung.WE, .Bilanzanteil_WE, .Beleuchtung_WE_eingeschaltet)
                    If DLL_Wohnbau = False Then .Q_source_Normal.Q_L_source.Q_L_fac = Berechnung_Source_Q_L_fac(VarNutzung.Nutz, .Bilanzanteil_Normal, .Berechnung_Aktiv_Geraete_Normal, 100)
                    If DLL_Wohnbau = False Then .Q_source_WE.Q_L_source.Q_L_fac = Berechnung_Source_Q_L_fac(VarNutzung.WE, .Bilanzanteil_WE, .Berechnung_Aktiv_Geraete_WE, .Berechnung_Aktiv_Geraete_WE_Wert)
                    If DLL_Wohnbau = False Then .Q_source_Normal.Q_L_source.Q_L_goods = Berechnung_Source_Q_L_goods(VarNutzung.Nutz, .Bilanzanteil_Normal, .Berechnung_Aktiv_Stofftransport_Normal, 100)
                    If DLL_Wohnbau = False Then .Q_source_WE.Q_L_source.Q_L_goods = Berechnung_Source_Q_L_goods(VarNutzung.WE, .Bilanzanteil_WE, .Berechnung_Aktiv_Stofftransport_WE, .Berechnung_Aktiv_Stofftransport_WE_Wert)

                    ' Residential zones use the single Q_L_WB gain per profile instead of the four
                    ' non-residential terms. Q_L_h below is computed for both zone types.
                    If DLL_Wohnbau = True Then .Q_source_Normal.Q_L_source.Q_L_WB = Berechnung_Source_Q_L_WB(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    If DLL_Wohnbau = True Then .Q_source_WE.Q_L_source.Q_L_WB = Berechnung_Source_Q_L_WB(VarNutzung.WE, .Bilanzanteil_WE)
                    .Q_source_Normal.Q_L_source.Q_L_h = Berechnung_Source_Q_L_h(VarNutzung.Nutz, .Bilanzanteil_Normal, DLL_Anzahl_Durchlauf)
                    .Q_source_WE.Q_L_source.Q_L_h = Berechnung_Source_Q_L_h(VarNutzung.WE, .Bilanzanteil_WE, DLL_Anzahl_Durchlauf)

                    ' Group aggregates for the heating sinks, first transmission, then ventilation
                    ' including mech and z, then internal sinks. The Normal and WE values are
                    ' formed side by side.
                    .Q_sink_Normal.Q_T.Value = Addition(.Q_sink_Normal.Q_T.Q_T_e, .Q_sink_Normal.Q_T.Q_T_u, .Q_sink_Normal.Q_T.Q_T_z, .Q_sink_Normal.Q_T.Q_T_s)
                    .Q_sink_WE.Q_T.Value = Addition(.Q_sink_WE.Q_T.Q_T_e, .Q_sink_WE.Q_T.Q_T_u, .Q_sink_WE.Q_T.Q_T_z, .Q_sink_WE.Q_T.Q_T_s)

                    .Q_sink_Normal.Q_V.Value = Addition(.Q_sink_Normal.Q_V.Q_V_inf, .Q_sink_Normal.Q_V.Q_V_win, .Q_sink_Normal.Q_V.Q_V_mech, .Q_sink_Normal.Q_V.Q_V_z)
                    .Q_sink_WE.Q_V.Value = Addition(.Q_sink_WE.Q_V.Q_V_inf, .Q_sink_WE.Q_V.Q_V_win, .Q_sink_WE.Q_V.Q_V_mech, .Q_sink_WE.Q_V.Q_V_z)

                    .Q_sink_Normal.Q_L_sink.Value = Addition(.Q_sink_Normal.Q_L_sink.Q_L_c, .Q_sink_Normal.Q_L_sink.Q_L_fac, .Q_sink_Normal.Q_L_sink.Q_L_goods)
                    .Q_sink_WE.Q_L_sink.Value = Addition(.Q_sink_WE.Q_L_sink.Q_L_c, .Q_sink_WE.Q_L_sink.Q_L_fac, .Q_sink_WE.Q_L_sink.Q_L_goods)

                    ' The solar sink group has a single component, so its Value is copied directly
                    ' instead of going through Addition.
                    .Q_sink_Normal.Q_S.Value = .Q_sink_Normal.Q_S.Q_S_op
                    .Q_sink_WE.Q_S.Value = .Q_sink_WE.Q_S.Q_S_op

                    .Q_sink_Normal.Q_C_sink.Value = .Q_sink_Normal.Q_C_sink.Q_C
                    .Q_sink_WE.Q_C_sink.Value = .Q_sink_WE.Q_C_sink.Q_C

                    .Q_sink_Normal.Value = Addition(.Q_sink_Normal.Q_T.Value, .Q_sink_Normal.Q_V.Value, .Q_sink_Normal.Q_L_sink.Value, .Q_sink_Normal.Q_S.Value, .Q_sink_Normal.Q_C_sink.Q_C)
                    .Q_sink_WE.Value = Addition(.Q_sink_WE.Q_T.Value, .Q_sink_WE.Q_V.Value, .Q_sink_WE.Q_L_sink.Value, .Q_sink_WE.Q_S.Value, .Q_sink_WE.Q_C_sink.Q_C)

                    .Q_source_Normal.Q_S.Value = Addition(.Q_source_Normal.Q_S.Q_S_op, .Q_source_Normal.Q_S.Q_S_tr, .Q_source_Normal.Q_S.Q_S_ti)
                    .Q_source_WE.Q_S.Value = Addition(.Q_source_WE.Q_S.Q_S_op, .Q_source_WE.Q_S.Q_S_tr, .Q_source_WE.Q_S.Q_S_ti)

                    .Q_source_Normal.Q_T.Value = Addition(.Q_source_Normal.Q_T.Q_T_e, .Q_source_Normal.Q_T.Q_T_u, .Q_source_Normal.Q_T.Q_T_z, .Q_source_Normal.Q_T.Q_T_s)
                    .Q_source_WE.Q_T.Value = Addition(.Q_source_WE.Q_T.Q_T_e, .Q_source_WE.Q_T.Q_T_u, .Q_source_WE.Q_T.Q_T_z, .Q_source_WE.Q_T.Q_T_s)

                    .Q_source_Normal.Q_V.Value = Addition(.Q_source_Normal.Q_V.Q_V_inf, .Q_source_Normal.Q_V.Q_V_win, .Q_source_Normal.Q_V.Q_V_mech, .Q_source_Normal.Q_V.Q_V_z)
                    .Q_source_WE.Q_V.Value = Addition(.Q_source_WE.Q_V.Q_V_inf, .Q_source_WE.Q_V.Q_V_win, .Q_source_WE.Q_V.Q_V_mech, .Q_source_WE.Q_V.Q_V_z)

                    ' The internal-source aggregate includes Q_L_h and Q_L_WB next to the four
                    ' non-residential terms. Fields the residential flag skipped keep their prior
                    ' contents.
                    .Q_source_Normal.Q_L_source.Value = Addition(.Q_source_Normal.Q_L_source.Q_L_p, .Q_source_Normal.Q_L_source.Q_L_L, .Q_source_Normal.Q_L_source.Q_L_fac, .Q_source_Normal.Q_L_source.Q_L_goods, .Q_source_Normal.Q_L_source.Q_L_h, .Q_source_Normal.Q_L_source.Q_L_WB)
                    .Q_source_WE.Q_L_source.Value = Addition(.Q_source_WE.Q_L_source.Q_L_p, .Q_source_WE.Q_L_source.Q_L_L, .Q_source_WE.Q_L_source.Q_L_fac, .Q_source_WE.Q_L_source.Q_L_goods, .Q_source_WE.Q_L_source.Q_L_h, .Q_source_WE.Q_L_source.Q_L_WB)

                    .Q_source_Normal.Value = Addition(.Q_source_Normal.Q_S.Value, .Q_source_Normal.Q_T.Value, .Q_source_Normal.Q_V.Value, .Q_source_Normal.Q_L_source.Value)
                    .Q_source_WE.Value = Addition(.Q_source_WE.Q_S.Value, .Q_source_WE.Q_T.Value, .Q_source_WE.Q_V.Value, .Q_source_WE.Q_L_source.Value)

                    .Q_h_Zeitkonstante_Normal = Nullnummer(Berechnung_Zeitkonstante(VarNutzung.Nutz))
                    .Q_h_Zeitkonstante_WE = Nullnummer(Berechnung_Zeitkonstante(VarNutzung.WE))
                    ' The utilisation factor takes the finished sink and source totals of its own
                    ' profile. False selects heating mode, and the cooling block calls it with
                    ' True.
                    .Q_h_Ausnutzungsgrad_Normal = Berechnung_Ausnutzungsgrad(VarNutzung.Nutz, .Q_sink_Normal.Value, .Q_source_Normal.Value, False)
                    .Q_h_Ausnutzungsgrad_WE = Berechnung_Ausnutzungsgrad(VarNutzung.WE, .Q_sink_WE.Value, .Q_source_WE.Value, False)
                    ' With weekend use, a correction delta is computed for both profiles and fed
                    ' into the heating demand. Both delta calls take the weekend sink and source
                    ' totals; the normal call differs in profile, temperature and a True flag.
                    If .Wochenendnutzung = True Then
                        .delta_Q_C_b_Normal = Berechnung_delta_Q_C_b(VarNutzung.Nutz, .Q_sink_WE.Value, .Q_source_WE.Value, .Bilanzinnentemperatur_Heiz_Normal, True)
                        .delta_Q_C_b_WE = Berechnung_delta_Q_C_b(VarNutzung.WE, .Q_sink_WE.Value, .Q_source_WE.Value, .Bilanzinnentemperatur_Heiz_WE, False)
                        .Q_h_b_Normal = Berechnung_Heizwaermebedarf(VarNutzung.Nutz, .Q_sink_Normal.Value, .Q_source_Normal.Value, .delta_Q_C_b_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                        .Q_h_b_WE = Berechnung_Heizwaermebedarf(VarNutzung.WE, .Q_sink_WE.Value, .Q_source_WE.Value, .delta_Q_C_b_WE, .Bilanzinnentemperatur_Heiz_WE)
                    Else
                        ' Without weekend use, both deltas are set from Nullnummer(0) and only the
                        ' normal profile gets a computed heating demand. The weekend demand is
                        ' also set from Nullnummer(0).
                        .delta_Q_C_b_Normal = Nullnummer(0)
                        .delta_Q_C_b_WE = Nullnummer(0)
                        .Q_h_b_Normal = Berechnung_Heizwaermebedarf(VarNutzung.Nutz, .Q_sink_Normal.Value, .Q_source_Normal.Value, .delta_Q_C_b_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                        .Q_h_b_WE = Nullnummer(0)
                    End If
                    .Q_h_b = Addition(.Q_h_b_WE, .Q_h_b_Normal)
                    ' In a Vorbemessung pass, the heating demand and all ventilation coefficients
                    ' are copied into Vorbemessung_* fields. These hold the values of the pass in
                    ' which the flag was set, and later passes without the flag leave them
                    ' unchanged.
                    If DLL_Vorbemessung = True Then
                        .Vorbemessung_Q_h_b = .Q_h_b
                        .Vorbemessung_H_V_inf_Normal = .H_V_inf_Normal

                        .Vorbemessung_H_V_win_Normal = .H_V_win_Normal

                        .Vorbemessung_H_V_win_seasonal_Normal = .H_V_win_seasonal_Normal
                        .Vorbemessung_H_V_mech_Normal = .H_V_mech_Normal
                        .Vorbemessung_H_V_inf_WE = .H_V_inf_WE

                        .Vorbemessung_H_V_win_WE = .H_V_win_WE
                        .Vorbemessung_H_V_win_seasonal_WE = .H_V_win_seasonal_WE
                        .Vorbemessung_H_V_mech_WE = .H_V_mech_WE
                        .Vorbemessung_H_V_z = .H_V_z
                        ' The ventilation heating period is derived from the snapshot value just
                        ' stored, not from .Q_h_b directly. The snapshot assignment must therefore
                        ' stay above this line.
                        .Vorbemessung_Heizperiode_fuer_Lueftung = Berechnung_Heizperiode_fuer_Lueftung(.Vorbemessung_Q_h_b)

                    End If

                Case Else
                    ' Zones without heating get all three heating-demand fields from
                    ' Nullnummer(0). The heating-time and operating-day calculations at the end
                    ' still run and read these values.
                    .Q_h_b_Normal = Nullnummer(0)
                    .Q_h_b_WE = Nullnummer(0)
                    .Q_h_b = Nullnummer(0)
                End Select

                ' Cooling balance for Konditonierung 2 or 3. It mirrors the heating block term for
                ' term but uses the cooling balance temperatures and stores into the Kuehl_* sink
                ' and source objects, so heating results are not overwritten.
                Select Case .Konditonierung
                Case 2, 3
                    ' Same methods as the heating block, now with cooling temperatures. The True
                    ' flags on the unheated, adjacent-zone and ground terms switch those methods
                    ' to cooling mode.
                    .Q_sink_Kuehl_Normal.Q_T.Q_T_e = Berechnung_Sink_Q_T_e(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                    .Q_sink_Kuehl_WE.Q_T.Q_T_e = Berechnung_Sink_Q_T_e(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE)
                    .Q_sink_Kuehl_Normal.Q_T.Q_T_u = Berechnung_Sink_Q_T_u(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal, True)
                    .Q_sink_Kuehl_WE.Q_T.Q_T_u = Berechnung_Sink_Q_T_u(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE, True)
                    .Q_sink_Kuehl_Normal.Q_T.Q_T_z = Berechnung_Sink_Q_T_z(VarNutzung.Nutz, .Bilanzanteil_Normal, True)
                    .Q_sink_Kuehl_WE.Q_T.Q_T_z = Berechnung_Sink_Q_T_z(VarNutzung.WE, .Bilanzanteil_WE, True)
                    .Q_sink_Kuehl_Normal.Q_T.Q_T_s = Berechnung_Sink_Q_T_s(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal, True)
                    .Q_sink_Kuehl_WE.Q_T.Q_T_s = Berechnung_Sink_Q_T_s(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE, True)
                    .Q_sink_Kuehl_Normal.Q_V.Q_V_inf = Berechnung_Sink_Q_V_inf(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                    .Q_sink_Kuehl_WE.Q_V.Q_V_inf = Berechnung_Sink_Q_V_inf(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE)
                    .Q_sink_Kuehl_Normal.Q_V.Q_V_win = Berechnung_Sink_Q_V_win(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                    .Q_sink_Kuehl_WE.Q_V.Q_V_win = Berechnung_Sink_Q_V_win(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE)
                    .Q_sink_Kuehl_Normal.Q_V.Q_V_mech = Berechnung_Sink_Q_V_mech(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                    .Q_sink_Kuehl_WE.Q_V.Q_V_mech = Berechnung_Sink_Q_V_mech(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE)
                    .Q_sink_Kuehl_Normal.Q_V.Q_V_z = Berechnung_Sink_Q_V_z(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_sink_Kuehl_WE.Q_V.Q_V_z = Berechnung_Sink_Q_V_z(VarNutzung.WE, .Bilanzanteil_WE)
                    .Q_sink_Kuehl_Normal.Q_L_sink.Q_L_c = Berechnung_Sink_Q_I_c(VarNutzung.Nutz, .Bilanzanteil_Normal, DLL_Anzahl_Durchlauf)
                    .Q_sink_Kuehl_WE.Q_L_sink.Q_L_c = Berechnung_Sink_Q_I_c(VarNutzung.WE, .Bilanzanteil_WE, DLL_Anzahl_Durchlauf)
                    .Q_sink_Kuehl_Normal.Q_L_sink.Q_L_fac = Berechnung_Sink_Q_I_fac(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_sink_Kuehl_WE.Q_L_sink.Q_L_fac = Berechnung_Sink_Q_I_fac(VarNutzung.WE, .Bilanzanteil_WE)
                    .Q_sink_Kuehl_Normal.Q_L_sink.Q_L_goods = Berechnung_Sink_Q_I_goods(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_sink_Kuehl_WE.Q_L_sink.Q_L_goods = Berechnung_Sink_Q_I_goods(VarNutzung.WE, .Bilanzanteil_WE)
                    .Q_sink_Kuehl_Normal.Q_S.Q_S_op = Berechnung_Sink_Q_S_op(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_sink_Kuehl_WE.Q_S.Q_S_op = Berechnung_Sink_Q_S_op(VarNutzung.WE, .Bilanzanteil_WE)
                    ' In the cooling balance, Q_C is always set from Nullnummer(0) for both
                    ' profiles, whatever the weekend-use setting.
                    .Q_sink_Kuehl_Normal.Q_C_sink.Q_C = Nullnummer(0)
                    .Q_sink_Kuehl_WE.Q_C_sink.Q_C = Nullnummer(0)

                    ' The source terms for cooling use the same argument patterns as the heating
                    ' sources. This includes the True flag for the boundary terms and the
                    ' heating-and-cooling temperature pair for mechanical ventilation.
                    .Q_source_Kuehl_Normal.Q_T.Q_T_e = Berechnung_Source_Q_T_e(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                    .Q_source_Kuehl_WE.Q_T.Q_T_e = Berechnung_Source_Q_T_e(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE)
                    .Q_source_Kuehl_Normal.Q_T.Q_T_u = Berechnung_Source_Q_T_u(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal, True)
                    .Q_source_Kuehl_WE.Q_T.Q_T_u = Berechnung_Source_Q_T_u(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE, True)
                    .Q_source_Kuehl_Normal.Q_T.Q_T_z = Berechnung_Source_Q_T_z(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal, True)
                    .Q_source_Kuehl_WE.Q_T.Q_T_z = Berechnung_Source_Q_T_z(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE, True)
                    .Q_source_Kuehl_Normal.Q_T.Q_T_s = Berechnung_Source_Q_T_s(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal, True)
                    .Q_source_Kuehl_WE.Q_T.Q_T_s = Berechnung_Source_Q_T_s(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE, True)
                    .Q_source_Kuehl_Normal.Q_S.Q_S_tr = Berechnung_Source_Q_S_tr(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_source_Kuehl_WE.Q_S.Q_S_tr = Berechnung_Source_Q_S_tr(VarNutzung.WE, .Bilanzanteil_WE)
                    .Q_source_Kuehl_Normal.Q_S.Q_S_op = Berechnung_Source_Q_S_op(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_source_Kuehl_WE.Q_S.Q_S_op = Berechnung_Source_Q_S_op(VarNutzung.WE, .Bilanzanteil_WE)
                    .Q_source_Kuehl_Normal.Q_S.Q_S_ti = Berechnung_Source_Q_S_ti(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_source_Kuehl_WE.Q_S.Q_S_ti = Berechnung_Source_Q_S_ti(VarNutzung.WE, .Bilanzanteil_WE)
                    .Q_source_Kuehl_Normal.Q_V.Q_V_inf = Berechnung_Source_Q_V_inf(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                    .Q_source_Kuehl_WE.Q_V.Q_V_inf = Berechnung_Source_Q_V_inf(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE)
                    .Q_source_Kuehl_Normal.Q_V.Q_V_win = Berechnung_Source_Q_V_win(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                    .Q_source_Kuehl_WE.Q_V.Q_V_win = Berechnung_Source_Q_V_win(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE)
                    .Q_source_Kuehl_Normal.Q_V.Q_V_mech = Berechnung_Source_Q_V_mech(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                    .Q_source_Kuehl_WE.Q_V.Q_V_mech = Berechnung_Source_Q_V_mech(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE, .Bilanzinnentemperatur_Kuehl_WE)
                    .Q_source_Kuehl_Normal.Q_V.Q_V_z = Berechnung_Source_Q_V_z(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    .Q_source_Kuehl_WE.Q_V.Q_V_z = Berechnung_Source_Q_V_z(VarNutzung.WE, .Bilanzanteil_WE)
                    ' The internal gains follow the heating block exactly: 100 for the normal day
                    ' versus the zone's WE_Wert settings, lighting forced on for the normal
                    ' profile, and Q_L_WB only for residential zones.
                    If DLL_Wohnbau = False Then .Q_source_Kuehl_Normal.Q_L_source.Q_L_p = Berechnung_Source_Q_L_p(VarNutzung.Nutz, .Bilanzanteil_Normal, .Berechnung_Aktiv_Personen_Normal, 100)
                    If DLL_Wohnbau = False Then .Q_source_Kuehl_WE.Q_L_source.Q_L_p = Berechnung_Source_Q_L_p(VarNutzung.WE, .Bilanzanteil_WE, .Berechnung_Aktiv_Personen_WE, .Berechnung_Aktiv_Personen_WE_Wert)
                    If DLL_Wohnbau = False Then .Q_source_Kuehl_Normal.Q_L_source.Q_L_L = Berechnung_Source_Q_L_L(VarNutzung.Nutz, .Bilanzanteil_Normal, True)
                    If DLL_Wohnbau = False Then .Q_source_Kuehl_WE.Q_L_source.Q_L_L = Berechnung_Source_Q_L_L(VarNutzung.WE, .Bilanzanteil_WE, .Beleuchtung_WE_eingeschaltet)
                    If DLL_Wohnbau = False Then .Q_source_Kuehl_Normal.Q_L_source.Q_L_fac = Berechnung_Source_Q_L_fac(VarNutzung.Nutz, .Bilanzanteil_Normal, .Berechnung_Aktiv_Geraete_Normal, 100)
                    If DLL_Wohnbau = False Then .Q_source_Kuehl_WE.Q_L_source.Q_L_fac = Berechnung_Source_Q_L_fac(VarNutzung.WE, .Bilanzanteil_WE, .Berechnung_Aktiv_Geraete_WE, .Berechnung_Aktiv_Geraete_WE_Wert)
                    If DLL_Wohnbau = False Then .Q_source_Kuehl_Normal.Q_L_source.Q_L_goods = Berechnung_Source_Q_L_goods(VarNutzung.Nutz, .Bilanzanteil_Normal, .Berechnung_Aktiv_Stofftransport_Normal, 100)
                    If DLL_Wohnbau = False Then .Q_source_Kuehl_WE.Q_L_source.Q_L_goods = Berechnung_Source_Q_L_goods(VarNutzung.WE, .Bilanzanteil_WE, .Berechnung_Aktiv_Stofftransport_WE, .Berechnung_Aktiv_Stofftransport_WE_Wert)

                    If DLL_Wohnbau = True Then .Q_source_Kuehl_Normal.Q_L_source.Q_L_WB = Berechnung_Source_Q_L_WB(VarNutzung.Nutz, .Bilanzanteil_Normal)
                    If DLL_Wohnbau = True Then .Q_source_Kuehl_WE.Q_L_source.Q_L_WB = Berechnung_Source_Q_L_WB(VarNutzung.WE, .Bilanzanteil_WE)
                    .Q_source_Kuehl_Normal.Q_L_source.Q_L_h = Berechnung_Source_Q_L_h(VarNutzung.Nutz, .Bilanzanteil_Normal, DLL_Anzahl_Durchlauf)
                    .Q_source_Kuehl_WE.Q_L_source.Q_L_h = Berechnung_Source_Q_L_h(VarNutzung.WE, .Bilanzanteil_WE, DLL_Anzahl_Durchlauf)

                    ' The aggregation follows the same bottom-up order as the heating balance.
                    ' Group values are formed first and then combined into the Kuehl_* sink and
                    ' source totals.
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

                    .Q_source_Kuehl_Normal.Q_L_source.Value = Addition(.Q_source_Kuehl_Normal.Q_L_source.Q_L_p, .Q_source_Kuehl_Normal.Q_L_source.Q_L_L, .Q_source_Kuehl_Normal.Q_L_source.Q_L_fac, .Q_source_Kuehl_Normal.Q_L_source.Q_L_goods, .Q_source_Kuehl_Normal.Q_L_source.Q_L_h, .Q_source_Kuehl_Normal.Q_L_source.Q_L_WB)
                    .Q_source_Kuehl_WE.Q_L_source.Value = Addition(.Q_source_Kuehl_WE.Q_L_source.Q_L_p, .Q_source_Kuehl_WE.Q_L_source.Q_L_L, .Q_source_Kuehl_WE.Q_L_source.Q_L_fac, .Q_source_Kuehl_WE.Q_L_source.Q_L_goods, .Q_source_Kuehl_WE.Q_L_source.Q_L_h, .Q_source_Kuehl_WE.Q_L_source.Q_L_WB)

                    .Q_source_Kuehl_Normal.Value = Addition(.Q_source_Kuehl_Normal.Q_S.Value, .Q_source_Kuehl_Normal.Q_T.Value, .Q_source_Kuehl_Normal.Q_V.Value, .Q_source_Kuehl_Normal.Q_L_source.Value)
                    .Q_source_Kuehl_WE.Value = Addition(.Q_source_Kuehl_WE.Q_S.Value, .Q_source_Kuehl_WE.Q_T.Value, .Q_source_Kuehl_WE.Q_V.Value, .Q_source_Kuehl_WE.Q_L_source.Value)

                    .Q_c_Zeitkonstante_Normal = Nullnummer(Berechnung_Zeitkonstante(VarNutzung.Nutz))
                    .Q_c_Zeitkonstante_WE = Nullnummer(Berechnung_Zeitkonstante(VarNutzung.WE))
                    ' With True, the utilisation factor is computed in cooling mode from the
                    ' profile's cooling sink and source totals.
                    .Q_c_Ausnutzungsgrad_Normal = Berechnung_Ausnutzungsgrad(VarNutzung.Nutz, .Q_sink_Kuehl_Normal.Value, .Q_source_Kuehl_Normal.Value, True)
                    .Q_c_Ausnutzungsgrad_WE = Berechnung_Ausnutzungsgrad(VarNutzung.WE, .Q_sink_Kuehl_WE.Value, .Q_source_Kuehl_WE.Value, True)

                    ' With weekend use, both profiles get a cooling demand. Otherwise only the
                    ' normal profile is computed and the weekend demand is set from Nullnummer(0).
                    ' In both cases the zone total combines weekend and normal.
                    If .Wochenendnutzung = True Then
                        .Q_c_b_Normal = Berechnung_Kuehlbedarf(VarNutzung.Nutz, .Q_sink_Kuehl_Normal.Value, .Q_source_Kuehl_Normal.Value, .Q_source_Kuehl_Normal.Value, .Bilanzinnentemperatur_Kuehl_Normal)
                        .Q_c_b_WE = Berechnung_Kuehlbedarf(VarNutzung.WE, .Q_sink_Kuehl_WE.Value, .Q_source_Kuehl_WE.Value, .Q_source_Kuehl_WE.Value, .Bilanzinnentemperatur_Kuehl_WE)
                        .Q_c_b = Addition(.Q_c_b_WE, .Q_c_b_Normal)

                    Else
                        .Q_c_b_Normal = Berechnung_Kuehlbedarf(VarNutzung.Nutz, .Q_sink_Kuehl_Normal.Value, .Q_source_Kuehl_Normal.Value, .Q_source_Kuehl_Normal.Value, .Bilanzinnentemperatur_Kuehl_Normal)
                        .Q_c_b_WE = Nullnummer(0)
                        .Q_c_b = Addition(.Q_c_b_WE, .Q_c_b_Normal)
                    End If
                Case Else
                    .Q_c_b_Normal = Nullnummer(0)
                    .Q_c_b_WE = Nullnummer(0)
                    .Q_c_b = Nullnummer(0)
                End Select

                ' Heating-load block for Konditonierung 1 or 3. It uses the single Heiz
                ' temperature and the normal-use profile only, with no year shares, and produces
                ' Q_h_max. Q_h_max feeds the heating-time steps below.
                Select Case .Konditonierung
                Case 1, 3
                    ' Unlike the balance blocks, these sink methods take no year share. Q_T_z
                    ' takes no temperature either, and only transmission and ventilation sinks are
                    ' collected.
                    .Q_sink_Heiz.Q_T.Q_T_e = Berechnung_Sink_Heiz_Q_T_e(VarNutzung.Nutz, .Bilanzinnentemperatur_Heiz)
                    .Q_sink_Heiz.Q_T.Q_T_u = Berechnung_Sink_Heiz_Q_T_u(VarNutzung.Nutz, .Bilanzinnentemperatur_Heiz)
                    .Q_sink_Heiz.Q_T.Q_T_z = Berechnung_Sink_Heiz_Q_T_z(VarNutzung.Nutz)
                    .Q_sink_Heiz.Q_T.Q_T_s = Berechnung_Sink_Heiz_Q_T_s(VarNutzung.Nutz, .Bilanzinnentemperatur_Heiz)
                    .Q_sink_Heiz.Q_V.Q_V_inf = Berechnung_Sink_Heiz_Q_V_inf(VarNutzung.Nutz, .Bilanzinnentemperatur_Heiz)
                    .Q_sink_Heiz.Q_V.Q_V_win = Berechnung_Sink_Heiz_Q_V_win(VarNutzung.Nutz, .Bilanzinnentemperatur_Heiz)
                    .Q_sink_Heiz.Q_V.Q_V_mech = Berechnung_Sink_Heiz_Q_V_mech(VarNutzung.Nutz, .Bilanzinnentemperatur_Heiz)
                    .Q_sink_Heiz.Q_T.Value = Addition(.Q_sink_Heiz.Q_T.Q_T_e, .Q_sink_Heiz.Q_T.Q_T_u, .Q_sink_Heiz.Q_T.Q_T_z, .Q_sink_Heiz.Q_T.Q_T_s)
                    .Q_sink_Heiz.Q_V.Value = Addition(.Q_sink_Heiz.Q_V.Q_V_inf, .Q_sink_Heiz.Q_V.Q_V_win, .Q_sink_Heiz.Q_V.Q_V_mech)
                    ' Q_h_max combines only the transmission and ventilation group values. No
                    ' source terms and no overall sink Value are formed in this block.
                    .Q_h_max = Addition(.Q_sink_Heiz.Q_T.Value, .Q_sink_Heiz.Q_V.Value)
                Case Else
                    ' Without heating, Q_h_max is set from Nullnummer(0) so the heating-time calls
                    ' below still receive a defined value.
                    .Q_h_max = Nullnummer(0)
                End Select

                ' Heating and cooling times are derived per profile from that profile's demand,
                ' the zone's maximum load and the profile's year share. This is why the heating
                ' and cooling blocks above must finish first. Separate methods handle the Nutz and
                ' WE cases.
                .Heizzeit_Normal = Berechnung_Heizzeit_Nutz(.Q_h_b_Normal, .Q_h_max, .Bilanzanteil_Normal)
                .Heizzeit_WE = Berechnung_Heizzeit_WE(.Q_h_b_WE, .Q_h_max, .Bilanzanteil_WE)
                .Kuehlzeit_Normal = Berechnung_Kuehlzeit_Nutz(.Q_c_b_Normal, .Q_c_max, .Bilanzanteil_Normal)
                .Kuehlzeit_WE = Berechnung_Kuehlzeit_WE(.Q_c_b_WE, .Q_c_max, .Bilanzanteil_WE)
                ' Operating days are derived from each profile's heating time in two variants: the
                ' d_h_rB result and the Neu result. The Neu result feeds the operating hours
                ' below.
                .d_h_rB_Normal = Berechnung_Monatliche_Betriebstage(.Heizzeit_Normal, VarNutzung.Nutz)
                .d_h_rB_WE = Berechnung_Monatliche_Betriebstage(.Heizzeit_WE, VarNutzung.WE)
                .Betriebstage_Normal = Berechnung_Monatliche_Betriebstage_Neu(.Heizzeit_Normal, VarNutzung.Nutz)
                .Betriebstage_WE = Berechnung_Monatliche_Betriebstage_Neu(.Heizzeit_WE, VarNutzung.WE)

                ' Heating run times per profile depend only on the profile and are needed before
                ' the operating hours.
                .t_h_rL_T_Normal = Berechnung_Laufzeit_Heizung(VarNutzung.Nutz)
                .t_h_rL_T_WE = Berechnung_Laufzeit_Heizung(VarNutzung.WE)
                ' Operating hours combine each profile's run time with its Neu operating days.
                ' Both inputs must be computed on the lines above.
                .Betriebsstunden_Normal = Berechnung_Monatliche_Betriebsstunden_Neu(.t_h_rL_T_Normal, .Betriebstage_Normal, VarNutzung.Nutz)
                .Betriebsstunden_WE = Berechnung_Monatliche_Betriebsstunden_Neu(.t_h_rL_T_WE, .Betriebstage_WE, VarNutzung.WE)
                ' Residential zones also get mechanical-ventilation operating days per profile,
                ' derived from that profile's heating demand rather than from its heating time.
                If DLL_Wohnbau = True Then .d_rv_mech_Normal = Berechnung_Monatliche_Betriebstage_Wohnungslueftung(.Q_h_b_Normal, VarNutzung.Nutz)
                If DLL_Wohnbau = True Then .d_rv_mech_WE = Berechnung_Monatliche_Betriebstage_Wohnungslueftung(.Q_h_b_WE, VarNutzung.WE)

            End With
        End If

    End Sub


End Class
