' Computes the heating results for one zone and one heating system, for either the normal-use case
' or the WE case chosen by VarNutzung. Input comes from DLL_Zone and the public setting fields,
' and every stage writes into DLL_Zone_Ergebnisse. Berechnung calls the stage methods in a fixed
' order and then clears result groups that must not count. Berechnung_Heizbedarf must come first
' because it fills Q_h_b_Anteil_Normal and Q_h_b_Anteil_WE, which Berechnung tests after the
' stages have run. Berechnung_Kesselnennleistung sets the nominal output Q_N from the January peak
' load, the hot-water demand and the generator type.
Partial Public Class Class_18599_5_2018

    Public Konstante As DLL_Structure.Class_Structure.VarKonstante
    ''' <summary>
    ''' Zone input. Berechnung_Heizbedarf writes back into its monthly Q_h_b_Normal and Q_h_b_WE
    ''' values, so after a run they hold the clamped figures rather than the originals.
    ''' </summary>
    Public DLL_Zone As DLL_Structure.Class_Structure.VarZonen
    ''' <summary>
    ''' Target of every stage. Its fields are only partly overwritten, so values from an earlier run
    ''' stay where a branch assigns nothing.
    ''' </summary>
    Public DLL_Zone_Ergebnisse As DLL_Structure.Class_Structure.VarHeizungErgebnisse
    ''' <summary>
    ''' Index into the zone's Heizung, Heizung_Nr, Heizung_Anteil and Warmwasser arrays. It is a
    ''' Single, so it is converted to an integer index on each lookup.
    ''' </summary>
    Public DLL_Anlagennummer As Single = 0
    ''' <summary>
    ''' Share in percent, used only when DLL_Anteil_Variante is 1. The default of 100 gives a factor
    ''' of 1.
    ''' </summary>
    Public DLL_Anteil As Single = 100
    ''' <summary>
    ''' Chooses how the demand share is formed: 0 or 2 take the clamped demand unscaled, 1 scales it
    ''' by DLL_Anteil/100. Any other value, for example 0.5, matches no case and leaves the share
    ''' unchanged.
    ''' </summary>
    Public DLL_Anteil_Variante As Single = 1
    Public DLL_Nutzungsrandbedingung_Normal As Single
    Public DLL_Nutzungsrandbedingung_WE As Single
    Public DLL_Referenzgebaeude As Boolean = False
    Public DLL_Wohnbau As Boolean = False
    ''' <summary>
    ''' Selects the oversizing factor for Q_N: 0 gives 1.1 and 1 gives 1.5. Any other value assigns
    ''' no Q_N in the branches that depend on it.
    ''' </summary>
    Public DLL_Anlass_Berechnung As Integer = 0
    Public DLL_Ein_Zonen_Modell As Boolean = False
    Public DLL_v_i_Erzeuger_Normal As DLL_Structure.Class_Structure.VarErgebnisse
    Public DLL_v_i_Erzeuger_WE As DLL_Structure.Class_Structure.VarErgebnisse
    ''' <summary>
    ''' Annual hot-water demand that feeds the P_1 term of the nominal-output formula.
    ''' </summary>
    Public DLL_Q_w_b As Single = 0
    ''' <summary>
    ''' Declared with upper bound 4, so each of these arrays holds five entries, indexed 0 to 4.
    ''' </summary>
    Public DLL_t_w_100_Nutz(4) As DLL_Structure.Class_Structure.VarErgebnisse
    Public DLL_t_w_100_WE(4) As DLL_Structure.Class_Structure.VarErgebnisse
    Public DLL_t_w_gen_op_sng_Nutz(4) As DLL_Structure.Class_Structure.VarErgebnisse
    Public DLL_t_w_gen_op_combi_Nutz(4) As DLL_Structure.Class_Structure.VarErgebnisse
    Public DLL_t_w_gen_op_sng_WE(4) As DLL_Structure.Class_Structure.VarErgebnisse
    Public DLL_t_w_gen_op_combi_WE(4) As DLL_Structure.Class_Structure.VarErgebnisse
    Public DLL_Q_h_sol_Nutz As DLL_Structure.Class_Structure.VarErgebnisse
    Public DLL_Q_h_sol_WE As DLL_Structure.Class_Structure.VarErgebnisse
    Public DLL_Q_h_sol_aux_Nutz As DLL_Structure.Class_Structure.VarErgebnisse
    Public DLL_Q_h_sol_aux_WE As DLL_Structure.Class_Structure.VarErgebnisse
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

#Region "Programmaufruf"
    ''' <summary>
    ''' Runs all stages for one usage case, then clears results. It tests both the normal and the WE
    ''' January share regardless of Nutzung, so a call for Nutz can still reset the WE results when
    ''' their January share is 0.
    ''' </summary>
    Public Sub Berechnung(ByVal Nutzung As VarNutzung)

        With DLL_Zone_Ergebnisse
            ' The order is fixed: the demand share and Q_N are set before the later stages run.
            ' The zeroing below runs only after every stage has written its results.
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
            Call Berechnung_EE_Klassen(Nutzung)
            ' Only January is tested. Example: an input of 0.8 in January was clamped to 0 by
            ' Berechnung_Heizbedarf, so this block clears every normal-use result even if later
            ' months have demand. With DLL_Anteil_Variante 1 and DLL_Anteil 0, the share is also 0
            ' and the block fires.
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
                ' The pipe lengths are reset only on the normal-use side. The WE block below
                ' leaves them unchanged.
                .Leitungslaenge_Steigleitung = 0
                .Leitungslaenge_Strangleitung = 0
                .Leitungslaenge_Anbindeleitung = 0
            End If
            ' Same January test for the WE share, with the same consequences, except that it does
            ' not touch the pipe lengths.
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
            ' A second reset, tied to the system assignment and applied only to the case being
            ' calculated.
            Select Case Nutzung
                Case VarNutzung.Nutz
                    ' The normal-use results are cleared when the selected slot has no system
                    ' number or a share of 0. Because Or does not short-circuit, both array
                    ' lookups are always evaluated.
                    If DLL_Zone.Heizung_Nr(DLL_Anlagennummer) = 0 Or DLL_Zone.Heizung_Anteil(DLL_Anlagennummer) = 0 Then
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
                    ' For WE the share is not checked. The results are cleared when WE heating is
                    ' switched off or the slot has no system number.
                    If (DLL_Zone.Heizung_WE_eingeschaltet = False) Or (DLL_Zone.Heizung_Nr(DLL_Anlagennummer) = 0) Then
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
    End Sub
