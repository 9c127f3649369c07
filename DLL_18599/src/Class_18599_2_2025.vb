' Holds the input data and the zone results for one building calculation. The input is one zone
' (DLL_Zone), three arrays of building components (general, ground-contact and windows) and
' several flags for the reference building, residential use, extension, calculation occasion,
' preliminary design and law count. Clear and Zuruecksetzen work on separate state and neither
' calls the other. Clear rebuilds only the three component arrays at fixed sizes. Zuruecksetzen
' only zeroes the result fields of DLL_Zone, so the input fields of the zone keep their values
' between runs.
Imports DLL_18599_BASISDATEN_2025
Imports DLL_My_Formeln
Imports DLL_Structure
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2025
    ' Konstante mit den abgekürteb Werten und Stoffeigenschaften
    Public Konstante As VarKonstante
    ' Variblen für die Anzahl der übertragenen Werte
    Dim Anzahl_Bauteil As Single = 2000
    ''' <summary>
    ''' These counts, with Anzahl_Bauteil above, are used only as upper array bounds in Clear, so
    ''' each array gets one more slot than the number shown: 2000 gives indices 0 to 2000, 200 gives
    ''' 201 slots and 500 gives 501 slots.
    ''' </summary>
    Dim Anzahl_Bauteil_Sohle As Single = 200
    Dim Anzahl_Bauteil_Fenster As Single = 500

    ' Die an das DLL übertragenen Felder
    ' Zonen
    Public DLL_Zone As VarZonen

    ' Array für die Bauteile der Zone
    Public DLL_Bauteil() As VarBT

    ' Array für die Bauteile der Zone, die an das Erdreich grenzen
    Public DLL_Bauteil_Sohle() As VarBT

    ' Array für die Fenster der Zone
    Public DLL_Bauteil_Fenster() As VarBTFenster

    ' Anzahl der Durchläufe. Also der Zeilen im Excel
    Public DLL_Anzahl_Durchlauf As Single

    ' Variable gibt an welche Zone momentan betrachtet wird
    Public DLL_Nummer_der_Zone As Single

    ' Wenn das einzugebende Gebäude das Referenzgebäude ist
    Public DLL_Referenzgebaeude As Boolean = False

    ' Richtlinie, die verwendet wird
    Public DLL_Wohnbau As Boolean = False


    'Erweiterung 2021
    ' Gibt an, ob es sich um ein Gebäude oder Anbau handelt
    Public DLL_Anbau As Boolean = False

    ' Anlass der Berechnung
    Public DLL_Anlass As Integer

    ' Vorbemessung
    Public DLL_Vorbemessung As Boolean = False

    ' Anzahl der Gesetze im Ablaufdatum
    Public DLL_Gesetz As Integer

    ''' <summary>
    ''' Gives each component array a fresh fixed size, whatever was loaded before, so a new zone can
    ''' be filled from index 0 without leftover entries.
    ''' </summary>
    Public Sub Clear()

        ' ReDim without Preserve throws away the old array, so every element starts again at the
        ' default value of VarBT.
        ReDim DLL_Bauteil(Anzahl_Bauteil)

        ' Ground-contact components get their own smaller array with the same VarBT element type
        ' as the general components.
        ReDim DLL_Bauteil_Sohle(Anzahl_Bauteil_Sohle)

        ' Windows use the separate VarBTFenster element type, so they cannot share an array with
        ' the opaque components.
        ReDim DLL_Bauteil_Fenster(Anzahl_Bauteil_Fenster)

    End Sub

    ''' <summary>
    ''' Zeroes every result and intermediate value of the current zone before the next pass, leaving
    ''' the component arrays and the zone input fields untouched.
    ''' </summary>
    Public Sub Zuruecksetzen()

        ' Every assignment in this block targets a member of DLL_Zone through the With, so adding
        ' a new result field to the zone means adding its reset line here.
        With DLL_Zone
            ' Envelope geometry and the area-weighted totals are set to a plain 0.0, while the
            ' energy quantities further down are set through Nullnummer(0.0).
            .Umfassungsflaeche = 0.0
            .Fensterflaechenanteil = 0.0
            .HT_vorh = 0.0


            ' The existing (vorh) average U-values are kept separate from the permitted (zul) ones
            ' below, one of each per component group: opaque, transparent and skylight strip.
            .U_Durchschnitt_Opake_vorh = 0.0
            .U_Durchschnitt_Transparent_vorh = 0.0
            .U_Durchschnitt_Lichtband_vorh = 0.0


            .U_Durchschnitt_Opake_zul = 0.0
            .U_Durchschnitt_Transparent_zul = 0.0
            .U_Durchschnitt_Lichtband_zul = 0.0

            ' The permitted averages are repeated for five BEG levels (100, 85, 70, 55, 40) in
            ' each of the three component groups, which gives fifteen fields in total.
            .U_Durchschnitt_BEG_100_Opake_zul = 0.0
            .U_Durchschnitt_BEG_85_Opake_zul = 0.0
            .U_Durchschnitt_BEG_70_Opake_zul = 0.0
            .U_Durchschnitt_BEG_55_Opake_zul = 0.0
            .U_Durchschnitt_BEG_40_Opake_zul = 0.0

            .U_Durchschnitt_BEG_100_Transparent_zul = 0.0
            .U_Durchschnitt_BEG_85_Transparent_zul = 0.0
            .U_Durchschnitt_BEG_70_Transparent_zul = 0.0
            .U_Durchschnitt_BEG_55_Transparent_zul = 0.0
            .U_Durchschnitt_BEG_40_Transparent_zul = 0.0

            .U_Durchschnitt_BEG_100_Lichtband_zul = 0.0
            .U_Durchschnitt_BEG_85_Lichtband_zul = 0.0
            .U_Durchschnitt_BEG_70_Lichtband_zul = 0.0
            .U_Durchschnitt_BEG_55_Lichtband_zul = 0.0
            .U_Durchschnitt_BEG_40_Lichtband_zul = 0.0

            ' These areas are the weights behind the average U-values above, one per component
            ' group.
            .U_Durchschnitt_Opake_Flaeche = 0.0
            .U_Durchschnitt_Transparent_Flaeche = 0.0
            .U_Durchschnitt_Lichtband_Flaeche = 0.0

            ' All six balance temperatures, covering heating, cooling and the climate case, are
            ' reset the same way through Nullnummer(0.0).
            .Bilanzinnentemperatur_Heiz_Normal = Nullnummer(0.0)
            .Bilanzinnentemperatur_Heiz_WE = Nullnummer(0.0)
            .Bilanzinnentemperatur_Kuehl_Normal = Nullnummer(0.0)
            .Bilanzinnentemperatur_Kuehl_WE = Nullnummer(0.0)
            .Bilanzinnentemperatur_Klima = Nullnummer(0.0)
            .Bilanzinnentemperatur_Heiz = Nullnummer(0.0)

            ' The Normal and WE balance shares are plain numbers like the geometry values, not
            ' Nullnummer results.
            .Bilanzanteil_Normal = 0.0
            .Bilanzanteil_WE = 0.0
            ' Q_sink
            .Q_sink_Klima.Q_T.Q_T_e = Nullnummer(0.0)
            ' The climate sink set resets the transmission parts (e, u, z, s), the ventilation
            ' parts (inf, win) and the internal sink parts (fac, goods); the matching totals
            ' follow after the source set.
            .Q_sink_Klima.Q_T.Q_T_u = Nullnummer(0.0)
            .Q_sink_Klima.Q_T.Q_T_z = Nullnummer(0.0)
            .Q_sink_Klima.Q_T.Q_T_s = Nullnummer(0.0)
            .Q_sink_Klima.Q_V.Q_V_inf = Nullnummer(0.0)
            .Q_sink_Klima.Q_V.Q_V_win = Nullnummer(0.0)
            .Q_sink_Klima.Q_L_sink.Q_L_fac = Nullnummer(0.0)
            .Q_sink_Klima.Q_L_sink.Q_L_goods = Nullnummer(0.0)
            ''Klima abhängige Loads
            .Q_source_Klima.Q_S.Q_S_tr = Nullnummer(0.0)
            .Q_source_Klima.Q_S.Q_S_op = Nullnummer(0.0)
            .Q_source_Klima.Q_S.Q_S_ti = Nullnummer(0.0)
            .Q_source_Klima.Q_T.Q_T_e = Nullnummer(0.0)
            .Q_source_Klima.Q_T.Q_T_u = Nullnummer(0.0)
            .Q_source_Klima.Q_T.Q_T_z = Nullnummer(0.0)
            .Q_source_Klima.Q_T.Q_T_s = Nullnummer(0.0)
            .Q_source_Klima.Q_V.Q_V_inf = Nullnummer(0.0)
            .Q_source_Klima.Q_V.Q_V_win = Nullnummer(0.0)
            .Q_source_Klima.Q_L_source.Q_L_p = Nullnummer(0.0)
            .Q_source_Klima.Q_L_source.Q_L_L = Nullnummer(0.0)
            .Q_source_Klima.Q_L_source.Q_L_fac = Nullnummer(0.0)
            .Q_source_Klima.Q_L_source.Q_L_goods = Nullnummer(0.0)

            ' Each sub-group carries its own Value total next to its parts, and the set has an
            ' overall Value as well, so both levels have to be reset.
            .Q_sink_Klima.Q_T.Value = Nullnummer(0.0)
            .Q_sink_Klima.Q_V.Value = Nullnummer(0.0)
            .Q_sink_Klima.Q_L_sink.Value = Nullnummer(0.0)
            .Q_sink_Klima.Value = Nullnummer(0.0)

            ''Klima abhängige Loads
            .Q_source_Klima.Q_S.Value = Nullnummer(0.0)
            .Q_source_Klima.Q_T.Value = Nullnummer(0.0)
            .Q_source_Klima.Q_V.Value = Nullnummer(0.0)
            .Q_source_Klima.Q_L_source.Value = Nullnummer(0.0)

            .Q_source_Klima.Value = Nullnummer(0.0)


            ''Klimaanlage
            .Q_sink_Klima.Q_V.Q_V_mech = Nullnummer(0.0)

            ' Maximum cooling value of the zone, kept apart from the Normal and WE sets.
            .Q_c_max = Nullnummer(0.0)


            ' Q_sink
            .Q_sink_Normal.Q_T.Q_T_e = Nullnummer(0.0)
            ' From here on each quantity is reset in pairs, the Normal variant first and then the
            ' WE variant, so a new term needs both lines to keep the two balances symmetric.
            .Q_sink_WE.Q_T.Q_T_e = Nullnummer(0.0)

            .Q_sink_Normal.Q_T.Q_T_u = Nullnummer(0.0)
            .Q_sink_WE.Q_T.Q_T_u = Nullnummer(0.0)

            .Q_sink_Normal.Q_T.Q_T_z = Nullnummer(0.0)
            .Q_sink_WE.Q_T.Q_T_z = Nullnummer(0.0)

            .Q_sink_Normal.Q_T.Q_T_s = Nullnummer(0.0)
            .Q_sink_WE.Q_T.Q_T_s = Nullnummer(0.0)


            .Q_sink_Normal.Q_V.Q_V_inf = Nullnummer(0.0)
            .Q_sink_WE.Q_V.Q_V_inf = Nullnummer(0.0)
            .Q_sink_Normal.Q_V.Q_V_win = Nullnummer(0.0)
            .Q_sink_WE.Q_V.Q_V_win = Nullnummer(0.0)

            ''Klimaanlage
            .Q_sink_Normal.Q_V.Q_V_mech = Nullnummer(0.0)
            .Q_sink_WE.Q_V.Q_V_mech = Nullnummer(0.0)

            .Q_sink_Normal.Q_V.Q_V_z = Nullnummer(0.0)
            .Q_sink_WE.Q_V.Q_V_z = Nullnummer(0.0)

            .Q_sink_Normal.Q_L_sink.Q_L_c = Nullnummer(0.0)
            .Q_sink_WE.Q_L_sink.Q_L_c = Nullnummer(0.0)

            .Q_sink_Normal.Q_L_sink.Q_L_fac = Nullnummer(0.0)
            .Q_sink_WE.Q_L_sink.Q_L_fac = Nullnummer(0.0)

            .Q_sink_Normal.Q_L_sink.Q_L_goods = Nullnummer(0.0)
            .Q_sink_WE.Q_L_sink.Q_L_goods = Nullnummer(0.0)

            .Q_sink_Normal.Q_S.Q_S_op = Nullnummer(0.0)
            .Q_sink_WE.Q_S.Q_S_op = Nullnummer(0.0)

            ' Only the Normal and WE sink sets carry the Q_C_sink group; the climate sink set
            ' above has no such member.
            .Q_sink_Normal.Q_C_sink.Q_C = Nullnummer(0.0)
            .Q_sink_WE.Q_C_sink.Q_C = Nullnummer(0.0)

            ' Q_source
            ' Q_source
            .Q_source_Normal.Q_S.Q_S_tr = Nullnummer(0.0)
            ' The source sets mirror the sink layout with solar (tr, op, ti), transmission,
            ' ventilation and internal-load groups, and they add Q_L_p, Q_L_L and Q_L_h.
            .Q_source_WE.Q_S.Q_S_tr = Nullnummer(0.0)

            .Q_source_Normal.Q_S.Q_S_op = Nullnummer(0.0)
            .Q_source_WE.Q_S.Q_S_op = Nullnummer(0.0)

            .Q_source_Normal.Q_S.Q_S_ti = Nullnummer(0.0)
            .Q_source_WE.Q_S.Q_S_ti = Nullnummer(0.0)

            .Q_source_Normal.Q_T.Q_T_e = Nullnummer(0.0)
            .Q_source_WE.Q_T.Q_T_e = Nullnummer(0.0)

            .Q_source_Normal.Q_T.Q_T_u = Nullnummer(0.0)
            .Q_source_WE.Q_T.Q_T_u = Nullnummer(0.0)


            .Q_source_Normal.Q_T.Q_T_z = Nullnummer(0.0)
            .Q_source_WE.Q_T.Q_T_z = Nullnummer(0.0)

            .Q_source_Normal.Q_T.Q_T_s = Nullnummer(0.0)
            .Q_source_WE.Q_T.Q_T_s = Nullnummer(0.0)

            .Q_source_Normal.Q_V.Q_V_inf = Nullnummer(0.0)
            .Q_source_WE.Q_V.Q_V_inf = Nullnummer(0.0)

            .Q_source_Normal.Q_V.Q_V_win = Nullnummer(0.0)
            .Q_source_WE.Q_V.Q_V_win = Nullnummer(0.0)

            ''Klimaanlage
            .Q_source_Normal.Q_V.Q_V_mech = Nullnummer(0.0)
            .Q_source_WE.Q_V.Q_V_mech = Nullnummer(0.0)

            .Q_source_Normal.Q_V.Q_V_z = Nullnummer(0.0)
            .Q_source_WE.Q_V.Q_V_z = Nullnummer(0.0)


            .Q_source_Normal.Q_L_source.Q_L_p = Nullnummer(0.0)
            .Q_source_WE.Q_L_source.Q_L_p = Nullnummer(0.0)

            .Q_source_Normal.Q_L_source.Q_L_L = Nullnummer(0.0)
            .Q_source_WE.Q_L_source.Q_L_L = Nullnummer(0.0)

            .Q_source_Normal.Q_L_source.Q_L_fac = Nullnummer(0.0)
            .Q_source_WE.Q_L_source.Q_L_fac = Nullnummer(0.0)

            .Q_source_Normal.Q_L_source.Q_L_goods = Nullnummer(0.0)
            .Q_source_WE.Q_L_source.Q_L_goods = Nullnummer(0.0)

            .Q_source_Normal.Q_L_source.Q_L_h = Nullnummer(0.0)
            .Q_source_WE.Q_L_source.Q_L_h = Nullnummer(0.0)

            ' Totals for the Normal and WE sink and source sets follow here, sub-group Values
            ' first and then the overall Value of each set.
            .Q_sink_Normal.Q_T.Value = Nullnummer(0.0)
            .Q_sink_WE.Q_T.Value = Nullnummer(0.0)

            .Q_sink_Normal.Q_V.Value = Nullnummer(0.0)
            .Q_sink_WE.Q_V.Value = Nullnummer(0.0)

            .Q_sink_Normal.Q_L_sink.Value = Nullnummer(0.0)
            .Q_sink_WE.Q_L_sink.Value = Nullnummer(0.0)

            .Q_sink_Normal.Q_S.Value = Nullnummer(0.0)
            .Q_sink_WE.Q_S.Value = Nullnummer(0.0)

            .Q_sink_Normal.Q_C_sink.Value = Nullnummer(0.0)
            .Q_sink_WE.Q_C_sink.Value = Nullnummer(0.0)

            .Q_sink_Normal.Value = Nullnummer(0.0)
            .Q_sink_WE.Value = Nullnummer(0.0)

            .Q_source_Normal.Q_S.Value = Nullnummer(0.0)
            .Q_source_WE.Q_S.Value = Nullnummer(0.0)

            .Q_source_Normal.Q_T.Value = Nullnummer(0.0)
            .Q_source_WE.Q_T.Value = Nullnummer(0.0)

            .Q_source_Normal.Q_V.Value = Nullnummer(0.0)
            .Q_source_WE.Q_V.Value = Nullnummer(0.0)

            .Q_source_Normal.Q_L_source.Value = Nullnummer(0.0)
            .Q_source_WE.Q_L_source.Value = Nullnummer(0.0)

            .Q_source_Normal.Value = Nullnummer(0.0)
            .Q_source_WE.Value = Nullnummer(0.0)



            ' Kühlung

            .delta_Q_C_b_Normal = Nullnummer(0.0)
            .delta_Q_C_b_WE = Nullnummer(0.0)

            ' Heating results are kept for Normal and WE and, in the next line, as one combined
            ' Q_h_b.
            .Q_h_b_Normal = Nullnummer(0.0)
            .Q_h_b_WE = Nullnummer(0.0)

            ' Heizung und gesamt
            .Q_h_b = Nullnummer(0.0)

            ' Solar
            .Q_source_Kuehl_Normal.Q_S.Q_S_tr = Nullnummer(0.0)
            ' The cooling source sets use the same group and part names as Q_source_Normal and
            ' Q_source_WE, but they are separate members and have to be reset on their own.
            .Q_source_Kuehl_WE.Q_S.Q_S_tr = Nullnummer(0.0)

            .Q_source_Kuehl_Normal.Q_S.Q_S_op = Nullnummer(0.0)
            .Q_source_Kuehl_WE.Q_S.Q_S_op = Nullnummer(0.0)

            .Q_source_Kuehl_Normal.Q_S.Q_S_ti = Nullnummer(0.0)
            .Q_source_Kuehl_WE.Q_S.Q_S_ti = Nullnummer(0.0)
            'transmissionswärme
            .Q_source_Kuehl_Normal.Q_T.Q_T_e = Nullnummer(0.0)
            .Q_source_Kuehl_WE.Q_T.Q_T_e = Nullnummer(0.0)

            .Q_source_Kuehl_Normal.Q_T.Q_T_u = Nullnummer(0.0)
            .Q_source_Kuehl_WE.Q_T.Q_T_u = Nullnummer(0.0)

            .Q_source_Kuehl_Normal.Q_T.Q_T_z = Nullnummer(0.0)
            .Q_source_Kuehl_WE.Q_T.Q_T_z = Nullnummer(0.0)

            .Q_source_Kuehl_Normal.Q_T.Q_T_s = Nullnummer(0.0)
            .Q_source_Kuehl_WE.Q_T.Q_T_s = Nullnummer(0.0)
            'lüftungswärme
            .Q_source_Kuehl_Normal.Q_V.Q_V_inf = Nullnummer(0.0)
            .Q_source_Kuehl_WE.Q_V.Q_V_inf = Nullnummer(0.0)

            .Q_source_Kuehl_Normal.Q_V.Q_V_win = Nullnummer(0.0)
            .Q_source_Kuehl_WE.Q_V.Q_V_win = Nullnummer(0.0)


            ''Klimaanlage
            .Q_source_Kuehl_Normal.Q_V.Q_V_mech = Nullnummer(0.0)
            .Q_source_Kuehl_WE.Q_V.Q_V_mech = Nullnummer(0.0)

            .Q_source_Kuehl_Normal.Q_V.Q_V_z = Nullnummer(0.0)
            .Q_source_Kuehl_WE.Q_V.Q_V_z = Nullnummer(0.0)

            ' innerer Leistungen
            .Q_source_Kuehl_Normal.Q_L_source.Q_L_p = Nullnummer(0.0)
            .Q_source_Kuehl_WE.Q_L_source.Q_L_p = Nullnummer(0.0)

            .Q_source_Kuehl_Normal.Q_L_source.Q_L_L = Nullnummer(0.0)
            .Q_source_Kuehl_WE.Q_L_source.Q_L_L = Nullnummer(0.0)

            .Q_source_Kuehl_Normal.Q_L_source.Q_L_fac = Nullnummer(0.0)
            .Q_source_Kuehl_WE.Q_L_source.Q_L_fac = Nullnummer(0.0)

            .Q_source_Kuehl_Normal.Q_L_source.Q_L_goods = Nullnummer(0.0)
            .Q_source_Kuehl_WE.Q_L_source.Q_L_goods = Nullnummer(0.0)
            ' Heizung
            .Q_source_Kuehl_Normal.Q_L_source.Q_L_h = Nullnummer(0.0)
            .Q_source_Kuehl_WE.Q_L_source.Q_L_h = Nullnummer(0.0)

            ' gesamt
            .Q_source_Kuehl_Normal.Q_S.Value = Nullnummer(0.0)
            .Q_source_Kuehl_WE.Q_S.Value = Nullnummer(0.0)

            .Q_source_Kuehl_Normal.Q_T.Value = Nullnummer(0.0)
            .Q_source_Kuehl_WE.Q_T.Value = Nullnummer(0.0)

            .Q_source_Kuehl_Normal.Q_V.Value = Nullnummer(0.0)
            .Q_source_Kuehl_WE.Q_V.Value = Nullnummer(0.0)

            .Q_source_Kuehl_Normal.Q_L_source.Value = Nullnummer(0.0)
            .Q_source_Kuehl_WE.Q_L_source.Value = Nullnummer(0.0)


            ' The overall Values of both cooling source sets are reset after their sub-group
            ' totals, in the same order as the other sets.
            .Q_source_Kuehl_Normal.Value = Nullnummer(0.0)
            .Q_source_Kuehl_WE.Value = Nullnummer(0.0)


            ' Cooling results follow the heating pattern above, with Normal, WE and a combined
            ' value.
            .Q_c_b_Normal = Nullnummer(0.0)
            .Q_c_b_WE = Nullnummer(0.0)
            .Q_c_b = Nullnummer(0.0)
            '#######################################################
            ' Heizung
            .Q_sink_Heiz.Q_T.Q_T_e = Nullnummer(0.0)
            ' The heating sink set holds only transmission and ventilation parts, including
            ' Q_V_mech, and has no internal-load or solar group.
            .Q_sink_Heiz.Q_T.Q_T_u = Nullnummer(0.0)
            .Q_sink_Heiz.Q_T.Q_T_z = Nullnummer(0.0)
            .Q_sink_Heiz.Q_T.Q_T_s = Nullnummer(0.0)
            .Q_sink_Heiz.Q_V.Q_V_inf = Nullnummer(0.0)
            .Q_sink_Heiz.Q_V.Q_V_win = Nullnummer(0.0)
            .Q_sink_Heiz.Q_V.Q_V_mech = Nullnummer(0.0)
            .Q_sink_Heiz.Q_T.Value = Nullnummer(0.0)
            .Q_sink_Heiz.Q_V.Value = Nullnummer(0.0)


            ' Maximum heating value and the heating times per day type; the cooling times follow
            ' in the same layout.
            .Q_h_max = Nullnummer(0.0)
            .Heizzeit_Normal = Nullnummer(0.0)
            .Heizzeit_WE = Nullnummer(0.0)
            ' Kühlung
            .Kuehlzeit_Normal = Nullnummer(0.0)
            ' Cooling time for the WE day type, the partner of Kuehlzeit_Normal in the line above.
            .Kuehlzeit_WE = Nullnummer(0.0)


            ' Loop counter declared as Single and started at 0.
            Dim Monat As Single
            Monat = 0
            ' Do … Loop While checks its condition at the end, so the body runs at least once.
            ' With Monat at 0, 1, 2, 3 and 4 on entry it runs five times and stops once Monat
            ' reaches 5.
            Do
                ' The body never reads Monat, so each pass assigns the same eight day and hour
                ' fields for Normal and WE.
                .d_h_rB_Normal = Nullnummer(0.0)
                .d_h_rB_WE = Nullnummer(0.0)
                .t_h_rL_T_Normal = Nullnummer(0.0)
                .t_h_rL_T_WE = Nullnummer(0.0)
                .Betriebstage_Normal = Nullnummer(0.0)
                .Betriebstage_WE = Nullnummer(0.0)
                .Betriebsstunden_Normal = Nullnummer(0.0)
                .Betriebsstunden_WE = Nullnummer(0.0)

                ' The counter is the only thing that changes between passes, and the end test
                ' depends on this increment.
                Monat = Monat + 1

            Loop While Monat <= 4

        End With


    End Sub
End Class
