' Holds the state one Class_18599_2_2018 run shares with its calling program: a constants object,
' the zone record DLL_Zone, three component arrays and several run flags and selectors. Clear
' reallocates the three component arrays to fixed upper bounds. Zuruecksetzen resets the result
' fields of DLL_Zone after the zone loop, setting plain numbers to 0 and the heat and time
' quantities to Nullnummer(0). The two procedures work on separate state: Clear never touches
' DLL_Zone and Zuruecksetzen never touches the arrays, so a caller that wants both reset must call
' both.
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2018

    'Globale Deklarationen
    Public Konstante As VarKonstante      'Konstante Variablen für 18599_2_2018
    ''' <summary>
    ''' Days of each month, as Konstante holds them.
    ''' </summary>
    Private ReadOnly Property Anzahl_Tage As VarErgebnisse
        Get
            ' Each access reads straight from whatever Konstante holds at that moment; nothing is
            ' cached here, so assigning a new Konstante changes this result at once.
            Return Konstante.Anzahl_Tage
        End Get
    End Property

    ''' <summary>
    ''' These are upper bounds, not counts. ReDim DLL_Bauteil(2000) in Clear yields indices 0
    ''' through 2000, i.e. 2001 slots, and the Single value is converted to Integer when used as an
    ''' array bound.
    ''' </summary>
    Dim Anzahl_Bauteil As Single = 2000
    ''' <summary>
    ''' Same scheme for the Sohle array: a bound of 200 gives 201 slots, index 0 to 200.
    ''' </summary>
    Dim Anzahl_Bauteil_Sohle As Single = 200
    ''' <summary>
    ''' A bound of 500 gives the window array 501 slots, index 0 to 500.
    ''' </summary>
    Dim Anzahl_Bauteil_Fenster As Single = 500

    'Variablen Input zwischen DLL und Hauptprogramm
    Public DLL_Zone As VarZonen
    ''' <summary>
    ''' Array fields start as Nothing, so both stay Nothing until Clear runs or the caller assigns
    ''' them; the comma declaration gives each the VarBT element type.
    ''' </summary>
    Public DLL_Bauteil(), DLL_Bauteil_Sohle() As VarBT
    ''' <summary>
    ''' Window components have their own element type, VarBTFenster, and are sized separately in
    ''' Clear.
    ''' </summary>
    Public DLL_Bauteil_Fenster() As VarBTFenster

    ''' <summary>
    ''' Stored as Single although it holds a count of passes; whole numbers up to 16,777,216 are
    ''' exact in Single.
    ''' </summary>
    Public DLL_Anzahl_Durchlauf As Single 'Anzahl der Durchläufe
    Public DLL_Nummer_der_Zone As Single
    ''' <summary>
    ''' All three flags start False and are not read in this file; they keep whatever the calling
    ''' program sets.
    ''' </summary>
    Public DLL_Referenzgebaeude As Boolean = False, DLL_Wohnbau As Boolean = False, DLL_Anbau As Boolean = False
    ''' <summary>
    ''' Until the caller sets it, DLL_Anlass holds the Integer default 0, as does DLL_Gesetz below.
    ''' </summary>
    Public DLL_Anlass As Integer
    Public DLL_Vorbemessung As Boolean = False
    Public DLL_Gesetz As Integer 'Abfrage welches Gesetz?


    'Prozedur zum Löschen der Ausgabefelder
    Public Sub Clear()
        ' ReDim without Preserve discards the previous array, so every entry from an earlier run
        ' is lost and each slot starts at the default value of its element type.
        ReDim DLL_Bauteil(Anzahl_Bauteil)
        ReDim DLL_Bauteil_Sohle(Anzahl_Bauteil_Sohle)
        ' The three ReDim calls are independent of each other, so their order has no effect.
        ReDim DLL_Bauteil_Fenster(Anzahl_Bauteil_Fenster)
    End Sub

    'Prozedur zum Rücksetzen der Ausgabewerte
    Public Sub Zuruecksetzen()

        'Zurücksetzen der Ergebnisse nach der Zonenschleife
        With DLL_Zone
            ' Plain numeric results in this first block get a literal 0, while the quantities
            ' further down get Nullnummer(0); a field added later should follow the pattern of its
            ' neighbours.
            .Umfassungsflaeche = 0
            .Fensterflaechenanteil = 0

            ' Existing (_vorh) and permitted (_zul) averages for the opaque, transparent and
            ' Lichtband parts are cleared together, so no average from the previous zone carries
            ' into the next one.
            .HT_vorh = 0
            .U_Durchschnitt_Opake_vorh = 0
            .U_Durchschnitt_Transparent_vorh = 0
            .U_Durchschnitt_Lichtband_vorh = 0
            .U_Durchschnitt_Opake_zul = 0
            .U_Durchschnitt_Transparent_zul = 0
            .U_Durchschnitt_Lichtband_zul = 0
            ' Each BEG level (100, 85, 70, 55, 40) has one permitted value per part type, giving
            ' the fifteen fields cleared through the Lichtband line below.
            .U_Durchschnitt_BEG_100_Opake_zul = 0
            .U_Durchschnitt_BEG_85_Opake_zul = 0
            .U_Durchschnitt_BEG_70_Opake_zul = 0
            .U_Durchschnitt_BEG_55_Opake_zul = 0
            .U_Durchschnitt_BEG_40_Opake_zul = 0
            .U_Durchschnitt_BEG_100_Transparent_zul = 0
            .U_Durchschnitt_BEG_85_Transparent_zul = 0
            .U_Durchschnitt_BEG_70_Transparent_zul = 0
            .U_Durchschnitt_BEG_55_Transparent_zul = 0
            .U_Durchschnitt_BEG_40_Transparent_zul = 0
            .U_Durchschnitt_BEG_100_Lichtband_zul = 0
            .U_Durchschnitt_BEG_85_Lichtband_zul = 0
            .U_Durchschnitt_BEG_70_Lichtband_zul = 0
            .U_Durchschnitt_BEG_55_Lichtband_zul = 0
            .U_Durchschnitt_BEG_40_Lichtband_zul = 0
            ' The area sums are cleared with the averages so that any later averaging starts from
            ' an empty area.
            .U_Durchschnitt_Opake_Flaeche = 0
            .U_Durchschnitt_Transparent_Flaeche = 0
            .U_Durchschnitt_Lichtband_Flaeche = 0


            ' The Normal and WE variants of the heating and cooling balance temperatures are reset
            ' side by side.
            .Bilanzinnentemperatur_Heiz_Normal = Nullnummer(0)
            .Bilanzinnentemperatur_Heiz_WE = Nullnummer(0)
            .Bilanzinnentemperatur_Kuehl_Normal = Nullnummer(0)
            .Bilanzinnentemperatur_Kuehl_WE = Nullnummer(0)


            .Bilanzinnentemperatur_Klima = Nullnummer(0)
            .Bilanzinnentemperatur_Heiz = Nullnummer(0)
            ' The Normal and WE shares are set to 0 rather than Nullnummer(0), like the other
            ' plain numbers above.
            .Bilanzanteil_Normal = 0
            .Bilanzanteil_WE = 0

            ' The individual components of the Klima sink and source are cleared first and their
            ' .Value totals below; clearing only a total would leave its parts holding the
            ' previous zone's numbers.
            .Q_sink_Klima.Q_T.Q_T_e = Nullnummer(0)
            .Q_sink_Klima.Q_T.Q_T_u = Nullnummer(0)
            .Q_sink_Klima.Q_T.Q_T_z = Nullnummer(0)
            .Q_sink_Klima.Q_T.Q_T_s = Nullnummer(0)
            .Q_sink_Klima.Q_V.Q_V_inf = Nullnummer(0)
            .Q_sink_Klima.Q_V.Q_V_win = Nullnummer(0)
            .Q_sink_Klima.Q_L_sink.Q_L_fac = Nullnummer(0)
            .Q_sink_Klima.Q_L_sink.Q_L_goods = Nullnummer(0)

            .Q_source_Klima.Q_S.Q_S_tr = Nullnummer(0)
            .Q_source_Klima.Q_S.Q_S_op = Nullnummer(0)
            .Q_source_Klima.Q_S.Q_S_ti = Nullnummer(0)
            .Q_source_Klima.Q_T.Q_T_e = Nullnummer(0)
            .Q_source_Klima.Q_T.Q_T_u = Nullnummer(0)
            .Q_source_Klima.Q_T.Q_T_z = Nullnummer(0)
            .Q_source_Klima.Q_T.Q_T_s = Nullnummer(0)
            .Q_source_Klima.Q_V.Q_V_inf = Nullnummer(0)
            .Q_source_Klima.Q_V.Q_V_win = Nullnummer(0)
            .Q_source_Klima.Q_L_source.Q_L_p = Nullnummer(0)
            .Q_source_Klima.Q_L_source.Q_L_L = Nullnummer(0)
            .Q_source_Klima.Q_L_source.Q_L_fac = Nullnummer(0)
            .Q_source_Klima.Q_L_source.Q_L_goods = Nullnummer(0)

            .Q_sink_Klima.Q_T.Value = Nullnummer(0)
            .Q_sink_Klima.Q_V.Value = Nullnummer(0)
            .Q_sink_Klima.Q_L_sink.Value = Nullnummer(0)
            .Q_sink_Klima.Value = Nullnummer(0)

            .Q_source_Klima.Q_S.Value = Nullnummer(0)
            .Q_source_Klima.Q_T.Value = Nullnummer(0)
            .Q_source_Klima.Q_V.Value = Nullnummer(0)
            .Q_source_Klima.Q_L_source.Value = Nullnummer(0)
            .Q_source_Klima.Value = Nullnummer(0)

            ' These two fields come after the totals; the position has no effect because every
            ' assignment in this block is independent.
            .Q_sink_Klima.Q_V.Q_V_mech = Nullnummer(0)
            .Q_c_max = Nullnummer(0)


            ' From here on, each quantity is cleared in a Normal/WE pair, so both variants start
            ' from the same state.
            .Q_sink_Normal.Q_T.Q_T_e = Nullnummer(0)
            .Q_sink_WE.Q_T.Q_T_e = Nullnummer(0)

            .Q_sink_Normal.Q_T.Q_T_u = Nullnummer(0)
            .Q_sink_WE.Q_T.Q_T_u = Nullnummer(0)

            .Q_sink_Normal.Q_T.Q_T_z = Nullnummer(0)
            .Q_sink_WE.Q_T.Q_T_z = Nullnummer(0)

            .Q_sink_Normal.Q_T.Q_T_s = Nullnummer(0)
            .Q_sink_WE.Q_T.Q_T_s = Nullnummer(0)

            .Q_sink_Normal.Q_V.Q_V_inf = Nullnummer(0)
            .Q_sink_WE.Q_V.Q_V_inf = Nullnummer(0)

            .Q_sink_Normal.Q_V.Q_V_win = Nullnummer(0)
            .Q_sink_WE.Q_V.Q_V_win = Nullnummer(0)

            .Q_sink_Normal.Q_V.Q_V_mech = Nullnummer(0)
            .Q_sink_WE.Q_V.Q_V_mech = Nullnummer(0)

            .Q_sink_Normal.Q_V.Q_V_z = Nullnummer(0)
            .Q_sink_WE.Q_V.Q_V_z = Nullnummer(0)

            ' Unlike the Klima sink, the Normal and WE sinks also carry Q_L_c, Q_S and Q_C_sink
            ' groups, and each is cleared here.
            .Q_sink_Normal.Q_L_sink.Q_L_c = Nullnummer(0)
            .Q_sink_WE.Q_L_sink.Q_L_c = Nullnummer(0)

            .Q_sink_Normal.Q_L_sink.Q_L_fac = Nullnummer(0)
            .Q_sink_WE.Q_L_sink.Q_L_fac = Nullnummer(0)

            .Q_sink_Normal.Q_L_sink.Q_L_goods = Nullnummer(0)
            .Q_sink_WE.Q_L_sink.Q_L_goods = Nullnummer(0)

            .Q_sink_Normal.Q_S.Q_S_op = Nullnummer(0)
            .Q_sink_WE.Q_S.Q_S_op = Nullnummer(0)

            .Q_sink_Normal.Q_C_sink.Q_C = Nullnummer(0)
            .Q_sink_WE.Q_C_sink.Q_C = Nullnummer(0)

            .Q_source_Normal.Q_S.Q_S_tr = Nullnummer(0)
            .Q_source_WE.Q_S.Q_S_tr = Nullnummer(0)

            .Q_source_Normal.Q_S.Q_S_op = Nullnummer(0)
            .Q_source_WE.Q_S.Q_S_op = Nullnummer(0)

            .Q_source_Normal.Q_S.Q_S_ti = Nullnummer(0)
            .Q_source_WE.Q_S.Q_S_ti = Nullnummer(0)

            .Q_source_Normal.Q_T.Q_T_e = Nullnummer(0)
            .Q_source_WE.Q_T.Q_T_e = Nullnummer(0)

            .Q_source_Normal.Q_T.Q_T_u = Nullnummer(0)
            .Q_source_WE.Q_T.Q_T_u = Nullnummer(0)

            .Q_source_Normal.Q_T.Q_T_z = Nullnummer(0)
            .Q_source_WE.Q_T.Q_T_z = Nullnummer(0)

            .Q_source_Normal.Q_T.Q_T_s = Nullnummer(0)
            .Q_source_WE.Q_T.Q_T_s = Nullnummer(0)

            .Q_source_Normal.Q_V.Q_V_inf = Nullnummer(0)
            .Q_source_WE.Q_V.Q_V_inf = Nullnummer(0)

            .Q_source_Normal.Q_V.Q_V_win = Nullnummer(0)
            .Q_source_WE.Q_V.Q_V_win = Nullnummer(0)

            .Q_source_Normal.Q_V.Q_V_mech = Nullnummer(0)
            .Q_source_WE.Q_V.Q_V_mech = Nullnummer(0)

            .Q_source_Normal.Q_V.Q_V_z = Nullnummer(0)
            .Q_source_WE.Q_V.Q_V_z = Nullnummer(0)

            .Q_source_Normal.Q_L_source.Q_L_p = Nullnummer(0)
            .Q_source_WE.Q_L_source.Q_L_p = Nullnummer(0)

            .Q_source_Normal.Q_L_source.Q_L_L = Nullnummer(0)
            .Q_source_WE.Q_L_source.Q_L_L = Nullnummer(0)

            .Q_source_Normal.Q_L_source.Q_L_fac = Nullnummer(0)
            .Q_source_WE.Q_L_source.Q_L_fac = Nullnummer(0)

            .Q_source_Normal.Q_L_source.Q_L_goods = Nullnummer(0)
            .Q_source_WE.Q_L_source.Q_L_goods = Nullnummer(0)

            ' Q_L_h is cleared for the Normal, WE and Kuehl sources only; the Klima source has no
            ' Q_L_h reset above.
            .Q_source_Normal.Q_L_source.Q_L_h = Nullnummer(0)
            .Q_source_WE.Q_L_source.Q_L_h = Nullnummer(0)

            ' Totals of every Normal and WE sink and source group are cleared after their
            ' components, so group and overall values agree with the zeroed parts.
            .Q_sink_Normal.Q_T.Value = Nullnummer(0)
            .Q_sink_WE.Q_T.Value = Nullnummer(0)

            .Q_sink_Normal.Q_V.Value = Nullnummer(0)
            .Q_sink_WE.Q_V.Value = Nullnummer(0)

            .Q_sink_Normal.Q_L_sink.Value = Nullnummer(0)
            .Q_sink_WE.Q_L_sink.Value = Nullnummer(0)

            .Q_sink_Normal.Q_S.Value = Nullnummer(0)
            .Q_sink_WE.Q_S.Value = Nullnummer(0)

            .Q_sink_Normal.Q_C_sink.Value = Nullnummer(0)
            .Q_sink_WE.Q_C_sink.Value = Nullnummer(0)

            .Q_sink_Normal.Value = Nullnummer(0)
            .Q_sink_WE.Value = Nullnummer(0)

            .Q_source_Normal.Q_S.Value = Nullnummer(0)
            .Q_source_WE.Q_S.Value = Nullnummer(0)

            .Q_source_Normal.Q_T.Value = Nullnummer(0)
            .Q_source_WE.Q_T.Value = Nullnummer(0)

            .Q_source_Normal.Q_V.Value = Nullnummer(0)
            .Q_source_WE.Q_V.Value = Nullnummer(0)

            .Q_source_Normal.Q_L_source.Value = Nullnummer(0)
            .Q_source_WE.Q_L_source.Value = Nullnummer(0)

            .Q_source_Normal.Value = Nullnummer(0)
            .Q_source_WE.Value = Nullnummer(0)
            ' delta_Q_C_b is kept per variant and is cleared with the variant totals.
            .delta_Q_C_b_Normal = Nullnummer(0)
            .delta_Q_C_b_WE = Nullnummer(0)

            ' Q_h_b is held per variant plus a combined value, and all three are cleared.
            .Q_h_b_Normal = Nullnummer(0)
            .Q_h_b_WE = Nullnummer(0)
            .Q_h_b = Nullnummer(0)

            ' The Kuehl sources repeat the component layout of the Normal and WE sources,
            ' including Q_L_h, and are cleared component by component before their totals at 299.
            .Q_source_Kuehl_Normal.Q_S.Q_S_tr = Nullnummer(0)
            .Q_source_Kuehl_WE.Q_S.Q_S_tr = Nullnummer(0)

            .Q_source_Kuehl_Normal.Q_S.Q_S_op = Nullnummer(0)
            .Q_source_Kuehl_WE.Q_S.Q_S_op = Nullnummer(0)

            .Q_source_Kuehl_Normal.Q_S.Q_S_ti = Nullnummer(0)
            .Q_source_Kuehl_WE.Q_S.Q_S_ti = Nullnummer(0)

            .Q_source_Kuehl_Normal.Q_T.Q_T_e = Nullnummer(0)
            .Q_source_Kuehl_WE.Q_T.Q_T_e = Nullnummer(0)

            .Q_source_Kuehl_Normal.Q_T.Q_T_u = Nullnummer(0)
            .Q_source_Kuehl_WE.Q_T.Q_T_u = Nullnummer(0)

            .Q_source_Kuehl_Normal.Q_T.Q_T_z = Nullnummer(0)
            .Q_source_Kuehl_WE.Q_T.Q_T_z = Nullnummer(0)

            .Q_source_Kuehl_Normal.Q_T.Q_T_s = Nullnummer(0)
            .Q_source_Kuehl_WE.Q_T.Q_T_s = Nullnummer(0)

            .Q_source_Kuehl_Normal.Q_V.Q_V_inf = Nullnummer(0)
            .Q_source_Kuehl_WE.Q_V.Q_V_inf = Nullnummer(0)

            .Q_source_Kuehl_Normal.Q_V.Q_V_win = Nullnummer(0)
            .Q_source_Kuehl_WE.Q_V.Q_V_win = Nullnummer(0)

            .Q_source_Kuehl_Normal.Q_V.Q_V_mech = Nullnummer(0)
            .Q_source_Kuehl_WE.Q_V.Q_V_mech = Nullnummer(0)

            .Q_source_Kuehl_Normal.Q_V.Q_V_z = Nullnummer(0)
            .Q_source_Kuehl_WE.Q_V.Q_V_z = Nullnummer(0)

            .Q_source_Kuehl_Normal.Q_L_source.Q_L_p = Nullnummer(0)
            .Q_source_Kuehl_WE.Q_L_source.Q_L_p = Nullnummer(0)

            .Q_source_Kuehl_Normal.Q_L_source.Q_L_L = Nullnummer(0)
            .Q_source_Kuehl_WE.Q_L_source.Q_L_L = Nullnummer(0)

            .Q_source_Kuehl_Normal.Q_L_source.Q_L_fac = Nullnummer(0)
            .Q_source_Kuehl_WE.Q_L_source.Q_L_fac = Nullnummer(0)

            .Q_source_Kuehl_Normal.Q_L_source.Q_L_goods = Nullnummer(0)
            .Q_source_Kuehl_WE.Q_L_source.Q_L_goods = Nullnummer(0)

            .Q_source_Kuehl_Normal.Q_L_source.Q_L_h = Nullnummer(0)
            .Q_source_Kuehl_WE.Q_L_source.Q_L_h = Nullnummer(0)

            .Q_source_Kuehl_Normal.Q_S.Value = Nullnummer(0)
            .Q_source_Kuehl_WE.Q_S.Value = Nullnummer(0)

            .Q_source_Kuehl_Normal.Q_T.Value = Nullnummer(0)
            .Q_source_Kuehl_WE.Q_T.Value = Nullnummer(0)

            .Q_source_Kuehl_Normal.Q_V.Value = Nullnummer(0)
            .Q_source_Kuehl_WE.Q_V.Value = Nullnummer(0)

            .Q_source_Kuehl_Normal.Q_L_source.Value = Nullnummer(0)
            .Q_source_Kuehl_WE.Q_L_source.Value = Nullnummer(0)

            .Q_source_Kuehl_Normal.Value = Nullnummer(0)
            .Q_source_Kuehl_WE.Value = Nullnummer(0)

            ' As with Q_h_b, Q_c_b exists per variant and combined, and all three are cleared.
            .Q_c_b_Normal = Nullnummer(0)
            .Q_c_b_WE = Nullnummer(0)

            .Q_c_b = Nullnummer(0)

            ' Only the Q_T and Q_V groups of the Heiz sink are reset, components first and then
            ' their two totals.
            .Q_sink_Heiz.Q_T.Q_T_e = Nullnummer(0)
            .Q_sink_Heiz.Q_T.Q_T_u = Nullnummer(0)
            .Q_sink_Heiz.Q_T.Q_T_z = Nullnummer(0)
            .Q_sink_Heiz.Q_T.Q_T_s = Nullnummer(0)
            .Q_sink_Heiz.Q_V.Q_V_inf = Nullnummer(0)
            .Q_sink_Heiz.Q_V.Q_V_win = Nullnummer(0)
            .Q_sink_Heiz.Q_V.Q_V_mech = Nullnummer(0)

            .Q_sink_Heiz.Q_T.Value = Nullnummer(0)
            .Q_sink_Heiz.Q_V.Value = Nullnummer(0)

            ' Q_h_max is cleared here, like Q_c_max in the Klima block.
            .Q_h_max = Nullnummer(0)

            ' Heating and cooling times are kept per variant, and all four are cleared.
            .Heizzeit_Normal = Nullnummer(0)
            .Heizzeit_WE = Nullnummer(0)

            .Kuehlzeit_Normal = Nullnummer(0)
            .Kuehlzeit_WE = Nullnummer(0)

            ' The loop makes five passes (z = 0, 1, 2, 3, 4).
            For z As Single = 0 To 4

                ' Each pass assigns the same whole fields with the same values, so after the first
                ' pass the remaining four write identical results again.
                .d_h_rB_Normal = Nullnummer(0)
                .d_h_rB_WE = Nullnummer(0)
                .t_h_rL_T_Normal = Nullnummer(0)
                .t_h_rL_T_WE = Nullnummer(0)
                .Betriebstage_Normal = Nullnummer(0)
                .Betriebstage_WE = Nullnummer(0)
                .Betriebsstunden_Normal = Nullnummer(0)
                .Betriebsstunden_WE = Nullnummer(0)
            Next z
        End With
    End Sub


End Class