#End Region
#Region "Heizbedarfsberechnung"
    ''' <summary>
    ''' Clamps every monthly demand of the selected case to 0 when it is at most 1, including
    ''' negative values, and writes the result back into DLL_Zone. It then derives the monthly
    ''' share. Example: January 0.9 or exactly 1 becomes 0, while 1.5 stays 1.5.
    ''' </summary>
    Public Sub Berechnung_Heizbedarf(ByVal Nutzung As VarNutzung)
        Try
            With DLL_Zone_Ergebnisse
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        If DLL_Zone.Q_h_b_Normal.Januar <= 1 Then
                            DLL_Zone.Q_h_b_Normal.Januar = 0
                        End If
                        If DLL_Zone.Q_h_b_Normal.Februar <= 1 Then
                            DLL_Zone.Q_h_b_Normal.Februar = 0
                        End If
                        If DLL_Zone.Q_h_b_Normal.Maerz <= 1 Then
                            DLL_Zone.Q_h_b_Normal.Maerz = 0
                        End If
                        If DLL_Zone.Q_h_b_Normal.April <= 1 Then
                            DLL_Zone.Q_h_b_Normal.April = 0
                        End If
                        If DLL_Zone.Q_h_b_Normal.Mai <= 1 Then
                            DLL_Zone.Q_h_b_Normal.Mai = 0
                        End If
                        If DLL_Zone.Q_h_b_Normal.Juni <= 1 Then
                            DLL_Zone.Q_h_b_Normal.Juni = 0
                        End If
                        If DLL_Zone.Q_h_b_Normal.Juli <= 1 Then
                            DLL_Zone.Q_h_b_Normal.Juli = 0
                        End If
                        If DLL_Zone.Q_h_b_Normal.August <= 1 Then
                            DLL_Zone.Q_h_b_Normal.August = 0
                        End If
                        If DLL_Zone.Q_h_b_Normal.September <= 1 Then
                            DLL_Zone.Q_h_b_Normal.September = 0
                        End If
                        If DLL_Zone.Q_h_b_Normal.Oktober <= 1 Then
                            DLL_Zone.Q_h_b_Normal.Oktober = 0
                        End If
                        If DLL_Zone.Q_h_b_Normal.November <= 1 Then
                            DLL_Zone.Q_h_b_Normal.November = 0
                        End If
                        If DLL_Zone.Q_h_b_Normal.Dezember <= 1 Then
                            DLL_Zone.Q_h_b_Normal.Dezember = 0
                        End If

                        ' A Single matched against whole-number cases, so only the exact values 0,
                        ' 1 and 2 select a branch.
                        Select Case DLL_Anteil_Variante
                            Case 0, 2
                                ' Takes over the clamped monthly demand without scaling.
                                .Q_h_b_Anteil_Normal = DLL_Zone.Q_h_b_Normal
                            Case 1
                                ' Example: 5000 in January with DLL_Anteil 40 gives 5000 * 0.4 =
                                ' 2000.
                                .Q_h_b_Anteil_Normal.Januar = DLL_Zone.Q_h_b_Normal.Januar * (DLL_Anteil / 100)
                                .Q_h_b_Anteil_Normal.Februar = DLL_Zone.Q_h_b_Normal.Februar * (DLL_Anteil / 100)
                                .Q_h_b_Anteil_Normal.Maerz = DLL_Zone.Q_h_b_Normal.Maerz * (DLL_Anteil / 100)
                                .Q_h_b_Anteil_Normal.April = DLL_Zone.Q_h_b_Normal.April * (DLL_Anteil / 100)
                                .Q_h_b_Anteil_Normal.Mai = DLL_Zone.Q_h_b_Normal.Mai * (DLL_Anteil / 100)
                                .Q_h_b_Anteil_Normal.Juni = DLL_Zone.Q_h_b_Normal.Juni * (DLL_Anteil / 100)
                                .Q_h_b_Anteil_Normal.Juli = DLL_Zone.Q_h_b_Normal.Juli * (DLL_Anteil / 100)
                                .Q_h_b_Anteil_Normal.August = DLL_Zone.Q_h_b_Normal.August * (DLL_Anteil / 100)
                                .Q_h_b_Anteil_Normal.September = DLL_Zone.Q_h_b_Normal.September * (DLL_Anteil / 100)
                                .Q_h_b_Anteil_Normal.Oktober = DLL_Zone.Q_h_b_Normal.Oktober * (DLL_Anteil / 100)
                                .Q_h_b_Anteil_Normal.November = DLL_Zone.Q_h_b_Normal.November * (DLL_Anteil / 100)
                                .Q_h_b_Anteil_Normal.Dezember = DLL_Zone.Q_h_b_Normal.Dezember * (DLL_Anteil / 100)
                        End Select

                    Case VarNutzung.WE

                        If DLL_Zone.Q_h_b_WE.Januar <= 1 Then
                            DLL_Zone.Q_h_b_WE.Januar = 0
                        End If
                        If DLL_Zone.Q_h_b_WE.Februar <= 1 Then
                            DLL_Zone.Q_h_b_WE.Februar = 0
                        End If
                        If DLL_Zone.Q_h_b_WE.Maerz <= 1 Then
                            DLL_Zone.Q_h_b_WE.Maerz = 0
                        End If
                        If DLL_Zone.Q_h_b_WE.April <= 1 Then
                            DLL_Zone.Q_h_b_WE.April = 0
                        End If
                        If DLL_Zone.Q_h_b_WE.Mai <= 1 Then
                            DLL_Zone.Q_h_b_WE.Mai = 0
                        End If
                        If DLL_Zone.Q_h_b_WE.Juni <= 1 Then
                            DLL_Zone.Q_h_b_WE.Juni = 0
                        End If
                        If DLL_Zone.Q_h_b_WE.Juli <= 1 Then
                            DLL_Zone.Q_h_b_WE.Juli = 0
                        End If
                        If DLL_Zone.Q_h_b_WE.August <= 1 Then
                            DLL_Zone.Q_h_b_WE.August = 0
                        End If
                        If DLL_Zone.Q_h_b_WE.September <= 1 Then
                            DLL_Zone.Q_h_b_WE.September = 0
                        End If
                        If DLL_Zone.Q_h_b_WE.Oktober <= 1 Then
                            DLL_Zone.Q_h_b_WE.Oktober = 0
                        End If
                        If DLL_Zone.Q_h_b_WE.November <= 1 Then
                            DLL_Zone.Q_h_b_WE.November = 0
                        End If
                        If DLL_Zone.Q_h_b_WE.Dezember <= 1 Then
                            DLL_Zone.Q_h_b_WE.Dezember = 0
                        End If
                        ' Same share rule as on the normal-use side, applied to the WE demand that
                        ' was clamped just above.
                        Select Case DLL_Anteil_Variante
                            Case 0, 2
                                .Q_h_b_Anteil_WE = DLL_Zone.Q_h_b_WE
                            Case 1
                                .Q_h_b_Anteil_WE.Januar = DLL_Zone.Q_h_b_WE.Januar * (DLL_Anteil / 100)
                                .Q_h_b_Anteil_WE.Februar = DLL_Zone.Q_h_b_WE.Februar * (DLL_Anteil / 100)
                                .Q_h_b_Anteil_WE.Maerz = DLL_Zone.Q_h_b_WE.Maerz * (DLL_Anteil / 100)
                                .Q_h_b_Anteil_WE.April = DLL_Zone.Q_h_b_WE.April * (DLL_Anteil / 100)
                                .Q_h_b_Anteil_WE.Mai = DLL_Zone.Q_h_b_WE.Mai * (DLL_Anteil / 100)
                                .Q_h_b_Anteil_WE.Juni = DLL_Zone.Q_h_b_WE.Juni * (DLL_Anteil / 100)
                                .Q_h_b_Anteil_WE.Juli = DLL_Zone.Q_h_b_WE.Juli * (DLL_Anteil / 100)
                                .Q_h_b_Anteil_WE.August = DLL_Zone.Q_h_b_WE.August * (DLL_Anteil / 100)
                                .Q_h_b_Anteil_WE.September = DLL_Zone.Q_h_b_WE.September * (DLL_Anteil / 100)
                                .Q_h_b_Anteil_WE.Oktober = DLL_Zone.Q_h_b_WE.Oktober * (DLL_Anteil / 100)
                                .Q_h_b_Anteil_WE.November = DLL_Zone.Q_h_b_WE.November * (DLL_Anteil / 100)
                                .Q_h_b_Anteil_WE.Dezember = DLL_Zone.Q_h_b_WE.Dezember * (DLL_Anteil / 100)
                        End Select
                End Select
            End With
        Catch ex As Exception
            ' On any exception the message and stack trace go to a message box and the method
            ' returns normally. Months already processed keep their new values, and Berechnung
            ' continues with the next stage.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
#End Region

#Region "Kesselleistung"
    ''' <summary>
    ''' Sets Q_N, the nominal generator output, from the January peak load. When the heat generator
    ''' also supplies hot water, it may use a hot-water term instead. Example: Q_h_max.Januar 12000
    ''' gives EBF 12, and with DLL_Anlass_Berechnung 0 and a heating-only generator, Q_N = 13.2.
    ''' </summary>
    Public Sub Berechnung_Kesselnennleistung(ByVal Nutzung As VarNutzung)
        Try
            With DLL_Zone_Ergebnisse
                ' Net floor area, used only in the hot-water term P_1.
                Dim A_Summe As Single = DLL_Zone.Nettoflaeche    ' die Summe der Nettogrundfläche der zu versorgenden Gebäudeteilzone
                ' The January peak load divided by 1000 is the only load figure used. It is both
                ' the heating-only basis and P_2.
                Dim EBF As Single = DLL_Zone.Q_h_max.Januar / 1000
                Dim Q_w_b As Single = DLL_Q_w_b

                ' Generator types fall into four ranges: 1 to 49, 60 and 61, 100 to 124, and 125
                ' to 149. Any other type assigns nothing, so Q_N keeps its previous value.
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ
                    Case 1 To 49
                        ' 0 sizes for heating alone. 1 and 2 take the larger of the hot-water term
                        ' P_1 and the heating term P_2.
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).gleicher_Erzeuger_wie_Trinkwarmwasser
                            Case 0
                                Select Case DLL_Anlass_Berechnung
                                    Case 0
                                        .Q_N = 1.1 * EBF
                                    Case 1
                                        .Q_N = 1.5 * EBF
                                End Select
                            Case 1
                                Dim P_1 As Single, P_2 As Single
                                ' In case 1 the hot-water generator type at the same slot decides.
                                ' Types 13 and 14 fix P_1 at 24 instead of using the formula.
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ
                                    Case 13, 14
                                        P_1 = 24
                                    Case Else
                                        ' The power ^ is applied before the multiplication by
                                        ' 0.42. Example: Q_w_b 12.5 and area 200 give
                                        ' 12.5/365*200/0.036 ≈ 190.3, then 190.3^0.7 ≈ 39.4, so
                                        ' P_1 ≈ 16.5. With EBF 12, Q_N = 1.1 * 16.5 ≈ 18.2.
                                        P_1 = 0.42 * (Q_w_b / 365 * A_Summe / 0.036) ^ 0.7
                                End Select

                                P_2 = EBF
                                Select Case DLL_Anlass_Berechnung
                                    Case 0
                                        .Q_N = 1.1 * Math.Max(P_1, P_2)
                                    Case 1
                                        .Q_N = 1.5 * Math.Max(P_1, P_2)
                                End Select
                            Case 2
                                Dim P_1 As Single, P_2 As Single
                                ' In case 2 the heating generator's own type is tested against 13
                                ' and 14 instead of the hot-water type.
                                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ
                                    Case 13, 14
                                        P_1 = 24
                                    Case Else
                                        P_1 = 0.42 * (Q_w_b / 365 * A_Summe / 0.036) ^ 0.7
                                End Select

                                P_2 = EBF
                                Select Case DLL_Anlass_Berechnung
                                    Case 0
                                        .Q_N = 1.1 * Math.Max(P_1, P_2)
                                    Case 1
                                        .Q_N = 1.5 * Math.Max(P_1, P_2)
                                End Select
                        End Select
                    Case 60, 61
                        ' Types 60 and 61 always get a nominal output of 0.
                        .Q_N = 0
                    Case 100 To 124
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).gleicher_Erzeuger_wie_Trinkwarmwasser
                            Case 0
                                Select Case DLL_Anlass_Berechnung
                                    Case 0
                                        .Q_N = 1.1 * EBF
                                    Case 1
                                        .Q_N = 1.5 * EBF
                                End Select
                            ' In this range the combined case always uses the P_1 formula, with no
                            ' fixed value for types 13 or 14.
                            Case 1
                                Dim P_1 As Single, P_2 As Single
                                P_1 = 0.42 * (Q_w_b / 365 * A_Summe / 0.036) ^ 0.7
                                P_2 = EBF
                                Select Case DLL_Anlass_Berechnung
                                    Case 0
                                        .Q_N = 1.1 * Math.Max(P_1, P_2)
                                    Case 1
                                        .Q_N = 1.5 * Math.Max(P_1, P_2)
                                End Select
                            ' Here case 2 ignores hot water, so the result equals the heating-only
                            ' branch: EBF times the factor.
                            Case 2
                                Dim P_1 As Single
                                P_1 = EBF
                                Select Case DLL_Anlass_Berechnung
                                    Case 0
                                        .Q_N = 1.1 * (P_1)
                                    Case 1
                                        .Q_N = 1.5 * (P_1)
                                End Select
                        End Select
                    Case 125 To 149
                        ' For types 125 to 149 the heating mode decides. Modes 0 and 1 use 1.1 *
                        ' EBF even when DLL_Anlass_Berechnung is 1.
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).WP_Art_Beheizung
                            Case 0, 1
                                '"monovalenter WP-Betrieb"
                                .Q_N = 1.1 * EBF
                            ' This branch assigns nothing, so Q_N keeps whatever value
                            ' DLL_Zone_Ergebnisse held before the call.
                            Case 2
                                ' "Bivalenter parallelbetrieb"

                        End Select
                End Select
            End With
        Catch ex As Exception
            ' If an exception interrupts the method here, Q_N may keep its earlier value, and
            ' Berechnung continues with the next stage.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
#End Region

End Class
