Imports DLL_Structure
'2024-10-30

Partial Public Class Class_18599_2_2025

#Region "Berechnung Block (Klimabilanz)"

#Region "Berechnung"

    'Neu angepasst vom 09.09.2020
    Public Sub Berechnung()


        'Wichtig: Erst Baukörper berechnen
        'Gebäudedaten Berechnen (Wärmeübertragende Umfassungsfläche, Fensterflächenanteil,...)

        If DLL_Anbau = True Then
            'Bezugsdaten wurden von Gebäude vererbt --> Zonendaten sind Anteilig.
            With DLL_Zone
                ' The enclosing area comes first because HT_vorh two lines down takes
                ' .Umfassungsflaeche as an argument together with .Bruttovolumen. On this path the
                ' method stops after these envelope figures: no temperatures, balances, BEG limit
                ' values or operating times are written for the zone.
                .Umfassungsflaeche = Berechnung_Umfassungsflaeche() 'Alle Bestimmungsgrößen sind Anteilig
                .Fensterflaechenanteil = Berechnung_Fensterflaechenanteil()

                'Bestimmungsgrößen als Mittelwerte oder Prozentanteile der Zonen vom Gebäude
                .HT_vorh = Berechnung_HT_vorh(.Bruttovolumen, .Umfassungsflaeche)
                ' Averaged U-values are only formed for non-residential zones; residential zones
                ' keep whatever these members already hold. For each element kind (Opake,
                ' Transparent, Lichtband) the code fills a _vorh, a _zul and a _Flaeche member,
                ' and all nine calls take no arguments.
                If Not DLL_Wohnbau Then
                    .U_Durchschnitt_Opake_vorh = Berechnung_U_Durchschnitt_Opake_vorh() 'Je nach Typ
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

        ' Full balance path. The two If blocks test opposite values of DLL_Anbau, so in one call
        ' only one of them runs, and only this one goes on past the envelope figures.
        If DLL_Anbau = False Then

            With DLL_Zone
                ' Same envelope sequence as on the Anbau path; the enclosing area must again be
                ' stored before HT_vorh is computed from it.
                .Umfassungsflaeche = Berechnung_Umfassungsflaeche()
                .Fensterflaechenanteil = Berechnung_Fensterflaechenanteil()

                .HT_vorh = Berechnung_HT_vorh(.Bruttovolumen, .Umfassungsflaeche)
                ' Non-residential only. Besides the nine averages also computed on the Anbau path,
                ' this path fills the fifteen BEG limit values below.
                If Not DLL_Wohnbau Then
                    .U_Durchschnitt_Opake_vorh = Berechnung_U_Durchschnitt_Opake_vorh() 'Bestimmungsgrößen als Mittelwerte oder Prozentanteile
                    .U_Durchschnitt_Transparent_vorh = Berechnung_U_Durchschnitt_Transparent_vorh()
                    .U_Durchschnitt_Lichtband_vorh = Berechnung_U_Durchschnitt_Lichtband_vorh()
                    .U_Durchschnitt_Opake_zul = Berechnung_U_Durchschnitt_Opake_zul()
                    .U_Durchschnitt_Transparent_zul = Berechnung_U_Durchschnitt_Transparent_zul()
                    .U_Durchschnitt_Lichtband_zul = Berechnung_U_Durchschnitt_Lichtband_zul()

                    .U_Durchschnitt_Opake_Flaeche = Berechnung_U_Durchschnitt_Opake_Flaeche()
                    .U_Durchschnitt_Transparent_Flaeche = Berechnung_U_Durchschnitt_Transparent_Flaeche()
                    .U_Durchschnitt_Lichtband_Flaeche = Berechnung_U_Durchschnitt_Lichtband_Flaeche()

                    ' Opaque limit averages for the five levels 100, 85, 70, 55 and 40. Each call
                    ' receives the level as its only argument and the result goes to the BEG
                    ' member carrying the same number, so adding a level means adding both a
                    ' member and a call with a matching argument.
                    .U_Durchschnitt_BEG_100_Opake_zul = Berechnung_U_Durchschnitt_KfW_Opake_zul(100) 'KfW 100
                    .U_Durchschnitt_BEG_85_Opake_zul = Berechnung_U_Durchschnitt_KfW_Opake_zul(85) 'KfW 85
                    .U_Durchschnitt_BEG_70_Opake_zul = Berechnung_U_Durchschnitt_KfW_Opake_zul(70) 'KfW 70
                    .U_Durchschnitt_BEG_55_Opake_zul = Berechnung_U_Durchschnitt_KfW_Opake_zul(55) 'KfW 55
                    .U_Durchschnitt_BEG_40_Opake_zul = Berechnung_U_Durchschnitt_KfW_Opake_zul(40) 'KfW 40

                    ' Same five levels for transparent elements; the argument and the number in
                    ' the target member must match pairwise, e.g. 70 goes to
                    ' U_Durchschnitt_BEG_70_Transparent_zul.
                    .U_Durchschnitt_BEG_100_Transparent_zul = Berechnung_U_Durchschnitt_KfW_Transparent_zul(100) 'KfW 100
                    .U_Durchschnitt_BEG_85_Transparent_zul = Berechnung_U_Durchschnitt_KfW_Transparent_zul(85) 'KfW 85
                    .U_Durchschnitt_BEG_70_Transparent_zul = Berechnung_U_Durchschnitt_KfW_Transparent_zul(70) 'KfW 70
                    .U_Durchschnitt_BEG_55_Transparent_zul = Berechnung_U_Durchschnitt_KfW_Transparent_zul(55) 'KfW 55
                    .U_Durchschnitt_BEG_40_Transparent_zul = Berechnung_U_Durchschnitt_KfW_Transparent_zul(40) 'KfW 40

                    ' Lichtband limits follow the same pattern. Residential zones leave all
                    ' fifteen BEG members unchanged.
                    .U_Durchschnitt_BEG_100_Lichtband_zul = Berechnung_U_Durchschnitt_KfW_Lichtband_zul(100) 'KfW 100
                    .U_Durchschnitt_BEG_85_Lichtband_zul = Berechnung_U_Durchschnitt_KfW_Lichtband_zul(85) 'KfW 85
                    .U_Durchschnitt_BEG_70_Lichtband_zul = Berechnung_U_Durchschnitt_KfW_Lichtband_zul(70) 'KfW 70
                    .U_Durchschnitt_BEG_55_Lichtband_zul = Berechnung_U_Durchschnitt_KfW_Lichtband_zul(55) 'KfW 55
                    .U_Durchschnitt_BEG_40_Lichtband_zul = Berechnung_U_Durchschnitt_KfW_Lichtband_zul(40) 'KfW 40
                End If

                ' Berechnung_Bilanzinnentemperatur selects by index: 4 is used by the Klima
                ' balance, 5 by the heating load, 0 and 1 by the heating demand of normal and WE
                ' days, 2 and 3 by the cooling demand of normal and WE days. The cooling
                ' temperatures are also read by the mechanical ventilation source inside the
                ' heating demand, so all six must be set before any balance block.
                .Bilanzinnentemperatur_Klima = Berechnung_Bilanzinnentemperatur(4)
                .Bilanzinnentemperatur_Heiz = Berechnung_Bilanzinnentemperatur(5)
                .Bilanzinnentemperatur_Heiz_Normal = Berechnung_Bilanzinnentemperatur(0)
                .Bilanzinnentemperatur_Heiz_WE = Berechnung_Bilanzinnentemperatur(1)
                .Bilanzinnentemperatur_Kuehl_Normal = Berechnung_Bilanzinnentemperatur(2)
                .Bilanzinnentemperatur_Kuehl_WE = Berechnung_Bilanzinnentemperatur(3)

                ' Share of the year counted as normal use: annual usage days divided by 365. For
                ' example 250 usage days give 250 / 365 ≈ 0.685.
                .Bilanzanteil_Normal = .Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365
                ' The WE share is the remainder, about 0.315 in that example, so the two shares
                ' add up to 1. Every paired Normal/WE call below passes its own share, which
                ' splits the year between the two day types.
                .Bilanzanteil_WE = 1 - .Bilanzanteil_Normal


                'Berechnung vor der Konditonierung
                .H_T_D = Berechnung_H_T_D(VarNutzung.Nutz)
                ' Transmission coefficients, starting with H_T_D on the line above, are only
                ' computed for VarNutzung.Nutz; unlike the ventilation coefficients there are no
                ' WE versions of them.
                .H_T_UWB = Berechnung_H_T_UWB(VarNutzung.Nutz)
                .H_T_iu = Berechnung_H_T_iu(VarNutzung.Nutz)
                .H_T_z = Berechnung_H_T_z(VarNutzung.Nutz)
                .H_T_s = Berechnung_H_T_s(VarNutzung.Nutz)

                ' Ventilation coefficients come in two day types (Nutz and WE). Apart from H_V_z,
                ' each is stored both as a single value and as a _Monatswerte series.
                .H_V_inf_Normal = Berechnung_H_V_inf(VarNutzung.Nutz)
                .H_V_inf_Normal_Monatswerte = Berechnung_H_V_inf_Monatswerte(VarNutzung.Nutz)
                .H_V_win_Normal = Berechnung_H_V_win(VarNutzung.Nutz)
                .H_V_win_Normal_Monatswerte = Berechnung_H_V_win_Monatswerte(VarNutzung.Nutz)
                .H_V_win_seasonal_Normal = Berechnung_H_V_win_seasonal(VarNutzung.Nutz)
                .H_V_win_seasonal_Normal_Monatswerte = Berechnung_H_V_win_seasonal_Monatswerte(VarNutzung.Nutz)
                ' Berechnung_H_V_mech returns a structure whose H_V_mech_v member is the series.
                ' The single value is the Durchschnitt of that member, and the next line calls the
                ' function again to store the same member as the series. Both lines must pass the
                ' same VarNutzung, or the single value and the series would describe different day
                ' types.
                .H_V_mech_Normal = Durchschnitt(Berechnung_H_V_mech(VarNutzung.Nutz).H_V_mech_v)
                .H_V_mech_Normal_Monatswerte = Berechnung_H_V_mech(VarNutzung.Nutz).H_V_mech_v
                .H_V_inf_WE = Berechnung_H_V_inf(VarNutzung.WE)
                .H_V_inf_WE_Monatswerte = Berechnung_H_V_inf_Monatswerte(VarNutzung.WE)
                .H_V_win_WE = Berechnung_H_V_win(VarNutzung.WE)
                .H_V_win_WE_Monatswerte = Berechnung_H_V_win_Monatswerte(VarNutzung.WE)
                .H_V_win_seasonal_WE = Berechnung_H_V_win_seasonal(VarNutzung.WE)
                .H_V_win_seasonal_WE_Monatswerte = Berechnung_H_V_win_seasonal_Monatswerte(VarNutzung.WE)
                ' WE counterpart of the mechanical ventilation pair, built the same way:
                ' Durchschnitt of H_V_mech_v for the single value, the member itself for the
                ' series.
                .H_V_mech_WE = Durchschnitt(Berechnung_H_V_mech(VarNutzung.WE).H_V_mech_v)
                .H_V_mech_WE_Monatswerte = Berechnung_H_V_mech(VarNutzung.WE).H_V_mech_v
                ' H_V_z and the time constant Tau exist only for VarNutzung.Nutz. The Vorbemessung
                ' snapshot in the heating block copies H_V_z next to the other ventilation
                ' coefficients.
                .H_V_z = Berechnung_H_V_z(VarNutzung.Nutz)

                ' Tau is stored here, but the heating and cooling blocks call
                ' Berechnung_Zeitkonstante again for both day types instead of reading this
                ' member.
                .Tau = Berechnung_Zeitkonstante(VarNutzung.Nutz)

                If DLL_Referenzgebaeude And Not DLL_Vorbemessung Then
                    Dim Platzhalter As Integer = 0 'Platzhalter für Referenzgebäude
                End If

                '======================================================================================================================================
                '= Klimabilanzierung
                '======================================================================================================================================
                Select Case .Konditonierung
                    ' The Klima balance runs for Konditonierung 2 and 3 only. Every term uses
                    ' VarNutzung.Nutz and the single temperature .Bilanzinnentemperatur_Klima,
                    ' with no Bilanzanteil weighting and no WE split. Within this method only
                    ' Q_c_max from this block is read later, by the cooling-time step at the end.
                    Case 2, 3
                        '--------------------------------------------------------------------------------------------------------------------------------------
                        '- Senke
                        .Q_sink_Klima.Q_T.Q_T_e = Berechnung_Sink_Klima_Q_T_e(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                        .Q_sink_Klima.Q_T.Q_T_u = Berechnung_Sink_Klima_Q_T_u(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                        .Q_sink_Klima.Q_T.Q_T_s = Berechnung_Sink_Klima_Q_T_s(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                        .Q_sink_Klima.Q_T.Q_T_z = Berechnung_Sink_Klima_Q_T_z(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)

                        ' Only infiltration and window ventilation are computed before the totals;
                        ' the mechanical ventilation sink follows after them.
                        .Q_sink_Klima.Q_V.Q_V_inf = Berechnung_Sink_Klima_Q_V_inf(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                        .Q_sink_Klima.Q_V.Q_V_win = Berechnung_Sink_Klima_Q_V_win(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                        ' Internal sink terms Q_L_fac and Q_L_goods are only computed for
                        ' non-residential zones. The Q_L_sink total below adds them in every case,
                        ' so for residential zones it uses the values these members currently
                        ' hold.
                        If Not DLL_Wohnbau Then .Q_sink_Klima.Q_L_sink.Q_L_fac = Berechnung_Sink_Klima_Q_I_fac(VarNutzung.Nutz) '27.06.2024
                        If Not DLL_Wohnbau Then .Q_sink_Klima.Q_L_sink.Q_L_goods = Berechnung_Sink_Klima_Q_I_goods(VarNutzung.Nutz) '27.06.2024

                        '--------------------------------------------------------------------------------------------------------------------------------------
                        '- Quelle
                        .Q_source_Klima.Q_T.Q_T_e = Berechnung_Source_Klima_Q_T_e(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                        .Q_source_Klima.Q_T.Q_T_u = Berechnung_Source_Klima_Q_T_u(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                        .Q_source_Klima.Q_T.Q_T_s = Berechnung_Source_Klima_Q_T_s(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                        .Q_source_Klima.Q_T.Q_T_z = Berechnung_Source_Klima_Q_T_z(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)

                        .Q_source_Klima.Q_V.Q_V_inf = Berechnung_Source_Klima_Q_V_inf(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)
                        .Q_source_Klima.Q_V.Q_V_win = Berechnung_Source_Klima_Q_V_win(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima)

                        ' The three solar source terms take only the use variant, not the Klima
                        ' temperature, unlike the transmission and ventilation terms above them.
                        .Q_source_Klima.Q_S.Q_S_tr = Berechnung_Source_Klima_Q_S_tr(VarNutzung.Nutz)
                        .Q_source_Klima.Q_S.Q_S_op = Berechnung_Source_Klima_Q_S_op(VarNutzung.Nutz)
                        .Q_source_Klima.Q_S.Q_S_ti = Berechnung_Source_Klima_Q_S_ti(VarNutzung.Nutz)


                        ' Non-residential zones get person, lighting, facility and goods sources;
                        ' residential zones get the single Q_L_WB term instead, which additionally
                        ' receives the normal-use share. The Q_L_source total adds all five
                        ' members, so members not set for the zone type still enter it.
                        If Not DLL_Wohnbau Then .Q_source_Klima.Q_L_source.Q_L_p = Berechnung_Source_Klima_Q_L_p(VarNutzung.Nutz) '27.06.2024
                        If Not DLL_Wohnbau Then .Q_source_Klima.Q_L_source.Q_L_L = Berechnung_Source_Klima_Q_L_L(VarNutzung.Nutz) '27.06.2024
                        If Not DLL_Wohnbau Then .Q_source_Klima.Q_L_source.Q_L_fac = Berechnung_Source_Klima_Q_L_fac(VarNutzung.Nutz) '27.06.2024
                        If Not DLL_Wohnbau Then .Q_source_Klima.Q_L_source.Q_L_goods = Berechnung_Source_Klima_Q_L_goods(VarNutzung.Nutz) '27.06.2024
                        If DLL_Wohnbau Then .Q_source_Klima.Q_L_source.Q_L_WB = Berechnung_Source_Klima_Q_L_WB(VarNutzung.Nutz, .Bilanzanteil_Normal) '18.07.2024

                        ' Group totals are formed only after every component is set: Q_T from e,
                        ' u, z and s, Q_V from inf and win, Q_L_sink from fac and goods, and the
                        ' sink total from these three groups.
                        .Q_sink_Klima.Q_T.Value = Addition(.Q_sink_Klima.Q_T.Q_T_e, .Q_sink_Klima.Q_T.Q_T_u, .Q_sink_Klima.Q_T.Q_T_z, .Q_sink_Klima.Q_T.Q_T_s)
                        .Q_sink_Klima.Q_V.Value = Addition(.Q_sink_Klima.Q_V.Q_V_inf, .Q_sink_Klima.Q_V.Q_V_win)
                        .Q_sink_Klima.Q_L_sink.Value = Addition(.Q_sink_Klima.Q_L_sink.Q_L_fac, .Q_sink_Klima.Q_L_sink.Q_L_goods)
                        .Q_sink_Klima.Value = Addition(.Q_sink_Klima.Q_T.Value, .Q_sink_Klima.Q_V.Value, .Q_sink_Klima.Q_L_sink.Value)
                        ' Source totals: Q_S from op, tr and ti, then Q_T, Q_V and Q_L_source, and
                        ' the overall source from the four groups. Addition is called here with
                        ' two to five arguments.
                        .Q_source_Klima.Q_S.Value = Addition(.Q_source_Klima.Q_S.Q_S_op, .Q_source_Klima.Q_S.Q_S_tr, .Q_source_Klima.Q_S.Q_S_ti)
                        .Q_source_Klima.Q_T.Value = Addition(.Q_source_Klima.Q_T.Q_T_e, .Q_source_Klima.Q_T.Q_T_u, .Q_source_Klima.Q_T.Q_T_z, .Q_source_Klima.Q_T.Q_T_s)
                        .Q_source_Klima.Q_V.Value = Addition(.Q_source_Klima.Q_V.Q_V_inf, .Q_source_Klima.Q_V.Q_V_win)
                        .Q_source_Klima.Q_L_source.Value = Addition(.Q_source_Klima.Q_L_source.Q_L_p, .Q_source_Klima.Q_L_source.Q_L_L, .Q_source_Klima.Q_L_source.Q_L_fac,
                                                                     .Q_source_Klima.Q_L_source.Q_L_goods, .Q_source_Klima.Q_L_source.Q_L_WB)
                        .Q_source_Klima.Value = Addition(.Q_source_Klima.Q_S.Value, .Q_source_Klima.Q_T.Value, .Q_source_Klima.Q_V.Value, .Q_source_Klima.Q_L_source.Value)


                        ' The mechanical ventilation sink is computed after the totals and no
                        ' Addition call lists it, so it is part of neither Q_sink_Klima.Q_V.Value
                        ' nor Q_sink_Klima.Value. Berechnung_Q_c_max receives it as a separate
                        ' fourth argument next to the sink and source totals.
                        .Q_sink_Klima.Q_V.Q_V_mech = Berechnung_Sink_Klima_Q_V_mech(VarNutzung.Nutz, .Bilanzinnentemperatur_Klima) '20.03.2024


                        'Berechnung außerhalb der Schleife
                        .Q_c_max = Berechnung_Q_c_max(VarNutzung.Nutz, .Q_sink_Klima.Value, .Q_source_Klima.Value, .Q_sink_Klima.Q_V.Q_V_mech)

                    ' For any Konditonierung other than 2 or 3, Q_c_max gets Nullnummer(0). The
                    ' cooling-time step at the end still reads it.
                    Case Else
                        .Q_c_max = Nullnummer(0)

                End Select

                '======================================================================================================================================
                '= Heizwärmebedarf
                '======================================================================================================================================
                Select Case .Konditonierung
                    ' Heating demand for Konditonierung 1 and 3. Every term is computed twice:
                    ' once for VarNutzung.Nutz with Bilanzanteil_Normal and the normal heating
                    ' temperature, once for VarNutzung.WE with Bilanzanteil_WE and the WE heating
                    ' temperature. Keep both halves of each pair consistent when adding or
                    ' changing a term.
                    Case 1, 3
                        '--------------------------------------------------------------------------------------------------------------------------------------
                        '- Strahlungseintissalgrade wurden bereits ausgerchnet.
                        '03.08.2023
                        '- Senke
                        .Q_sink_Normal.Q_T.Q_T_e = Berechnung_Sink_Q_T_e(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                        .Q_sink_WE.Q_T.Q_T_e = Berechnung_Sink_Q_T_e(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE)
                        ' The trailing False on the Q_T_u, Q_T_z and Q_T_s sink calls is the same
                        ' flag the cooling block sets to True. Q_T_e has no such flag, and Q_T_z
                        ' takes no temperature.
                        .Q_sink_Normal.Q_T.Q_T_u = Berechnung_Sink_Q_T_u(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal, False)
                        .Q_sink_WE.Q_T.Q_T_u = Berechnung_Sink_Q_T_u(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE, False)
                        .Q_sink_Normal.Q_T.Q_T_z = Berechnung_Sink_Q_T_z(VarNutzung.Nutz, .Bilanzanteil_Normal, False)
                        .Q_sink_WE.Q_T.Q_T_z = Berechnung_Sink_Q_T_z(VarNutzung.WE, .Bilanzanteil_WE, False)
                        .Q_sink_Normal.Q_T.Q_T_s = Berechnung_Sink_Q_T_s(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal, False)
                        .Q_sink_WE.Q_T.Q_T_s = Berechnung_Sink_Q_T_s(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE, False)
                        ' Infiltration and window sinks take the day type's share and heating
                        ' temperature, just as the transmission terms do.
                        .Q_sink_Normal.Q_V.Q_V_inf = Berechnung_Sink_Q_V_inf(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                        .Q_sink_WE.Q_V.Q_V_inf = Berechnung_Sink_Q_V_inf(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE)
                        .Q_sink_Normal.Q_V.Q_V_win = Berechnung_Sink_Q_V_win(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                        .Q_sink_WE.Q_V.Q_V_win = Berechnung_Sink_Q_V_win(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE)

                        ' Here the mechanical and Q_V_z sinks belong to Q_V and enter its total,
                        ' unlike the mechanical term in the Klima balance. Q_V_z takes only the
                        ' variant and its share.
                        .Q_sink_Normal.Q_V.Q_V_mech = Berechnung_Sink_Q_V_mech(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                        .Q_sink_WE.Q_V.Q_V_mech = Berechnung_Sink_Q_V_mech(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE)
                        .Q_sink_Normal.Q_V.Q_V_z = Berechnung_Sink_Q_V_z(VarNutzung.Nutz, .Bilanzanteil_Normal)
                        .Q_sink_WE.Q_V.Q_V_z = Berechnung_Sink_Q_V_z(VarNutzung.WE, .Bilanzanteil_WE)

                        ' The sink side has one solar term, Q_S_op, which later becomes Q_S.Value
                        ' directly.
                        .Q_sink_Normal.Q_S.Q_S_op = Berechnung_Sink_Q_S_op(VarNutzung.Nutz, .Bilanzanteil_Normal)
                        .Q_sink_WE.Q_S.Q_S_op = Berechnung_Sink_Q_S_op(VarNutzung.WE, .Bilanzanteil_WE)

                        ' Q_L_c receives DLL_Anzahl_Durchlauf, so its result can depend on which
                        ' pass of the calculation this is; the source term Q_L_h receives the same
                        ' counter.
                        .Q_sink_Normal.Q_L_sink.Q_L_c = Berechnung_Sink_Q_I_c(VarNutzung.Nutz, .Bilanzanteil_Normal, DLL_Anzahl_Durchlauf)
                        .Q_sink_WE.Q_L_sink.Q_L_c = Berechnung_Sink_Q_I_c(VarNutzung.WE, .Bilanzanteil_WE, DLL_Anzahl_Durchlauf)
                        ' Unlike in the Klima block, the facility and goods sinks here are
                        ' computed for residential zones as well.
                        .Q_sink_Normal.Q_L_sink.Q_L_fac = Berechnung_Sink_Q_I_fac(VarNutzung.Nutz, .Bilanzanteil_Normal) '27.06.2024
                        .Q_sink_WE.Q_L_sink.Q_L_fac = Berechnung_Sink_Q_I_fac(VarNutzung.WE, .Bilanzanteil_WE) '27.06.2024
                        .Q_sink_Normal.Q_L_sink.Q_L_goods = Berechnung_Sink_Q_I_goods(VarNutzung.Nutz, .Bilanzanteil_Normal) '27.06.2024
                        .Q_sink_WE.Q_L_sink.Q_L_goods = Berechnung_Sink_Q_I_goods(VarNutzung.WE, .Bilanzanteil_WE) '27.06.2024

                        ' When Wochenendnutzung is set, Q_C is computed once, evaluated at the WE
                        ' heating temperature and stored on the normal-use sink; the WE sink gets
                        ' Nullnummer(0). Without weekend use both members get Nullnummer(0).
                        If .Wochenendnutzung Then
                            .Q_sink_Normal.Q_C_sink.Q_C = Berechnung_Sink_Q_C(VarNutzung.Nutz, .Bilanzinnentemperatur_Heiz_WE)
                            .Q_sink_WE.Q_C_sink.Q_C = Nullnummer(0)
                        Else
                            .Q_sink_Normal.Q_C_sink.Q_C = Nullnummer(0)
                            .Q_sink_WE.Q_C_sink.Q_C = Nullnummer(0)
                        End If

                        '--------------------------------------------------------------------------------------------------------------------------------------
                        '- Quelle
                        .Q_source_Normal.Q_S.Q_S_tr = Berechnung_Source_Q_S_tr(VarNutzung.Nutz, .Bilanzanteil_Normal)
                        ' Source terms use the same Normal/WE pairing. The three solar terms take
                        ' only variant and share.
                        .Q_source_WE.Q_S.Q_S_tr = Berechnung_Source_Q_S_tr(VarNutzung.WE, .Bilanzanteil_WE)
                        .Q_source_Normal.Q_S.Q_S_op = Berechnung_Source_Q_S_op(VarNutzung.Nutz, .Bilanzanteil_Normal)
                        .Q_source_WE.Q_S.Q_S_op = Berechnung_Source_Q_S_op(VarNutzung.WE, .Bilanzanteil_WE)
                        .Q_source_Normal.Q_S.Q_S_ti = Berechnung_Source_Q_S_ti(VarNutzung.Nutz, .Bilanzanteil_Normal)
                        .Q_source_WE.Q_S.Q_S_ti = Berechnung_Source_Q_S_ti(VarNutzung.WE, .Bilanzanteil_WE)

                        .Q_source_Normal.Q_T.Q_T_e = Berechnung_Source_Q_T_e(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                        .Q_source_WE.Q_T.Q_T_e = Berechnung_Source_Q_T_e(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE)
                        ' The Q_T_u, Q_T_z and Q_T_s sources carry the same False flag as their
                        ' sink counterparts. Unlike the sink Q_T_z, the source Q_T_z also takes
                        ' the heating temperature.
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
                        ' The mechanical ventilation source is the only term that takes both the
                        ' heating and the cooling temperature of its day type. The cooling block
                        ' calls it with exactly the same four arguments.
                        .Q_source_Normal.Q_V.Q_V_mech = Berechnung_Source_Q_V_mech(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                        .Q_source_WE.Q_V.Q_V_mech = Berechnung_Source_Q_V_mech(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE, .Bilanzinnentemperatur_Kuehl_WE)
                        .Q_source_Normal.Q_V.Q_V_z = Berechnung_Source_Q_V_z(VarNutzung.Nutz, .Bilanzanteil_Normal)
                        .Q_source_WE.Q_V.Q_V_z = Berechnung_Source_Q_V_z(VarNutzung.WE, .Bilanzanteil_WE)

                        ' Person sources: the normal-use call passes 100 as its last argument,
                        ' while the WE call passes .Berechnung_Aktiv_Personen_WE_Wert together
                        ' with .Berechnung_Aktiv_Personen_WE. Facility and goods sources below
                        ' follow the same scheme with their own members.
                        If Not DLL_Wohnbau Then .Q_source_Normal.Q_L_source.Q_L_p = Berechnung_Source_Q_L_p(VarNutzung.Nutz, .Bilanzanteil_Normal, .Berechnung_Aktiv_Personen_Normal, 100)
                        If Not DLL_Wohnbau Then .Q_source_WE.Q_L_source.Q_L_p = Berechnung_Source_Q_L_p(VarNutzung.WE, .Bilanzanteil_WE, .Berechnung_Aktiv_Personen_WE, .Berechnung_Aktiv_Personen_WE_Wert) '27.06.2024
                        ' Lighting on normal days is always passed True; on WE days
                        ' .Beleuchtung_WE_eingeschaltet decides.
                        If Not DLL_Wohnbau Then .Q_source_Normal.Q_L_source.Q_L_L = Berechnung_Source_Q_L_L(VarNutzung.Nutz, .Bilanzanteil_Normal, True) '04.08.2024
                        If Not DLL_Wohnbau Then .Q_source_WE.Q_L_source.Q_L_L = Berechnung_Source_Q_L_L(VarNutzung.WE, .Bilanzanteil_WE, .Beleuchtung_WE_eingeschaltet) '30.06.2024
                        If Not DLL_Wohnbau Then .Q_source_Normal.Q_L_source.Q_L_fac = Berechnung_Source_Q_L_fac(VarNutzung.Nutz, .Bilanzanteil_Normal, .Berechnung_Aktiv_Geraete_Normal, 100) '27.06.2024
                        If Not DLL_Wohnbau Then .Q_source_WE.Q_L_source.Q_L_fac = Berechnung_Source_Q_L_fac(VarNutzung.WE, .Bilanzanteil_WE, .Berechnung_Aktiv_Geraete_WE, .Berechnung_Aktiv_Geraete_WE_Wert) '27.06.2024
                        If Not DLL_Wohnbau Then .Q_source_Normal.Q_L_source.Q_L_goods = Berechnung_Source_Q_L_goods(VarNutzung.Nutz, .Bilanzanteil_Normal, .Berechnung_Aktiv_Stofftransport_Normal, 100) '27.06.2024
                        If Not DLL_Wohnbau Then .Q_source_WE.Q_L_source.Q_L_goods = Berechnung_Source_Q_L_goods(VarNutzung.WE, .Bilanzanteil_WE, .Berechnung_Aktiv_Stofftransport_WE, .Berechnung_Aktiv_Stofftransport_WE_Wert) '27.06.2024
                        ' Residential zones use Q_L_WB for each day type instead of the four
                        ' non-residential internal sources.
                        If DLL_Wohnbau Then .Q_source_Normal.Q_L_source.Q_L_WB = Berechnung_Source_Q_L_WB(VarNutzung.Nutz, .Bilanzanteil_Normal)
                        If DLL_Wohnbau Then .Q_source_WE.Q_L_source.Q_L_WB = Berechnung_Source_Q_L_WB(VarNutzung.WE, .Bilanzanteil_WE)
                        ' Q_L_h is computed for every zone type and takes DLL_Anzahl_Durchlauf,
                        ' just like the sink Q_L_c.
                        .Q_source_Normal.Q_L_source.Q_L_h = Berechnung_Source_Q_L_h(VarNutzung.Nutz, .Bilanzanteil_Normal, DLL_Anzahl_Durchlauf)
                        .Q_source_WE.Q_L_source.Q_L_h = Berechnung_Source_Q_L_h(VarNutzung.WE, .Bilanzanteil_WE, DLL_Anzahl_Durchlauf)

                        ' Totals per day type are formed only after all components: Q_T from four
                        ' terms, Q_V from inf, win, mech and z, and Q_L_sink from c, fac and
                        ' goods.
                        .Q_sink_Normal.Q_T.Value = Addition(.Q_sink_Normal.Q_T.Q_T_e, .Q_sink_Normal.Q_T.Q_T_u, .Q_sink_Normal.Q_T.Q_T_z, .Q_sink_Normal.Q_T.Q_T_s)
                        .Q_sink_WE.Q_T.Value = Addition(.Q_sink_WE.Q_T.Q_T_e, .Q_sink_WE.Q_T.Q_T_u, .Q_sink_WE.Q_T.Q_T_z, .Q_sink_WE.Q_T.Q_T_s)
                        .Q_sink_Normal.Q_V.Value = Addition(.Q_sink_Normal.Q_V.Q_V_inf, .Q_sink_Normal.Q_V.Q_V_win, .Q_sink_Normal.Q_V.Q_V_mech, .Q_sink_Normal.Q_V.Q_V_z)
                        .Q_sink_WE.Q_V.Value = Addition(.Q_sink_WE.Q_V.Q_V_inf, .Q_sink_WE.Q_V.Q_V_win, .Q_sink_WE.Q_V.Q_V_mech, .Q_sink_WE.Q_V.Q_V_z)
                        .Q_sink_Normal.Q_L_sink.Value = Addition(.Q_sink_Normal.Q_L_sink.Q_L_c, .Q_sink_Normal.Q_L_sink.Q_L_fac, .Q_sink_Normal.Q_L_sink.Q_L_goods)
                        .Q_sink_WE.Q_L_sink.Value = Addition(.Q_sink_WE.Q_L_sink.Q_L_c, .Q_sink_WE.Q_L_sink.Q_L_fac, .Q_sink_WE.Q_L_sink.Q_L_goods)
                        ' Q_S and Q_C_sink on the sink side have one member each, which is copied
                        ' to Value.
                        .Q_sink_Normal.Q_S.Value = .Q_sink_Normal.Q_S.Q_S_op
                        .Q_sink_WE.Q_S.Value = .Q_sink_WE.Q_S.Q_S_op
                        .Q_sink_Normal.Q_C_sink.Value = .Q_sink_Normal.Q_C_sink.Q_C
                        .Q_sink_WE.Q_C_sink.Value = .Q_sink_WE.Q_C_sink.Q_C
                        ' The sink total adds Q_C_sink.Q_C directly rather than Q_C_sink.Value;
                        ' after the two copies above both hold the same value.
                        .Q_sink_Normal.Value = Addition(.Q_sink_Normal.Q_T.Value, .Q_sink_Normal.Q_V.Value, .Q_sink_Normal.Q_L_sink.Value, .Q_sink_Normal.Q_S.Value, .Q_sink_Normal.Q_C_sink.Q_C)
                        .Q_sink_WE.Value = Addition(.Q_sink_WE.Q_T.Value, .Q_sink_WE.Q_V.Value, .Q_sink_WE.Q_L_sink.Value, .Q_sink_WE.Q_S.Value, .Q_sink_WE.Q_C_sink.Q_C)
                        .Q_source_Normal.Q_S.Value = Addition(.Q_source_Normal.Q_S.Q_S_op, .Q_source_Normal.Q_S.Q_S_tr, .Q_source_Normal.Q_S.Q_S_ti)
                        .Q_source_WE.Q_S.Value = Addition(.Q_source_WE.Q_S.Q_S_op, .Q_source_WE.Q_S.Q_S_tr, .Q_source_WE.Q_S.Q_S_ti)
                        .Q_source_Normal.Q_T.Value = Addition(.Q_source_Normal.Q_T.Q_T_e, .Q_source_Normal.Q_T.Q_T_u, .Q_source_Normal.Q_T.Q_T_z, .Q_source_Normal.Q_T.Q_T_s)
                        .Q_source_WE.Q_T.Value = Addition(.Q_source_WE.Q_T.Q_T_e, .Q_source_WE.Q_T.Q_T_u, .Q_source_WE.Q_T.Q_T_z, .Q_source_WE.Q_T.Q_T_s)
                        .Q_source_Normal.Q_V.Value = Addition(.Q_source_Normal.Q_V.Q_V_inf, .Q_source_Normal.Q_V.Q_V_win, .Q_source_Normal.Q_V.Q_V_mech, .Q_source_Normal.Q_V.Q_V_z)
                        .Q_source_WE.Q_V.Value = Addition(.Q_source_WE.Q_V.Q_V_inf, .Q_source_WE.Q_V.Q_V_win, .Q_source_WE.Q_V.Q_V_mech, .Q_source_WE.Q_V.Q_V_z)
                        ' The internal source total adds all six members, including those not set
                        ' for the zone type, such as Q_L_WB in a non-residential zone or Q_L_p in
                        ' a residential one.
                        .Q_source_Normal.Q_L_source.Value = Addition(.Q_source_Normal.Q_L_source.Q_L_p, .Q_source_Normal.Q_L_source.Q_L_L, .Q_source_Normal.Q_L_source.Q_L_fac,
                                                         .Q_source_Normal.Q_L_source.Q_L_goods, .Q_source_Normal.Q_L_source.Q_L_h, .Q_source_Normal.Q_L_source.Q_L_WB)
                        .Q_source_WE.Q_L_source.Value = Addition(.Q_source_WE.Q_L_source.Q_L_p, .Q_source_WE.Q_L_source.Q_L_L, .Q_source_WE.Q_L_source.Q_L_fac,
                                                     .Q_source_WE.Q_L_source.Q_L_goods, .Q_source_WE.Q_L_source.Q_L_h, .Q_source_WE.Q_L_source.Q_L_WB)
                        ' Overall sources are the sum of the solar, transmission, ventilation and
                        ' internal groups. These totals and the sink totals are the inputs of
                        ' Ausnutzungsgrad and Heizwaermebedarf below.
                        .Q_source_Normal.Value = Addition(.Q_source_Normal.Q_S.Value, .Q_source_Normal.Q_T.Value, .Q_source_Normal.Q_V.Value, .Q_source_Normal.Q_L_source.Value)
                        .Q_source_WE.Value = Addition(.Q_source_WE.Q_S.Value, .Q_source_WE.Q_T.Value, .Q_source_WE.Q_V.Value, .Q_source_WE.Q_L_source.Value)

                        '-----------------------------------------------------------------------------------------------------------------------------------
                        'Berechnung vor der Schleife

                        'Ausnutzungsgrad Anfahrkorrektur
                        .Q_h_Zeitkonstante_Normal = Nullnummer(Berechnung_Zeitkonstante(VarNutzung.Nutz))
                        ' Time constants are recomputed per day type and passed through Nullnummer
                        ' before storing. Tau above holds only the normal-use value.
                        .Q_h_Zeitkonstante_WE = Nullnummer(Berechnung_Zeitkonstante(VarNutzung.WE))
                        ' Utilisation factors use each day type's own sink and source totals; the
                        ' trailing False is the heating case, and the cooling block passes True.
                        .Q_h_Ausnutzungsgrad_Normal = Berechnung_Ausnutzungsgrad(VarNutzung.Nutz, .Q_sink_Normal.Value, .Q_source_Normal.Value, False)
                        .Q_h_Ausnutzungsgrad_WE = Berechnung_Ausnutzungsgrad(VarNutzung.WE, .Q_sink_WE.Value, .Q_source_WE.Value, False)

                        'Heizwärmebedarf
                        If .Wochenendnutzung Then
                            ' With weekend use, both delta_Q_C_b values are computed from the WE
                            ' sink and source totals. The normal-use delta gets the normal heating
                            ' temperature and True, the WE delta the WE temperature and False, and
                            ' each delta then enters the demand of its own day type.
                            .delta_Q_C_b_Normal = Berechnung_delta_Q_C_b(VarNutzung.Nutz, .Q_sink_WE.Value, .Q_source_WE.Value, .Bilanzinnentemperatur_Heiz_Normal, True)
                            .delta_Q_C_b_WE = Berechnung_delta_Q_C_b(VarNutzung.WE, .Q_sink_WE.Value, .Q_source_WE.Value, .Bilanzinnentemperatur_Heiz_WE, False)
                            .Q_h_b_Normal = Berechnung_Heizwaermebedarf(VarNutzung.Nutz, .Q_sink_Normal.Value, .Q_source_Normal.Value, .delta_Q_C_b_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                            .Q_h_b_WE = Berechnung_Heizwaermebedarf(VarNutzung.WE, .Q_sink_WE.Value, .Q_source_WE.Value, .delta_Q_C_b_WE, .Bilanzinnentemperatur_Heiz_WE) 'Erster bilanzierter WE Tag, daher gibt es wahrscheinlich keinen α-Zeit
                        Else
                            ' Without weekend use, both deltas and the WE demand get
                            ' Nullnummer(0). Only the normal-use demand is calculated, with a
                            ' Nullnummer(0) delta.
                            .delta_Q_C_b_Normal = Nullnummer(0)
                            .delta_Q_C_b_WE = Nullnummer(0)
                            .Q_h_b_Normal = Berechnung_Heizwaermebedarf(VarNutzung.Nutz, .Q_sink_Normal.Value, .Q_source_Normal.Value, .delta_Q_C_b_Normal, .Bilanzinnentemperatur_Heiz_Normal)
                            .Q_h_b_WE = Nullnummer(0)
                        End If
                        ' Total heating demand is the sum of both day types. The steps at the end
                        ' read the two parts, and the Vorbemessung copy keeps this sum.
                        .Q_h_b = Addition(.Q_h_b_WE, .Q_h_b_Normal)

                        'Vorbemessung 09.02.2023
                        If DLL_Vorbemessung Then
                            ' Vorbemessung snapshot: the heating demand and the ventilation
                            ' coefficients behind it are copied into Vorbemessung_* members. This
                            ' happens only inside the heating block, so for a zone without heating
                            ' these members are not refreshed, and the Heizperiode step at the end
                            ' reads the Vorbemessung_Q_h_b they already hold.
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
                        End If
                    ' Without heating (Konditonierung other than 1 or 3), all three demand members
                    ' get Nullnummer(0). The Heizzeit and d_rv_mech steps at the end still read
                    ' them.
                    Case Else
                        .Q_h_b_Normal = Nullnummer(0)
                        .Q_h_b_WE = Nullnummer(0)
                        .Q_h_b = Nullnummer(0)
                End Select

                '======================================================================================================================================
                '= Kühlbedarf/Kühllast
                '======================================================================================================================================
                Select Case .Konditonierung
                    ' Cooling demand for Konditonierung 2 and 3. It mirrors the heating-demand
                    ' block term by term, but uses the cooling temperatures and writes into the
                    ' Q_sink_Kuehl_* and Q_source_Kuehl_* structures, so the heating results stay
                    ' intact when both blocks run.
                    Case 2, 3
                        '--------------------------------------------------------------------------------------------------------------------------------------
                        '- Strahlungseintissalgrade wurden bereits ausgerchnet.

                        '--XI
                        '- Senke
                        .Q_sink_Kuehl_Normal.Q_T.Q_T_e = Berechnung_Sink_Q_T_e(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                        .Q_sink_Kuehl_WE.Q_T.Q_T_e = Berechnung_Sink_Q_T_e(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE)
                        ' Here the Q_T_u, Q_T_z and Q_T_s calls pass True where the heating block
                        ' passes False.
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

                        ' Mechanical and Q_V_z sinks enter Q_V as in the heating block, only at
                        ' the cooling temperature for the mechanical term.
                        .Q_sink_Kuehl_Normal.Q_V.Q_V_mech = Berechnung_Sink_Q_V_mech(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                        .Q_sink_Kuehl_WE.Q_V.Q_V_mech = Berechnung_Sink_Q_V_mech(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE)
                        .Q_sink_Kuehl_Normal.Q_V.Q_V_z = Berechnung_Sink_Q_V_z(VarNutzung.Nutz, .Bilanzanteil_Normal)
                        .Q_sink_Kuehl_WE.Q_V.Q_V_z = Berechnung_Sink_Q_V_z(VarNutzung.WE, .Bilanzanteil_WE)

                        ' Internal sink calls receive exactly the same arguments as in the heating
                        ' block, since none of them takes a temperature.
                        .Q_sink_Kuehl_Normal.Q_L_sink.Q_L_c = Berechnung_Sink_Q_I_c(VarNutzung.Nutz, .Bilanzanteil_Normal, DLL_Anzahl_Durchlauf)
                        .Q_sink_Kuehl_WE.Q_L_sink.Q_L_c = Berechnung_Sink_Q_I_c(VarNutzung.WE, .Bilanzanteil_WE, DLL_Anzahl_Durchlauf)
                        .Q_sink_Kuehl_Normal.Q_L_sink.Q_L_fac = Berechnung_Sink_Q_I_fac(VarNutzung.Nutz, .Bilanzanteil_Normal) '27.06.2024
                        .Q_sink_Kuehl_WE.Q_L_sink.Q_L_fac = Berechnung_Sink_Q_I_fac(VarNutzung.WE, .Bilanzanteil_WE) '27.06.2024
                        .Q_sink_Kuehl_Normal.Q_L_sink.Q_L_goods = Berechnung_Sink_Q_I_goods(VarNutzung.Nutz, .Bilanzanteil_Normal) '27.06.2024
                        .Q_sink_Kuehl_WE.Q_L_sink.Q_L_goods = Berechnung_Sink_Q_I_goods(VarNutzung.WE, .Bilanzanteil_WE) '27.06.2024

                        .Q_sink_Kuehl_Normal.Q_S.Q_S_op = Berechnung_Sink_Q_S_op(VarNutzung.Nutz, .Bilanzanteil_Normal)
                        .Q_sink_Kuehl_WE.Q_S.Q_S_op = Berechnung_Sink_Q_S_op(VarNutzung.WE, .Bilanzanteil_WE)

                        ' The cooling balance has no Q_C term: both members get Nullnummer(0), but
                        ' the sink totals below still add them.
                        .Q_sink_Kuehl_Normal.Q_C_sink.Q_C = Nullnummer(0)
                        .Q_sink_Kuehl_WE.Q_C_sink.Q_C = Nullnummer(0)

                        '--------------------------------------------------------------------------------------------------------------------------------------
                        '- Quelle
                        .Q_source_Kuehl_Normal.Q_T.Q_T_e = Berechnung_Source_Q_T_e(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                        ' Transmission sources likewise pass True on u, z and s, with the cooling
                        ' temperature of each day type.
                        .Q_source_Kuehl_WE.Q_T.Q_T_e = Berechnung_Source_Q_T_e(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE)
                        .Q_source_Kuehl_Normal.Q_T.Q_T_u = Berechnung_Source_Q_T_u(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal, True)
                        .Q_source_Kuehl_WE.Q_T.Q_T_u = Berechnung_Source_Q_T_u(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE, True)
                        .Q_source_Kuehl_Normal.Q_T.Q_T_z = Berechnung_Source_Q_T_z(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal, True)
                        .Q_source_Kuehl_WE.Q_T.Q_T_z = Berechnung_Source_Q_T_z(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE, True)
                        .Q_source_Kuehl_Normal.Q_T.Q_T_s = Berechnung_Source_Q_T_s(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal, True)
                        .Q_source_Kuehl_WE.Q_T.Q_T_s = Berechnung_Source_Q_T_s(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE, True)

                        ' Solar source calls take the same arguments as in the heating block.
                        .Q_source_Kuehl_Normal.Q_S.Q_S_tr = Berechnung_Source_Q_S_tr(VarNutzung.Nutz, .Bilanzanteil_Normal) '27.06.2024
                        .Q_source_Kuehl_WE.Q_S.Q_S_tr = Berechnung_Source_Q_S_tr(VarNutzung.WE, .Bilanzanteil_WE) '27.06.2024
                        .Q_source_Kuehl_Normal.Q_S.Q_S_op = Berechnung_Source_Q_S_op(VarNutzung.Nutz, .Bilanzanteil_Normal)
                        .Q_source_Kuehl_WE.Q_S.Q_S_op = Berechnung_Source_Q_S_op(VarNutzung.WE, .Bilanzanteil_WE)
                        .Q_source_Kuehl_Normal.Q_S.Q_S_ti = Berechnung_Source_Q_S_ti(VarNutzung.Nutz, .Bilanzanteil_Normal) '31.07.2023
                        .Q_source_Kuehl_WE.Q_S.Q_S_ti = Berechnung_Source_Q_S_ti(VarNutzung.WE, .Bilanzanteil_WE) '09.08.2023

                        .Q_source_Kuehl_Normal.Q_V.Q_V_inf = Berechnung_Source_Q_V_inf(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                        .Q_source_Kuehl_WE.Q_V.Q_V_inf = Berechnung_Source_Q_V_inf(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE)
                        .Q_source_Kuehl_Normal.Q_V.Q_V_win = Berechnung_Source_Q_V_win(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                        .Q_source_Kuehl_WE.Q_V.Q_V_win = Berechnung_Source_Q_V_win(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Kuehl_WE)
                        ' Same four arguments as the heating-block call, so the heating
                        ' temperature also enters the cooling ventilation source.
                        .Q_source_Kuehl_Normal.Q_V.Q_V_mech = Berechnung_Source_Q_V_mech(VarNutzung.Nutz, .Bilanzanteil_Normal, .Bilanzinnentemperatur_Heiz_Normal, .Bilanzinnentemperatur_Kuehl_Normal)
                        .Q_source_Kuehl_WE.Q_V.Q_V_mech = Berechnung_Source_Q_V_mech(VarNutzung.WE, .Bilanzanteil_WE, .Bilanzinnentemperatur_Heiz_WE, .Bilanzinnentemperatur_Kuehl_WE)
                        .Q_source_Kuehl_Normal.Q_V.Q_V_z = Berechnung_Source_Q_V_z(VarNutzung.Nutz, .Bilanzanteil_Normal)
                        .Q_source_Kuehl_WE.Q_V.Q_V_z = Berechnung_Source_Q_V_z(VarNutzung.WE, .Bilanzanteil_WE)

                        ' Internal sources use the same arguments as in the heating block,
                        ' including 100 for normal use and the WE _Wert members for WE days.
                        If Not DLL_Wohnbau Then .Q_source_Kuehl_Normal.Q_L_source.Q_L_p = Berechnung_Source_Q_L_p(VarNutzung.Nutz, .Bilanzanteil_Normal, .Berechnung_Aktiv_Personen_Normal, 100)
                        If Not DLL_Wohnbau Then .Q_source_Kuehl_WE.Q_L_source.Q_L_p = Berechnung_Source_Q_L_p(VarNutzung.WE, .Bilanzanteil_WE, .Berechnung_Aktiv_Personen_WE, .Berechnung_Aktiv_Personen_WE_Wert) '27.06.2024
                        If Not DLL_Wohnbau Then .Q_source_Kuehl_Normal.Q_L_source.Q_L_L = Berechnung_Source_Q_L_L(VarNutzung.Nutz, .Bilanzanteil_Normal, True) '12.06.2024
                        If Not DLL_Wohnbau Then .Q_source_Kuehl_WE.Q_L_source.Q_L_L = Berechnung_Source_Q_L_L(VarNutzung.WE, .Bilanzanteil_WE, .Beleuchtung_WE_eingeschaltet)
                        If Not DLL_Wohnbau Then .Q_source_Kuehl_Normal.Q_L_source.Q_L_fac = Berechnung_Source_Q_L_fac(VarNutzung.Nutz, .Bilanzanteil_Normal, .Berechnung_Aktiv_Geraete_Normal, 100) '27.06.2024
                        If Not DLL_Wohnbau Then .Q_source_Kuehl_WE.Q_L_source.Q_L_fac = Berechnung_Source_Q_L_fac(VarNutzung.WE, .Bilanzanteil_WE, .Berechnung_Aktiv_Geraete_WE, .Berechnung_Aktiv_Geraete_WE_Wert) '27.06.2024
                        If Not DLL_Wohnbau Then .Q_source_Kuehl_Normal.Q_L_source.Q_L_goods = Berechnung_Source_Q_L_goods(VarNutzung.Nutz, .Bilanzanteil_Normal, .Berechnung_Aktiv_Stofftransport_Normal, 100) '27.06.2024
                        If Not DLL_Wohnbau Then .Q_source_Kuehl_WE.Q_L_source.Q_L_goods = Berechnung_Source_Q_L_goods(VarNutzung.WE, .Bilanzanteil_WE, .Berechnung_Aktiv_Stofftransport_WE, .Berechnung_Aktiv_Stofftransport_WE_Wert) '27.06.2024
                        If DLL_Wohnbau Then .Q_source_Kuehl_Normal.Q_L_source.Q_L_WB = Berechnung_Source_Q_L_WB(VarNutzung.Nutz, .Bilanzanteil_Normal) '31.07.2023
                        If DLL_Wohnbau Then .Q_source_Kuehl_WE.Q_L_source.Q_L_WB = Berechnung_Source_Q_L_WB(VarNutzung.WE, .Bilanzanteil_WE) '09.08.2023
                        .Q_source_Kuehl_Normal.Q_L_source.Q_L_h = Berechnung_Source_Q_L_h(VarNutzung.Nutz, .Bilanzanteil_Normal, DLL_Anzahl_Durchlauf)
                        .Q_source_Kuehl_WE.Q_L_source.Q_L_h = Berechnung_Source_Q_L_h(VarNutzung.WE, .Bilanzanteil_WE, DLL_Anzahl_Durchlauf)

                        ' Totals follow the heating-block layout: Q_T from four terms, Q_V from
                        ' inf, win, mech and z, and Q_L_sink from c, fac and goods.
                        .Q_sink_Kuehl_Normal.Q_T.Value = Addition(.Q_sink_Kuehl_Normal.Q_T.Q_T_e, .Q_sink_Kuehl_Normal.Q_T.Q_T_u, .Q_sink_Kuehl_Normal.Q_T.Q_T_z, .Q_sink_Kuehl_Normal.Q_T.Q_T_s)
                        .Q_sink_Kuehl_WE.Q_T.Value = Addition(.Q_sink_Kuehl_WE.Q_T.Q_T_e, .Q_sink_Kuehl_WE.Q_T.Q_T_u, .Q_sink_Kuehl_WE.Q_T.Q_T_z, .Q_sink_Kuehl_WE.Q_T.Q_T_s)
                        .Q_sink_Kuehl_Normal.Q_V.Value = Addition(.Q_sink_Kuehl_Normal.Q_V.Q_V_inf, .Q_sink_Kuehl_Normal.Q_V.Q_V_win, .Q_sink_Kuehl_Normal.Q_V.Q_V_mech, .Q_sink_Kuehl_Normal.Q_V.Q_V_z)
                        .Q_sink_Kuehl_WE.Q_V.Value = Addition(.Q_sink_Kuehl_WE.Q_V.Q_V_inf, .Q_sink_Kuehl_WE.Q_V.Q_V_win, .Q_sink_Kuehl_WE.Q_V.Q_V_mech, .Q_sink_Kuehl_WE.Q_V.Q_V_z)
                        .Q_sink_Kuehl_Normal.Q_L_sink.Value = Addition(.Q_sink_Kuehl_Normal.Q_L_sink.Q_L_c, .Q_sink_Kuehl_Normal.Q_L_sink.Q_L_fac, .Q_sink_Kuehl_Normal.Q_L_sink.Q_L_goods)
                        .Q_sink_Kuehl_WE.Q_L_sink.Value = Addition(.Q_sink_Kuehl_WE.Q_L_sink.Q_L_c, .Q_sink_Kuehl_WE.Q_L_sink.Q_L_fac, .Q_sink_Kuehl_WE.Q_L_sink.Q_L_goods)
                        .Q_sink_Kuehl_Normal.Q_S.Value = .Q_sink_Kuehl_Normal.Q_S.Q_S_op
                        .Q_sink_Kuehl_WE.Q_S.Value = .Q_sink_Kuehl_WE.Q_S.Q_S_op
                        ' Unlike the heating block, Q_C_sink.Value is not set here; the totals
                        ' read Q_C_sink.Q_C directly.
                        .Q_sink_Kuehl_Normal.Value = Addition(.Q_sink_Kuehl_Normal.Q_T.Value, .Q_sink_Kuehl_Normal.Q_V.Value, .Q_sink_Kuehl_Normal.Q_L_sink.Value,
                                                              .Q_sink_Kuehl_Normal.Q_S.Value, .Q_sink_Kuehl_Normal.Q_C_sink.Q_C)
                        .Q_sink_Kuehl_WE.Value = Addition(.Q_sink_Kuehl_WE.Q_T.Value, .Q_sink_Kuehl_WE.Q_V.Value, .Q_sink_Kuehl_WE.Q_L_sink.Value,
                                                              .Q_sink_Kuehl_WE.Q_S.Value, .Q_sink_Kuehl_WE.Q_C_sink.Q_C)

                        ' Source groups and overall totals are built exactly as in the heating
                        ' block, from the Kuehl structures.
                        .Q_source_Kuehl_Normal.Q_S.Value = Addition(.Q_source_Kuehl_Normal.Q_S.Q_S_op, .Q_source_Kuehl_Normal.Q_S.Q_S_tr, .Q_source_Kuehl_Normal.Q_S.Q_S_ti)
                        .Q_source_Kuehl_WE.Q_S.Value = Addition(.Q_source_Kuehl_WE.Q_S.Q_S_op, .Q_source_Kuehl_WE.Q_S.Q_S_tr, .Q_source_Kuehl_WE.Q_S.Q_S_ti)
                        .Q_source_Kuehl_Normal.Q_T.Value = Addition(.Q_source_Kuehl_Normal.Q_T.Q_T_e, .Q_source_Kuehl_Normal.Q_T.Q_T_u, .Q_source_Kuehl_Normal.Q_T.Q_T_z, .Q_source_Kuehl_Normal.Q_T.Q_T_s)
                        .Q_source_Kuehl_WE.Q_T.Value = Addition(.Q_source_Kuehl_WE.Q_T.Q_T_e, .Q_source_Kuehl_WE.Q_T.Q_T_u, .Q_source_Kuehl_WE.Q_T.Q_T_z, .Q_source_Kuehl_WE.Q_T.Q_T_s)
                        .Q_source_Kuehl_Normal.Q_V.Value = Addition(.Q_source_Kuehl_Normal.Q_V.Q_V_inf, .Q_source_Kuehl_Normal.Q_V.Q_V_win, .Q_source_Kuehl_Normal.Q_V.Q_V_mech, .Q_source_Kuehl_Normal.Q_V.Q_V_z)
                        .Q_source_Kuehl_WE.Q_V.Value = Addition(.Q_source_Kuehl_WE.Q_V.Q_V_inf, .Q_source_Kuehl_WE.Q_V.Q_V_win, .Q_source_Kuehl_WE.Q_V.Q_V_mech, .Q_source_Kuehl_WE.Q_V.Q_V_z)
                        .Q_source_Kuehl_Normal.Q_L_source.Value = Addition(.Q_source_Kuehl_Normal.Q_L_source.Q_L_p, .Q_source_Kuehl_Normal.Q_L_source.Q_L_L, .Q_source_Kuehl_Normal.Q_L_source.Q_L_fac,
                                                                .Q_source_Kuehl_Normal.Q_L_source.Q_L_goods, .Q_source_Kuehl_Normal.Q_L_source.Q_L_h, .Q_source_Kuehl_Normal.Q_L_source.Q_L_WB)
                        .Q_source_Kuehl_WE.Q_L_source.Value = Addition(.Q_source_Kuehl_WE.Q_L_source.Q_L_p, .Q_source_Kuehl_WE.Q_L_source.Q_L_L, .Q_source_Kuehl_WE.Q_L_source.Q_L_fac,
                                                      .Q_source_Kuehl_WE.Q_L_source.Q_L_goods, .Q_source_Kuehl_WE.Q_L_source.Q_L_h, .Q_source_Kuehl_WE.Q_L_source.Q_L_WB)
                        .Q_source_Kuehl_Normal.Value = Addition(.Q_source_Kuehl_Normal.Q_S.Value, .Q_source_Kuehl_Normal.Q_T.Value, .Q_source_Kuehl_Normal.Q_V.Value, .Q_source_Kuehl_Normal.Q_L_source.Value)
                        .Q_source_Kuehl_WE.Value = Addition(.Q_source_Kuehl_WE.Q_S.Value, .Q_source_Kuehl_WE.Q_T.Value, .Q_source_Kuehl_WE.Q_V.Value, .Q_source_Kuehl_WE.Q_L_source.Value)

                        '-----------------------------------------------------------------------------------------------------------------------------------
                        'Berechnung außerhalb der Schleife

                        'Ausnutzungsgrad Anfahrkorrektur
                        .Q_c_Zeitkonstante_Normal = Nullnummer(Berechnung_Zeitkonstante(VarNutzung.Nutz))
                        ' Cooling time constants come from the same calls as the heating ones but
                        ' are stored in their own members.
                        .Q_c_Zeitkonstante_WE = Nullnummer(Berechnung_Zeitkonstante(VarNutzung.WE))
                        ' Utilisation factors for cooling pass True; each uses its day type's
                        ' cooling sink and source totals.
                        .Q_c_Ausnutzungsgrad_Normal = Berechnung_Ausnutzungsgrad(VarNutzung.Nutz, .Q_sink_Kuehl_Normal.Value, .Q_source_Kuehl_Normal.Value, True)
                        .Q_c_Ausnutzungsgrad_WE = Berechnung_Ausnutzungsgrad(VarNutzung.WE, .Q_sink_Kuehl_WE.Value, .Q_source_Kuehl_WE.Value, True)

                        'Kühlbedarf/Kühllast
                        If .Wochenendnutzung Then
                            ' Berechnung_Kuehlbedarf receives the day type's source total in both
                            ' the third and the fourth position, followed by the cooling
                            ' temperature. Unlike the heating demand, there is no delta term.
                            .Q_c_b_Normal = Berechnung_Kuehlbedarf(VarNutzung.Nutz, .Q_sink_Kuehl_Normal.Value, .Q_source_Kuehl_Normal.Value, .Q_source_Kuehl_Normal.Value, .Bilanzinnentemperatur_Kuehl_Normal)
                            .Q_c_b_WE = Berechnung_Kuehlbedarf(VarNutzung.WE, .Q_sink_Kuehl_WE.Value, .Q_source_Kuehl_WE.Value, .Q_source_Kuehl_WE.Value, .Bilanzinnentemperatur_Kuehl_WE)
                            ' Q_c_b is formed the same way in both branches. Without weekend use
                            ' the WE part is Nullnummer(0), so the sum carries only the normal-use
                            ' demand.
                            .Q_c_b = Addition(.Q_c_b_WE, .Q_c_b_Normal)
                        Else
                            .Q_c_b_Normal = Berechnung_Kuehlbedarf(VarNutzung.Nutz, .Q_sink_Kuehl_Normal.Value, .Q_source_Kuehl_Normal.Value, .Q_source_Kuehl_Normal.Value, .Bilanzinnentemperatur_Kuehl_Normal)
                            .Q_c_b_WE = Nullnummer(0)
                            .Q_c_b = Addition(.Q_c_b_WE, .Q_c_b_Normal)
                        End If
                    ' Without cooling, all three members get Nullnummer(0). The Kuehlzeit step at
                    ' the end reads them.
                    Case Else
                        .Q_c_b_Normal = Nullnummer(0)
                        .Q_c_b_WE = Nullnummer(0)
                        .Q_c_b = Nullnummer(0)
                End Select

                '======================================================================================================================================
                '= Heizlast
                '======================================================================================================================================
                Select Case .Konditonierung
                    ' Heating load for Konditonierung 1 and 3: sink terms only, all for
                    ' VarNutzung.Nutz at .Bilanzinnentemperatur_Heiz, with no Bilanzanteil and no
                    ' WE split. Q_T_z takes no temperature.
                    Case 1, 3
                        '--------------------------------------------------------------------------------------------------------------------------------------
                        '- Strahlungseintissalgrade wurden bereits ausgerchnet.
                        .Q_sink_Heiz.Q_T.Q_T_e = Berechnung_Sink_Heiz_Q_T_e(VarNutzung.Nutz, .Bilanzinnentemperatur_Heiz)
                        .Q_sink_Heiz.Q_T.Q_T_u = Berechnung_Sink_Heiz_Q_T_u(VarNutzung.Nutz, .Bilanzinnentemperatur_Heiz)
                        .Q_sink_Heiz.Q_T.Q_T_z = Berechnung_Sink_Heiz_Q_T_z(VarNutzung.Nutz)
                        .Q_sink_Heiz.Q_T.Q_T_s = Berechnung_Sink_Heiz_Q_T_s(VarNutzung.Nutz, .Bilanzinnentemperatur_Heiz)

                        .Q_sink_Heiz.Q_V.Q_V_inf = Berechnung_Sink_Heiz_Q_V_inf(VarNutzung.Nutz, .Bilanzinnentemperatur_Heiz)
                        .Q_sink_Heiz.Q_V.Q_V_win = Berechnung_Sink_Heiz_Q_V_win(VarNutzung.Nutz, .Bilanzinnentemperatur_Heiz)
                        ' Mechanical ventilation is part of Q_V here and enters its total, unlike
                        ' in the Klima balance.
                        .Q_sink_Heiz.Q_V.Q_V_mech = Berechnung_Sink_Heiz_Q_V_mech(VarNutzung.Nutz, .Bilanzinnentemperatur_Heiz)


                        .Q_sink_Heiz.Q_T.Value = Addition(.Q_sink_Heiz.Q_T.Q_T_e, .Q_sink_Heiz.Q_T.Q_T_u, .Q_sink_Heiz.Q_T.Q_T_z, .Q_sink_Heiz.Q_T.Q_T_s)
                        .Q_sink_Heiz.Q_V.Value = Addition(.Q_sink_Heiz.Q_V.Q_V_inf, .Q_sink_Heiz.Q_V.Q_V_win, .Q_sink_Heiz.Q_V.Q_V_mech) 'A.14.03.23 Q_V_loss ist eine sedierte Größe. Sie beschreibt nicht direkt eine thermische Senke. Sie dient lediglich als Datenbedarf bei der Berechnung von Q_V_inf

                        ' Q_h_max is the sum of the transmission and ventilation sinks; no source
                        ' term reduces it. Both Heizzeit calls below read it.
                        .Q_h_max = Addition(.Q_sink_Heiz.Q_T.Value, .Q_sink_Heiz.Q_V.Value)
                    Case Else
                        ' Without heating, Q_h_max gets Nullnummer(0).
                        .Q_h_max = Nullnummer(0)
                End Select

                '======================================================================================================================================
                '= Beheizungs- bzw. Konditionierungszeit, Betriebstage, Betriebsstunden
                '======================================================================================================================================
                .Heizzeit_Normal = Berechnung_Heizzeit_Nutz(.Q_h_b_Normal, .Q_h_max, .Bilanzanteil_Normal)
                ' Each day type's heating time comes from its own demand, the shared Q_h_max and
                ' its share. These steps run for every Konditonierung and read the Nullnummer(0)
                ' values left by blocks that did not run.
                .Heizzeit_WE = Berechnung_Heizzeit_WE(.Q_h_b_WE, .Q_h_max, .Bilanzanteil_WE)
                ' Cooling times pair each day type's Q_c_b with Q_c_max from the Klima balance, in
                ' the same way the heating times use Q_h_max.
                .Kuehlzeit_Normal = Berechnung_Kuehlzeit_Nutz(.Q_c_b_Normal, .Q_c_max, .Bilanzanteil_Normal)
                .Kuehlzeit_WE = Berechnung_Kuehlzeit_WE(.Q_c_b_WE, .Q_c_max, .Bilanzanteil_WE)
                ' Two operating-day results are derived from each heating time: d_h_rB through
                ' Berechnung_Monatliche_Betriebstage and Betriebstage through the _Neu function.
                ' Only the Betriebstage members feed the operating hours below.
                .d_h_rB_Normal = Berechnung_Monatliche_Betriebstage(.Heizzeit_Normal, VarNutzung.Nutz)
                .d_h_rB_WE = Berechnung_Monatliche_Betriebstage(.Heizzeit_WE, VarNutzung.WE)
                .Betriebstage_Normal = Berechnung_Monatliche_Betriebstage_Neu(.Heizzeit_Normal, VarNutzung.Nutz)
                .Betriebstage_WE = Berechnung_Monatliche_Betriebstage_Neu(.Heizzeit_WE, VarNutzung.WE)

                ' Heating run times depend only on the use variant. They must be set before the
                ' operating hours, which take them together with the Betriebstage of the same day
                ' type.
                .t_h_rL_T_Normal = Berechnung_Laufzeit_Heizung(VarNutzung.Nutz)
                .t_h_rL_T_WE = Berechnung_Laufzeit_Heizung(VarNutzung.WE)
                .Betriebsstunden_Normal = Berechnung_Monatliche_Betriebsstunden_Neu(.t_h_rL_T_Normal, .Betriebstage_Normal, VarNutzung.Nutz)
                .Betriebsstunden_WE = Berechnung_Monatliche_Betriebsstunden_Neu(.t_h_rL_T_WE, .Betriebstage_WE, VarNutzung.WE)

                '32.11.2023
                If DLL_Wohnbau Then .d_rv_mech_Normal = Berechnung_Monatliche_Betriebstage_Wohnungslueftung(.Q_h_b_Normal, VarNutzung.Nutz)
                ' Residential zones only: ventilation operating days come from each day type's
                ' heating demand. Non-residential zones keep the values these members already
                ' hold.
                If DLL_Wohnbau Then .d_rv_mech_WE = Berechnung_Monatliche_Betriebstage_Wohnungslueftung(.Q_h_b_WE, VarNutzung.WE)

                'Vorbemessung 09.02.2023
                If DLL_Vorbemessung Then
                    ' Vorbemessung copies of the heating times. The Heizperiode for ventilation is
                    ' derived from the Vorbemessung_Q_h_b snapshot, not from the current Q_h_b.
                    .Vorbemessung_Heizzeit_Normal = .Heizzeit_Normal
                    .Vorbemessung_Heizzeit_WE = .Heizzeit_WE
                    .Vorbemessung_Heizperiode_fuer_Lueftung = Berechnung_Heizperiode_fuer_Lueftung(.Vorbemessung_Q_h_b)

                    If DLL_Referenzgebaeude Then
                        Dim Platzhalter As Integer = 0 'Platzhalter für Vorbemessung_Output
                    Else
                        Dim Platzhalter As Integer = 0 'Platzhalter für Vorbemessung_Input
                    End If
                End If

            End With

        End If
    End Sub

#End Region

#End Region

End Class
