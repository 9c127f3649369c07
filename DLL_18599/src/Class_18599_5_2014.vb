' Computes, for one heating system of a zone, the share of the monthly heat demand that it covers
' and its rated generator output, and runs a fixed chain of calculation stages whose results land
' in DLL_Zone_Ergebnisse. Callers set the public DLL_ fields first, chiefly DLL_Zone,
' DLL_Anlagennummer, DLL_Anteil, DLL_Anteil_Variante, DLL_Anlass_Berechnung and DLL_Q_w_b, and
' then call Berechnung with a VarNutzung value. Berechnung_Heizbedarf cleans the zone's monthly
' demand in place and stores the scaled share for the side named by Nutzung.
' Berechnung_Kesselnennleistung then sizes Q_N from the January peak load and, for some generator
' types, from the hot-water demand. After all stages, Berechnung resets the result fields of any
' side whose January share is zero, and resets the selected side again when no system is assigned
' or weekend heating is off.
Partial Public Class Class_18599_5_2014

    Public Konstante As DLL_Structure.Class_Structure.VarKonstante

    ''' <summary>
    ''' Input zone data. It is read by every method here, and Berechnung_Heizbedarf also writes back
    ''' into its Q_h_b_Normal and Q_h_b_WE months.
    ''' </summary>
    Public DLL_Zone As DLL_Structure.Class_Structure.VarZonen
    ''' <summary>
    ''' Output target. Each method works inside a With block on this object, so it must be set
    ''' before Berechnung is called.
    ''' </summary>
    Public DLL_Zone_Ergebnisse As DLL_Structure.Class_Structure.VarHeizungErgebnisse
    ''' <summary>
    ''' Held as Single but converted with CInt before indexing Heizung, Heizung_Nr, Heizung_Anteil
    ''' and Warmwasser. CInt rounds half to even, so 2.5 selects index 2 and 3.5 selects index 4.
    ''' </summary>
    Public DLL_Anlagennummer As Single = 0
    ''' <summary>
    ''' Percentage of the zone demand that this system covers. It is applied only when
    ''' DLL_Anteil_Variante is 1, and the default of 100 keeps the whole demand.
    ''' </summary>
    Public DLL_Anteil As Single = 100
    ''' <summary>
    ''' Compared exactly against 0, 1 and 2 in Berechnung_Heizbedarf. Any other value, such as 1.5,
    ''' leaves the stored share unchanged from before.
    ''' </summary>
    Public DLL_Anteil_Variante As Single = 1
    Public DLL_Nutzungsrandbedingung_Normal As Single
    Public DLL_Nutzungsrandbedingung_WE As Single
    Public DLL_Referenzgebaeude As Boolean = False
    Public DLL_Wohnbau As Boolean = False
    ''' <summary>
    ''' Only 0 and 1 are handled when Q_N is sized. The code's own comments mark 0 as Energieausweis
    ''' with factor 1.1 and 1 as Heizlast with factor 1.5. Any other value leaves Q_N as it was.
    ''' </summary>
    Public DLL_Anlass_Berechnung As Integer = 0
    Public DLL_Ein_Zonen_Modell As Boolean = False

    Public DLL_v_i_Erzeuger_Normal As DLL_Structure.Class_Structure.VarErgebnisse
    Public DLL_v_i_Erzeuger_WE As DLL_Structure.Class_Structure.VarErgebnisse

    ''' <summary>
    ''' Hot-water demand fed into the 0.42 * (Q_w_b / 0.036) ^ 0.7 sizing term in
    ''' Berechnung_Kesselnennleistung. A value of 0 makes that term 0.
    ''' </summary>
    Public DLL_Q_w_b As Single = 0
    ''' <summary>
    ''' Declared with upper bound 4, like the other arrays below, so each holds five elements with
    ''' indices 0 to 4.
    ''' </summary>
    Public DLL_t_w_100_Nutz(4) As DLL_Structure.Class_Structure.VarErgebnisse
    Public DLL_t_w_100_WE(4) As DLL_Structure.Class_Structure.VarErgebnisse
    Public DLL_Q_w_s_a_Nutz(4) As Single
    Public DLL_Q_w_s_a_WE(4) As Single
    Public DLL_Q_s_PO_day_TWW(4) As Single
    Public DLL_V_s_aux(4) As Single

    Public DLL_Q_w_outg_Nutz(4) As DLL_Structure.Class_Structure.VarErgebnisse
    Public DLL_Q_w_outg_WE(4) As DLL_Structure.Class_Structure.VarErgebnisse
    Public DLL_Q_w_sol_a_Nutz(4) As Single
    Public DLL_Q_w_sol_a_WE(4) As Single

    Private d_h_rB As DLL_Structure.Class_Structure.VarErgebnisse
    Private t_h_rL_T As DLL_Structure.Class_Structure.VarErgebnisse
    Private t_h_rL As DLL_Structure.Class_Structure.VarErgebnisse
    Private d_Nutz_mth As DLL_Structure.Class_Structure.VarErgebnisse
    Private t_h_mth As DLL_Structure.Class_Structure.VarErgebnisse
    Private d_h_mth As DLL_Structure.Class_Structure.VarErgebnisse
    Private d_s_mth As DLL_Structure.Class_Structure.VarErgebnisse
    Private d_Nutz As Single

    Public Sub Clear()

    End Sub

    ''' <summary>
    ''' Runs the twelve stages in the order written, with the same Nutzung passed to each. The
    ''' zero-share resets below run last, so they override whatever the stages wrote for the
    ''' affected side.
    ''' </summary>
    Public Sub Berechnung(ByVal Nutzung As VarNutzung)
        With Me.DLL_Zone_Ergebnisse
            Call Berechnung_Heizbedarf(Nutzung)
            Call Berechnung_Kesselnennleistung(Nutzung)
            Call Berechnung_Zeiten(Nutzung)
            Call Berechnung_Temperaturen_Uebergabe(Nutzung)
            Call Berechnung_Uebergabe(Nutzung)
            Call Berechnung_Temperaturen_Verteilung(Nutzung)
            Call Berechnung_Verteilung(Nutzung)
            Call Berechnung_Temperaturen_Speicher(Nutzung)
            Call Berechnung_Speicher(Nutzung)
            Call Berechnung_Temperaturen_Erzeuger(Nutzung)
            Call Berechnung_Erzeugung(Nutzung)
            Call Berechnung_Endenergie(Nutzung)
            ' Only the January share is tested. A zero there resets every Normal result and the
            ' three pipe lengths, even if later months carry demand.
            If .Q_h_b_Anteil_Normal.Januar = 0 Then
                .Q_h_ce_Normal = Nullnummer(0)
                .Q_h_ce_aux_Normal = Nullnummer(0)
                .Q_h_d_Normal = Nullnummer(0)
                .Q_h_d_l_Normal = Nullnummer(0)
                .Q_h_d_aux_Normal = Nullnummer(0)
                .Q_h_s_Normal = Nullnummer(0)
                .Q_h_s_l_Normal = Nullnummer(0)
                .Q_h_s_aux_Normal = Nullnummer(0)
                .Q_h_sol_Normal = Nullnummer(0)
                .Q_h_sol_aux_Normal = Nullnummer(0)
                .Q_h_g_Normal = Nullnummer(0)
                .Q_h_g_l_Normal = Nullnummer(0)
                .Q_h_g_aux_Normal = Nullnummer(0)
                .Q_h_f_1_Normal = Nullnummer(0)
                .Q_h_f_2_Normal = Nullnummer(0)
                .Q_h_f_BW_Normal = Nullnummer(0)
                .Q_h_f_HW_Normal = Nullnummer(0)
                .Q_h_p_Normal = Nullnummer(0)
                .Q_h_f_BW_aux_Normal = Nullnummer(0)
                .Q_h_f_HW_aux_Normal = Nullnummer(0)
                .Q_h_p_aux_Normal = Nullnummer(0)
                .Q_h_Arbeitszahl_Normal = Nullnummer(0)
                .Leitungslaenge_Steigleitung = 0
                .Leitungslaenge_Strangleitung = 0
                .Leitungslaenge_Anbindeleitung = 0
            End If
            ' Runs regardless of Nutzung. Unlike the Normal block above, it leaves the pipe
            ' lengths untouched, because those have no WE counterpart here.
            If .Q_h_b_Anteil_WE.Januar = 0 Then
                .Q_h_ce_WE = Nullnummer(0)
                .Q_h_ce_aux_WE = Nullnummer(0)
                .Q_h_d_WE = Nullnummer(0)
                .Q_h_d_l_WE = Nullnummer(0)
                .Q_h_d_aux_WE = Nullnummer(0)
                .Q_h_s_WE = Nullnummer(0)
                .Q_h_s_l_WE = Nullnummer(0)
                .Q_h_s_aux_WE = Nullnummer(0)
                .Q_h_sol_WE = Nullnummer(0)
                .Q_h_sol_aux_WE = Nullnummer(0)
                .Q_h_g_WE = Nullnummer(0)
                .Q_h_g_l_WE = Nullnummer(0)
                .Q_h_g_aux_WE = Nullnummer(0)
                .Q_h_f_1_WE = Nullnummer(0)
                .Q_h_f_2_WE = Nullnummer(0)
                .Q_h_f_BW_WE = Nullnummer(0)
                .Q_h_f_HW_WE = Nullnummer(0)
                .Q_h_p_WE = Nullnummer(0)
                .Q_h_f_BW_aux_WE = Nullnummer(0)
                .Q_h_f_HW_aux_WE = Nullnummer(0)
                .Q_h_p_aux_WE = Nullnummer(0)
                .Q_h_Arbeitszahl_WE = Nullnummer(0)
            End If
            With Me.DLL_Zone_Ergebnisse
                ' A second check for the side just computed. Because Or does not short-circuit,
                ' both array lookups are evaluated, so an out-of-range DLL_Anlagennummer raises an
                ' error even when the first test already holds.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Resets the Normal results when the zone has no heating system number at
                        ' this index, or when that system's share is zero.
                        If Me.DLL_Zone.Heizung_Nr(CInt(Me.DLL_Anlagennummer)) = 0 Or Me.DLL_Zone.Heizung_Anteil(CInt(Me.DLL_Anlagennummer)) = 0 Then
                            .Q_h_ce_Normal = Nullnummer(0)
                            .Q_h_ce_aux_Normal = Nullnummer(0)
                            .Q_h_d_Normal = Nullnummer(0)
                            .Q_h_d_l_Normal = Nullnummer(0)
                            .Q_h_d_aux_Normal = Nullnummer(0)
                            .Q_h_s_Normal = Nullnummer(0)
                            .Q_h_s_l_Normal = Nullnummer(0)
                            .Q_h_s_aux_Normal = Nullnummer(0)
                            .Q_h_sol_Normal = Nullnummer(0)
                            .Q_h_sol_aux_Normal = Nullnummer(0)
                            .Q_h_g_Normal = Nullnummer(0)
                            .Q_h_g_l_Normal = Nullnummer(0)
                            .Q_h_g_aux_Normal = Nullnummer(0)
                            .Q_h_f_1_Normal = Nullnummer(0)
                            .Q_h_f_2_Normal = Nullnummer(0)
                            .Q_h_f_BW_Normal = Nullnummer(0)
                            .Q_h_f_HW_Normal = Nullnummer(0)
                            .Q_h_p_Normal = Nullnummer(0)
                            .Q_h_f_BW_aux_Normal = Nullnummer(0)
                            .Q_h_f_HW_aux_Normal = Nullnummer(0)
                            .Q_h_p_aux_Normal = Nullnummer(0)
                            .Q_h_Arbeitszahl_Normal = Nullnummer(0)
                            .Leitungslaenge_Steigleitung = 0
                            .Leitungslaenge_Strangleitung = 0
                            .Leitungslaenge_Anbindeleitung = 0
                        End If
                    Case VarNutzung.WE
                        ' The WE side is reset when weekend heating is switched off or no system
                        ' number is assigned. Heizung_Anteil is not checked here, unlike the
                        ' Normal case.
                        If Me.DLL_Zone.Heizung_WE_eingeschaltet = False Or Me.DLL_Zone.Heizung_Nr(CInt(Me.DLL_Anlagennummer)) = 0 Then
                            .Q_h_ce_WE = Nullnummer(0)
                            .Q_h_ce_aux_WE = Nullnummer(0)
                            .Q_h_d_WE = Nullnummer(0)
                            .Q_h_d_l_WE = Nullnummer(0)
                            .Q_h_d_aux_WE = Nullnummer(0)
                            .Q_h_s_WE = Nullnummer(0)
                            .Q_h_s_l_WE = Nullnummer(0)
                            .Q_h_s_aux_WE = Nullnummer(0)
                            .Q_h_sol_WE = Nullnummer(0)
                            .Q_h_sol_aux_WE = Nullnummer(0)
                            .Q_h_g_WE = Nullnummer(0)
                            .Q_h_g_l_WE = Nullnummer(0)
                            .Q_h_g_aux_WE = Nullnummer(0)
                            .Q_h_f_1_WE = Nullnummer(0)
                            .Q_h_f_2_WE = Nullnummer(0)
                            .Q_h_f_BW_WE = Nullnummer(0)
                            .Q_h_f_HW_WE = Nullnummer(0)
                            .Q_h_p_WE = Nullnummer(0)
                            .Q_h_f_BW_aux_WE = Nullnummer(0)
                            .Q_h_f_HW_aux_WE = Nullnummer(0)
                            .Q_h_p_aux_WE = Nullnummer(0)
                            .Q_h_Arbeitszahl_WE = Nullnummer(0)
                        End If
                End Select
            End With
        End With
    End Sub

    ''' <summary>
    ''' Prepares the demand share for one side. Errors are shown in a message box and then
    ''' swallowed, so Berechnung carries on with whatever share was stored before.
    ''' </summary>
    Public Sub Berechnung_Heizbedarf(ByVal Nutzung As VarNutzung)
        Try

            With Me.DLL_Zone_Ergebnisse
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Months of 1 or less are forced to 0 in DLL_Zone itself, so later readers
                        ' of the zone see the cleaned values too. The clamp runs before scaling,
                        ' so a month of 1.5 with DLL_Anteil 50 becomes 0.75 and is kept.
                        If Me.DLL_Zone.Q_h_b_Normal.Januar <= 1 Then Me.DLL_Zone.Q_h_b_Normal.Januar = 0
                        If Me.DLL_Zone.Q_h_b_Normal.Februar <= 1 Then Me.DLL_Zone.Q_h_b_Normal.Februar = 0
                        If Me.DLL_Zone.Q_h_b_Normal.Maerz <= 1 Then Me.DLL_Zone.Q_h_b_Normal.Maerz = 0
                        If Me.DLL_Zone.Q_h_b_Normal.April <= 1 Then Me.DLL_Zone.Q_h_b_Normal.April = 0
                        If Me.DLL_Zone.Q_h_b_Normal.Mai <= 1 Then Me.DLL_Zone.Q_h_b_Normal.Mai = 0
                        If Me.DLL_Zone.Q_h_b_Normal.Juni <= 1 Then Me.DLL_Zone.Q_h_b_Normal.Juni = 0
                        If Me.DLL_Zone.Q_h_b_Normal.Juli <= 1 Then Me.DLL_Zone.Q_h_b_Normal.Juli = 0
                        If Me.DLL_Zone.Q_h_b_Normal.August <= 1 Then Me.DLL_Zone.Q_h_b_Normal.August = 0
                        If Me.DLL_Zone.Q_h_b_Normal.September <= 1 Then Me.DLL_Zone.Q_h_b_Normal.September = 0
                        If Me.DLL_Zone.Q_h_b_Normal.Oktober <= 1 Then Me.DLL_Zone.Q_h_b_Normal.Oktober = 0
                        If Me.DLL_Zone.Q_h_b_Normal.November <= 1 Then Me.DLL_Zone.Q_h_b_Normal.November = 0
                        If Me.DLL_Zone.Q_h_b_Normal.Dezember <= 1 Then Me.DLL_Zone.Q_h_b_Normal.Dezember = 0
                        ' Variants 0 and 2 take the zone demand in full. Variant 1 scales each
                        ' month by DLL_Anteil/100: for example, 5000 with DLL_Anteil 40 gives
                        ' 2000.
                        Select Case Me.DLL_Anteil_Variante
                            Case 0, 2
                                .Q_h_b_Anteil_Normal = Me.DLL_Zone.Q_h_b_Normal
                            Case 1
                                .Q_h_b_Anteil_Normal.Januar = Me.DLL_Zone.Q_h_b_Normal.Januar * (Me.DLL_Anteil / 100)
                                .Q_h_b_Anteil_Normal.Februar = Me.DLL_Zone.Q_h_b_Normal.Februar * (Me.DLL_Anteil / 100)
                                .Q_h_b_Anteil_Normal.Maerz = Me.DLL_Zone.Q_h_b_Normal.Maerz * (Me.DLL_Anteil / 100)
                                .Q_h_b_Anteil_Normal.April = Me.DLL_Zone.Q_h_b_Normal.April * (Me.DLL_Anteil / 100)
                                .Q_h_b_Anteil_Normal.Mai = Me.DLL_Zone.Q_h_b_Normal.Mai * (Me.DLL_Anteil / 100)
                                .Q_h_b_Anteil_Normal.Juni = Me.DLL_Zone.Q_h_b_Normal.Juni * (Me.DLL_Anteil / 100)
                                .Q_h_b_Anteil_Normal.Juli = Me.DLL_Zone.Q_h_b_Normal.Juli * (Me.DLL_Anteil / 100)
                                .Q_h_b_Anteil_Normal.August = Me.DLL_Zone.Q_h_b_Normal.August * (Me.DLL_Anteil / 100)
                                .Q_h_b_Anteil_Normal.September = Me.DLL_Zone.Q_h_b_Normal.September * (Me.DLL_Anteil / 100)
                                .Q_h_b_Anteil_Normal.Oktober = Me.DLL_Zone.Q_h_b_Normal.Oktober * (Me.DLL_Anteil / 100)
                                .Q_h_b_Anteil_Normal.November = Me.DLL_Zone.Q_h_b_Normal.November * (Me.DLL_Anteil / 100)
                                .Q_h_b_Anteil_Normal.Dezember = Me.DLL_Zone.Q_h_b_Normal.Dezember * (Me.DLL_Anteil / 100)
                        End Select
                    Case VarNutzung.WE
                        ' Same clamp to zero for months of 1 or less, applied to the WE demand in
                        ' the zone.
                        If Me.DLL_Zone.Q_h_b_WE.Januar <= 1 Then Me.DLL_Zone.Q_h_b_WE.Januar = 0
                        If Me.DLL_Zone.Q_h_b_WE.Februar <= 1 Then Me.DLL_Zone.Q_h_b_WE.Februar = 0
                        If Me.DLL_Zone.Q_h_b_WE.Maerz <= 1 Then Me.DLL_Zone.Q_h_b_WE.Maerz = 0
                        If Me.DLL_Zone.Q_h_b_WE.April <= 1 Then Me.DLL_Zone.Q_h_b_WE.April = 0
                        If Me.DLL_Zone.Q_h_b_WE.Mai <= 1 Then Me.DLL_Zone.Q_h_b_WE.Mai = 0
                        If Me.DLL_Zone.Q_h_b_WE.Juni <= 1 Then Me.DLL_Zone.Q_h_b_WE.Juni = 0
                        If Me.DLL_Zone.Q_h_b_WE.Juli <= 1 Then Me.DLL_Zone.Q_h_b_WE.Juli = 0
                        If Me.DLL_Zone.Q_h_b_WE.August <= 1 Then Me.DLL_Zone.Q_h_b_WE.August = 0
                        If Me.DLL_Zone.Q_h_b_WE.September <= 1 Then Me.DLL_Zone.Q_h_b_WE.September = 0
                        If Me.DLL_Zone.Q_h_b_WE.Oktober <= 1 Then Me.DLL_Zone.Q_h_b_WE.Oktober = 0
                        If Me.DLL_Zone.Q_h_b_WE.November <= 1 Then Me.DLL_Zone.Q_h_b_WE.November = 0
                        If Me.DLL_Zone.Q_h_b_WE.Dezember <= 1 Then Me.DLL_Zone.Q_h_b_WE.Dezember = 0
                        ' Same choice of variant as the Normal side, applied to Q_h_b_WE.
                        Select Case Me.DLL_Anteil_Variante
                            Case 0, 2
                                .Q_h_b_Anteil_WE = Me.DLL_Zone.Q_h_b_WE
                            Case 1
                                .Q_h_b_Anteil_WE.Januar = Me.DLL_Zone.Q_h_b_WE.Januar * (Me.DLL_Anteil / 100)
                                .Q_h_b_Anteil_WE.Februar = Me.DLL_Zone.Q_h_b_WE.Februar * (Me.DLL_Anteil / 100)
                                .Q_h_b_Anteil_WE.Maerz = Me.DLL_Zone.Q_h_b_WE.Maerz * (Me.DLL_Anteil / 100)
                                .Q_h_b_Anteil_WE.April = Me.DLL_Zone.Q_h_b_WE.April * (Me.DLL_Anteil / 100)
                                .Q_h_b_Anteil_WE.Mai = Me.DLL_Zone.Q_h_b_WE.Mai * (Me.DLL_Anteil / 100)
                                .Q_h_b_Anteil_WE.Juni = Me.DLL_Zone.Q_h_b_WE.Juni * (Me.DLL_Anteil / 100)
                                .Q_h_b_Anteil_WE.Juli = Me.DLL_Zone.Q_h_b_WE.Juli * (Me.DLL_Anteil / 100)
                                .Q_h_b_Anteil_WE.August = Me.DLL_Zone.Q_h_b_WE.August * (Me.DLL_Anteil / 100)
                                .Q_h_b_Anteil_WE.September = Me.DLL_Zone.Q_h_b_WE.September * (Me.DLL_Anteil / 100)
                                .Q_h_b_Anteil_WE.Oktober = Me.DLL_Zone.Q_h_b_WE.Oktober * (Me.DLL_Anteil / 100)
                                .Q_h_b_Anteil_WE.November = Me.DLL_Zone.Q_h_b_WE.November * (Me.DLL_Anteil / 100)
                                .Q_h_b_Anteil_WE.Dezember = Me.DLL_Zone.Q_h_b_WE.Dezember * (Me.DLL_Anteil / 100)
                        End Select
                End Select
            End With
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Sets Q_N from the generator type of the selected system. It ignores Nutzung, so both calls
    ''' from Berechnung give the same value. Types outside 1–49, 60–61, 100–124 and 125–149 leave
    ''' Q_N unchanged. Errors are shown in a message box and swallowed.
    ''' </summary>
    Public Sub Berechnung_Kesselnennleistung(ByVal Nutzung As VarNutzung)
        Try
            With Me.DLL_Zone_Ergebnisse
                ' Only the January peak is used, scaled down by 1000 before any factor is applied.
                Dim Q_h_max As Single = Me.DLL_Zone.Q_h_max.Januar / 1000
                Dim Q_w_b As Single = Me.DLL_Q_w_b
                Select Case Me.DLL_Zone.Heizung(CInt(Me.DLL_Anlagennummer)).Erzeuger_Typ
                    Case 1 To 49
                        ' Selects whether hot-water demand enters the sizing. Case 0 uses the
                        ' heating load alone, while cases 1 and 2 take the larger of the heating
                        ' and hot-water terms.
                        Select Case Me.DLL_Zone.Heizung(CInt(Me.DLL_Anlagennummer)).gleicher_Erzeuger_wie_Trinkwarmwasser
                            Case 0
                                Dim Q_h_N As Single = Q_h_max
                                Select Case Me.DLL_Anlass_Berechnung
                                    Case 0
                                        'Energieausweis
                                        .Q_N = 1.1 * Q_h_N
                                    Case 1
                                        'Heizlast
                                        .Q_N = 1.5 * Q_h_N
                                End Select
                            Case 1
                                Dim Q_w_N As Single
                                ' Here the water heater's own generator type decides whether the
                                ' fixed value 24 replaces the formula.
                                Select Case Me.DLL_Zone.Warmwasser(CInt(Me.DLL_Anlagennummer)).Erzeuger_Typ
                                    Case 13, 14
                                        'Eletroheizer
                                        Q_w_N = 24
                                    Case Else
                                        ' For example, Q_w_b = 3.6 gives (100)^0.7 ≈ 25.12 and
                                        ' 0.42 × 25.12 ≈ 10.55. With a heating load of 8, case 0
                                        ' then yields Q_N = 1.1 × 10.55 ≈ 11.6.
                                        Q_w_N = 0.42 * (Q_w_b / 0.036) ^ 0.7
                                End Select
                                Dim Q_h_N As Single = Q_h_max
                                Select Case Me.DLL_Anlass_Berechnung
                                    Case 0
                                        'Energieausweis
                                        .Q_N = 1.1 * Math.Max(Q_w_N, Q_h_N)
                                    Case 1
                                        'Heizlast
                                        .Q_N = 1.5 * Math.Max(Q_w_N, Q_h_N)
                                End Select
                            Case 2
                                Dim Q_w_N As Single
                                ' Unlike case 1, this tests the heating generator's type, not the
                                ' water heater's, for the fixed value 24.
                                Select Case Me.DLL_Zone.Heizung(CInt(Me.DLL_Anlagennummer)).Erzeuger_Typ
                                    Case 13, 14
                                        'Eletroheizer
                                        Q_w_N = 24
                                    Case Else
                                        Q_w_N = 0.42 * (Q_w_b / 0.036) ^ 0.7
                                End Select
                                Dim Q_h_N As Single = Q_h_max
                                Select Case Me.DLL_Anlass_Berechnung
                                    Case 0
                                        'Energieausweis
                                        .Q_N = 1.1 * Math.Max(Q_w_N, Q_h_N)
                                    Case 1
                                        'Heizlast
                                        .Q_N = 1.5 * Math.Max(Q_w_N, Q_h_N)
                                End Select
                        End Select
                    ' These generator types get a rated output of zero.
                    Case 60, 61
                        .Q_N = 0
                    Case 100 To 124
                        ' For this range only case 1 adds the hot-water term, and without the
                        ' fixed value of 24. Cases 0 and 2 size from the heating load alone.
                        Select Case Me.DLL_Zone.Heizung(CInt(Me.DLL_Anlagennummer)).gleicher_Erzeuger_wie_Trinkwarmwasser
                            Case 0
                                Dim Q_h_N As Single = Q_h_max
                                Select Case Me.DLL_Anlass_Berechnung
                                    Case 0
                                        'Energieausweis
                                        .Q_N = 1.1 * Q_h_N
                                    Case 1
                                        'Heizlast
                                        .Q_N = 1.5 * Q_h_N
                                End Select

                            Case 1
                                Dim Q_w_N1 As Single = 0.42 * (Q_w_b / 0.036) ^ 0.7
                                Dim Q_h_N1 As Single = Q_h_max
                                Select Case Me.DLL_Anlass_Berechnung
                                    Case 0
                                        'Energieausweis
                                        .Q_N = 1.1 * Math.Max(Q_w_N1, Q_h_N1)
                                    Case 1
                                        'Heizlast
                                        .Q_N = 1.5 * Math.Max(Q_w_N1, Q_h_N1)
                                End Select
                            Case 2
                                Dim Q_h_N As Single = Q_h_max
                                Select Case Me.DLL_Anlass_Berechnung
                                    Case 0
                                        'Energieausweis
                                        .Q_N = 1.1 * Q_h_N
                                    Case 1
                                        'Heizlast
                                        .Q_N = 1.5 * Q_h_N
                                End Select
                        End Select
                    Case 125 To 149
                        ' Art 0 or 1 gives half of 2.6 times the load after rounding to a whole
                        ' number, so the result is a multiple of 0.5. For example, a load of 10.2
                        ' gives 26.52, which rounds to 27, for Q_N 13.5. Math.Round rounds halves
                        ' to even, so 26.5 becomes 26. Other Art values leave Q_N unchanged.
                        Select Case Me.DLL_Zone.Heizung(CInt(Me.DLL_Anlagennummer)).WP_Art_Beheizung
                            Case 0, 1
                                .Q_N = Math.Round(2.6 * Q_h_max, 0) / 2
                            Case 2
                        End Select
                End Select
            End With

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

End Class
