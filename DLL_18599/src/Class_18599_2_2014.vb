' Holds the state for one zone calculation: a zone record, arrays of building components (opaque,
' ground slab and window), run flags, and the constants source that supplies month lengths. Clear
' gives the component arrays fresh storage at fixed capacities. Zuruecksetzen blanks the zone's
' areas, average U values, balance temperatures, sink and source terms with their totals, time
' values and operating days and hours. The two methods touch separate state and neither calls the
' other, so starting from empty arrays and a blank zone takes both calls. Option Strict Off lets
' the Single capacities and loop counter be used as array bounds and counters through implicit
' narrowing.
Option Strict Off
Option Explicit On

Imports DLL_Structure.Class_Structure
Partial Public Class Class_18599_2_2014
	''' <summary>
	''' Anzahl_Tage reads straight through this field, so Konstante has to be assigned before that
	''' property is used.
	''' </summary>
	Public Konstante As VarKonstante
    ''' <summary>
    ''' Days of each month, as Konstante holds them.
    ''' </summary>
    Private ReadOnly Property Anzahl_Tage As VarErgebnisse
        Get
            Return Konstante.Anzahl_Tage
        End Get
    End Property
	''' <summary>
	''' Upper bounds used by Clear. VB array bounds are inclusive, so 2000 gives 2001 slots indexed
	''' 0 to 2000. They are Single, and ReDim narrows them to Integer implicitly, which Option
	''' Strict Off permits.
	''' </summary>
	Private Anzahl_Bauteil As Single = 2000
	Private Anzahl_Bauteil_Sohle As Single = 200
	Private Anzahl_Bauteil_Fenster As Single = 500
	''' <summary>
	''' Zone record whose geometry, U-value and energy-balance fields Zuruecksetzen resets.
	''' </summary>
	Public DLL_Zone As VarZonen
	''' <summary>
	''' These arrays are Nothing until Clear runs. After that, each holds its capacity plus one
	''' element, for example 501 window entries.
	''' </summary>
	Public DLL_Bauteil() As VarBT
	Public DLL_Bauteil_Sohle() As VarBT
	Public DLL_Bauteil_Fenster() As VarBTFenster
	Public DLL_Anzahl_Durchlauf As Single
	Public DLL_Nummer_der_Zone As Single
	''' <summary>
	''' Run flags, all False until a caller sets them. DLL_EnEV and DLL_Anlass stay at 0 unless
	''' assigned.
	''' </summary>
	Public DLL_Referenzgebaeude As Boolean = False
	Public DLL_Wohnbau As Boolean = False
	Public DLL_Anbau As Boolean = False
	Public DLL_Modernisierung As Boolean = False
	Public DLL_EnEV As Integer
	Public DLL_Anlass As Integer
	''' <summary>
	''' ReDim without Preserve drops every earlier entry, so any components stored before the call
	''' are lost, and each new element starts at its type's default. The last usable index equals
	''' the capacity, for example DLL_Bauteil(2000).
	''' </summary>
	Public Sub Clear()
		ReDim DLL_Bauteil(Anzahl_Bauteil)
		ReDim DLL_Bauteil_Sohle(Anzahl_Bauteil_Sohle)
		ReDim DLL_Bauteil_Fenster(Anzahl_Bauteil_Fenster)
	End Sub

	''' <summary>
	''' Only DLL_Zone is changed here. The component arrays are left as they are, so Clear is needed
	''' as well when they must be emptied.
	''' </summary>
	Public Sub Zuruecksetzen()
		With DLL_Zone
			' Area, window share, HT and the U-value averages use the literal 0. These cover the
			' existing, permitted and BEG 100/70/55/40 limits, plus the area each average is
			' weighted by.
			.Umfassungsflaeche = 0
			.Fensterflaechenanteil = 0
			.HT_vorh = 0
			.U_Durchschnitt_Opake_vorh = 0
			.U_Durchschnitt_Transparent_vorh = 0
			.U_Durchschnitt_Lichtband_vorh = 0
			.U_Durchschnitt_Opake_zul = 0
			.U_Durchschnitt_Transparent_zul = 0
			.U_Durchschnitt_Lichtband_zul = 0
			.U_Durchschnitt_BEG_100_Opake_zul = 0
			.U_Durchschnitt_BEG_70_Opake_zul = 0
			.U_Durchschnitt_BEG_55_Opake_zul = 0
			.U_Durchschnitt_BEG_40_Opake_zul = 0
			.U_Durchschnitt_BEG_100_Transparent_zul = 0
			.U_Durchschnitt_BEG_70_Transparent_zul = 0
			.U_Durchschnitt_BEG_55_Transparent_zul = 0
			.U_Durchschnitt_BEG_40_Transparent_zul = 0
			.U_Durchschnitt_BEG_100_Lichtband_zul = 0
			.U_Durchschnitt_BEG_70_Lichtband_zul = 0
			.U_Durchschnitt_BEG_55_Lichtband_zul = 0
			.U_Durchschnitt_BEG_40_Lichtband_zul = 0
			.U_Durchschnitt_Opake_Flaeche = 0
			.U_Durchschnitt_Transparent_Flaeche = 0
			.U_Durchschnitt_Lichtband_Flaeche = 0

			' From here on every field is assigned Nullnummer(0) rather than a literal. A new
			' field of the same kind should follow that form so it gets the same type of value.
			.Bilanzinnentemperatur_Heiz_Normal = Nullnummer(0)
			.Bilanzinnentemperatur_Heiz_WE = Nullnummer(0)
			.Bilanzinnentemperatur_Kuehl_Normal = Nullnummer(0)
			.Bilanzinnentemperatur_Kuehl_WE = Nullnummer(0)

			.Bilanzinnentemperatur_Klima = Nullnummer(0)
			.Bilanzinnentemperatur_Heiz = Nullnummer(0)
			.Bilanzanteil_Normal = 0
			.Bilanzanteil_WE = 0

			' Both the single terms and each group's Value total are reset, as is the overall
			' Value of sink and source. A term added to one of these groups needs its own line
			' here, or it keeps its value from the previous run.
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
			.Q_sink_Klima.Q_V.Q_V_mech = Nullnummer(0)
			.Q_c_max = Nullnummer(0)

			' Normal and WE variants are reset in pairs, term by term. The sink side also carries
			' Q_V_z, Q_L_c, Q_S_op and a Q_C_sink group that the Klima sink lacks.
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

			' Q_L_h exists only in the Normal, WE and Kuehl source groups, not in the Klima source
			' group above.
			.Q_source_Normal.Q_L_source.Q_L_h = Nullnummer(0)
			.Q_source_WE.Q_L_source.Q_L_h = Nullnummer(0)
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

			' Balance results derived from the sink and source groups, for both variants and
			' combined, are cleared together with the groups they come from.
			.delta_Q_C_b_Normal = Nullnummer(0)
			.delta_Q_C_b_WE = Nullnummer(0)

			.Q_h_b_Normal = Nullnummer(0)
			.Q_h_b_WE = Nullnummer(0)
			.Q_h_b = Nullnummer(0)


			' The Kuehl source groups mirror the Normal and WE source groups term for term,
			' including Q_L_h and the group totals that follow.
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
			' The cooling balance results Q_c_b_Normal, Q_c_b_WE and Q_c_b are reset after the
			' Kuehl source groups.
			.Q_c_b_Normal = Nullnummer(0)
			.Q_c_b_WE = Nullnummer(0)
			.Q_c_b = Nullnummer(0)

			' The Heiz sink has only transmission and ventilation terms. Its Q_L and Q_S groups
			' are not part of this reset.
			.Q_sink_Heiz.Q_T.Q_T_e = Nullnummer(0)
			.Q_sink_Heiz.Q_T.Q_T_u = Nullnummer(0)
			.Q_sink_Heiz.Q_T.Q_T_z = Nullnummer(0)
			.Q_sink_Heiz.Q_T.Q_T_s = Nullnummer(0)
			.Q_sink_Heiz.Q_V.Q_V_inf = Nullnummer(0)
			.Q_sink_Heiz.Q_V.Q_V_win = Nullnummer(0)
			.Q_sink_Heiz.Q_V.Q_V_mech = Nullnummer(0)

			.Q_sink_Heiz.Q_T.Value = Nullnummer(0)
			.Q_sink_Heiz.Q_V.Value = Nullnummer(0)
			.Q_h_max = Nullnummer(0)

			' Heating and cooling times are kept separately for the Normal and WE variants.
			.Heizzeit_Normal = Nullnummer(0)
			.Heizzeit_WE = Nullnummer(0)
			.Kuehlzeit_Normal = Nullnummer(0)
			.Kuehlzeit_WE = Nullnummer(0)


			' Operating days, operating hours and the d_h_rB and t_h_rL_T values of both variants
			' are reset here.
			For i As Single = 0 To 4
				.d_h_rB_Normal = Nullnummer(0)
				.d_h_rB_WE = Nullnummer(0)
				.t_h_rL_T_Normal = Nullnummer(0)
				.t_h_rL_T_WE = Nullnummer(0)
				.Betriebstage_Normal = Nullnummer(0)
				.Betriebstage_WE = Nullnummer(0)
				.Betriebsstunden_Normal = Nullnummer(0)
				.Betriebsstunden_WE = Nullnummer(0)
			Next i
		End With
	End Sub
End Class
