' Part of a calculation class that, for one zone and the heating plant picked by
' DLL_Anlagennummer, turns the zone's monthly heat demand into this plant's share, sizes the
' generator's nominal output Q_N, and zeroes results that do not apply. Callers fill the public
' fields first, chiefly DLL_Zone, DLL_Zone_Ergebnisse, DLL_Anteil, DLL_Anteil_Variante,
' DLL_Anlass_Berechnung and DLL_Q_w_b. They then call Berechnung once per usage kind, Nutz or WE.
' Berechnung drives a fixed chain of steps that write into DLL_Zone_Ergebnisse, and the demand
' step also overwrites small monthly values in DLL_Zone itself. Berechnung_Heizbedarf and
' Berechnung_Kesselnennleistung catch their own exceptions and show them in a message box, so the
' chain keeps going after a failure.
#Region "Option & Imports"
Option Explicit On
#End Region

Partial Public Class Class_18599_5_2025
#Region "Variablen"
    Public Konstante As DLL_Structure.Class_Structure.VarKonstante
    Public DLL_Gesetz As Integer

    ''' <summary>
    ''' Input data of the zone. Its Heizung, Warmwasser, Heizung_Nr and Heizung_Anteil arrays are
    ''' indexed by DLL_Anlagennummer, and Berechnung_Heizbedarf writes zeros back into its monthly
    ''' demand values.
    ''' </summary>
    Public DLL_Zone As DLL_Structure.Class_Structure.VarZonen
    ''' <summary>
    ''' Result record that the steps write into. Berechnung reads Q_h_b_Anteil_Normal and
    ''' Q_h_b_Anteil_WE from it to decide whether the results get zeroed.
    ''' </summary>
    Public DLL_Zone_Ergebnisse As DLL_Structure.Class_Structure.VarHeizungErgebnisse

    ''' <summary>
    ''' Index of the plant within the zone's per-plant arrays. Being a Single, it is converted to an
    ''' integer index when used, so the default 0 reads the first element.
    ''' </summary>
    Public DLL_Anlagennummer As Single = 0
    ''' <summary>
    ''' Percentage of the zone demand carried by this plant. It is used only when
    ''' DLL_Anteil_Variante is 1, where it is divided by 100: the default 100 gives a factor of 1,
    ''' and 40 gives 0.4.
    ''' </summary>
    Public DLL_Anteil As Single = 100
    ''' <summary>
    ''' Selects how demand is split. 1 scales each month by DLL_Anteil, 0 and 2 copy the zone demand
    ''' unchanged, and any other value leaves the stored share as it was.
    ''' </summary>
    Public DLL_Anteil_Variante As Single = 1
    Public DLL_Nutzungsrandbedingung_Normal As Single
    Public DLL_Nutzungsrandbedingung_WE As Single
    Public DLL_Referenzgebaeude As Boolean = False
    Public DLL_Referenzgebaeude_Primaerenergiefaktor As Single
    Public DLL_Wohnbau As Boolean = False
    ''' <summary>
    ''' Chooses the sizing factor in Berechnung_Kesselnennleistung: 0 gives 1.1 and 1 gives 1.5
    ''' times the governing load, and other values leave Q_N unchanged.
    ''' </summary>
    Public DLL_Anlass_Berechnung As Integer = 0
    Public DLL_Ein_Zonen_Modell As Boolean = False

    Public DLL_v_i_Erzeuger_Normal As DLL_Structure.Class_Structure.VarErgebnisse
    Public DLL_v_i_Erzeuger_WE As DLL_Structure.Class_Structure.VarErgebnisse
    Public DLL_theta_e_min As Single

    'Hilfsgrößen
    Public DLL_Q_w_b As Single = 0
    ''' <summary>
    ''' Arrays declared with upper bound 4 hold five entries, indices 0 to 4.
    ''' </summary>
    Public DLL_t_w_100_Nutz(4) As DLL_Structure.Class_Structure.VarErgebnisse
    Public DLL_t_w_100_WE(4) As DLL_Structure.Class_Structure.VarErgebnisse
    Public DLL_Q_w_outg_max_Nutz As Single
    Public DLL_Q_w_outg_max_WE As Single
    Public DLL_t_w_gen_op_sng_Nutz(4) As DLL_Structure.Class_Structure.VarErgebnisse
    Public DLL_t_w_gen_op_combi_Nutz(4) As DLL_Structure.Class_Structure.VarErgebnisse
    Public DLL_t_w_gen_op_sng_WE(4) As DLL_Structure.Class_Structure.VarErgebnisse
    Public DLL_t_w_gen_op_combi_WE(4) As DLL_Structure.Class_Structure.VarErgebnisse

    Public DLL_Q_h_sol_Nutz As DLL_Structure.Class_Structure.VarErgebnisse ' thermischer Solaranteil
    Public DLL_Q_h_sol_WE As DLL_Structure.Class_Structure.VarErgebnisse ' thermischer Solaranteil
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
#End Region

#Region "Allgemeine Subs & Functions"
    Public Sub Clear()
    End Sub

    ''' <summary>
    ''' Runs the steps for one usage kind in a fixed order and then zeroes results. The zeroing has
    ''' to come last: it tests Q_h_b_Anteil_*.Januar, which Berechnung_Heizbedarf writes, and it
    ''' overwrites whatever the later steps stored. Every step gets the same Nutzung, so one call
    ''' fills only one half of the results, and the other half keeps what earlier calls left.
    ''' </summary>
    Public Sub Berechnung(Nutzung As VarNutzung)

        With DLL_Zone_Ergebnisse
            Berechnung_Heizbedarf(Nutzung)
            Berechnung_Kesselnennleistung(Nutzung)
            Berechnung_Zeiten(Nutzung)

            Berechnung_Temperaturen_Uebergabe(Nutzung)
            Berechnung_Uebergabe(Nutzung)

            Berechnung_Temperaturen_Verteilung(Nutzung)
            Berechnung_Verteilung(Nutzung)

            Berechnung_Temperaturen_Speicher(Nutzung)
            Berechnung_Speicher(Nutzung)

            Berechnung_Temperaturen_Erzeuger(Nutzung)
            Berechnung_Erzeugung(Nutzung)

            Berechnung_Endenergie(Nutzung)

            Berechnung_EE_Klassen(Nutzung)

            ' Only January is tested. A January share of 0 clears every Normal result and the
            ' three pipe lengths, even if other months have demand. This includes a demand at or
            ' below 1 that Berechnung_Heizbedarf clipped to 0.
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

            ' Runs whatever Nutzung is, so a Nutz call tests the WE share left by an earlier call
            ' or still at its initial value. Unlike the Normal block, the pipe lengths are not
            ' reset here.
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

            ' Second reason to zero: the plant is not assigned. For Nutz that means plant number 0
            ' or share 0. For WE it means heating switched off for WE or plant number 0.
            Select Case Nutzung
                Case VarNutzung.Nutz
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
                    ' The WE case does not look at Heizung_Anteil, so a plant with share 0 keeps
                    ' its WE results at this point.
                    If DLL_Zone.Heizung_WE_eingeschaltet = False Or DLL_Zone.Heizung_Nr(DLL_Anlagennummer) = 0 Then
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

#Region "Teil Calc"
    ''' <summary>
    ''' Derives this plant's monthly demand share. Zone demands at or below 1 are first set to 0
    ''' inside DLL_Zone itself, so later readers of DLL_Zone see the clipped values. For variant 1,
    ''' each month is then multiplied by DLL_Anteil / 100. Example: January 2500 with DLL_Anteil 40
    ''' gives 1000, while 0.8 becomes 0 before scaling.
    ''' </summary>
    Public Sub Berechnung_Heizbedarf(Nutzung As VarNutzung)
        Try

            With DLL_Zone_Ergebnisse

                Select Case Nutzung
                    Case VarNutzung.Nutz

                        ' The threshold is inclusive: exactly 1 also becomes 0, and negative
                        ' values become 0 as well.
                        If DLL_Zone.Q_h_b_Normal.Januar <= 1 Then DLL_Zone.Q_h_b_Normal.Januar = 0
                        If DLL_Zone.Q_h_b_Normal.Februar <= 1 Then DLL_Zone.Q_h_b_Normal.Februar = 0
                        If DLL_Zone.Q_h_b_Normal.Maerz <= 1 Then DLL_Zone.Q_h_b_Normal.Maerz = 0
                        If DLL_Zone.Q_h_b_Normal.April <= 1 Then DLL_Zone.Q_h_b_Normal.April = 0
                        If DLL_Zone.Q_h_b_Normal.Mai <= 1 Then DLL_Zone.Q_h_b_Normal.Mai = 0
                        If DLL_Zone.Q_h_b_Normal.Juni <= 1 Then DLL_Zone.Q_h_b_Normal.Juni = 0
                        If DLL_Zone.Q_h_b_Normal.Juli <= 1 Then DLL_Zone.Q_h_b_Normal.Juli = 0
                        If DLL_Zone.Q_h_b_Normal.August <= 1 Then DLL_Zone.Q_h_b_Normal.August = 0
                        If DLL_Zone.Q_h_b_Normal.September <= 1 Then DLL_Zone.Q_h_b_Normal.September = 0
                        If DLL_Zone.Q_h_b_Normal.Oktober <= 1 Then DLL_Zone.Q_h_b_Normal.Oktober = 0
                        If DLL_Zone.Q_h_b_Normal.November <= 1 Then DLL_Zone.Q_h_b_Normal.November = 0
                        If DLL_Zone.Q_h_b_Normal.Dezember <= 1 Then DLL_Zone.Q_h_b_Normal.Dezember = 0

                        ' DLL_Anteil_Variante is a Single, so only the exact values 0, 1 and 2
                        ' match a case.
                        Select Case DLL_Anteil_Variante

                            Case 0, 2

                                ' Variants 0 and 2 take the whole zone demand, whatever DLL_Anteil
                                ' holds.
                                .Q_h_b_Anteil_Normal = DLL_Zone.Q_h_b_Normal

                            Case 1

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
                        ' Same clipping and scaling as the Normal branch, applied to the WE demand
                        ' and stored in Q_h_b_Anteil_WE.
                        If DLL_Zone.Q_h_b_WE.Januar <= 1 Then DLL_Zone.Q_h_b_WE.Januar = 0
                        If DLL_Zone.Q_h_b_WE.Februar <= 1 Then DLL_Zone.Q_h_b_WE.Februar = 0
                        If DLL_Zone.Q_h_b_WE.Maerz <= 1 Then DLL_Zone.Q_h_b_WE.Maerz = 0
                        If DLL_Zone.Q_h_b_WE.April <= 1 Then DLL_Zone.Q_h_b_WE.April = 0
                        If DLL_Zone.Q_h_b_WE.Mai <= 1 Then DLL_Zone.Q_h_b_WE.Mai = 0
                        If DLL_Zone.Q_h_b_WE.Juni <= 1 Then DLL_Zone.Q_h_b_WE.Juni = 0
                        If DLL_Zone.Q_h_b_WE.Juli <= 1 Then DLL_Zone.Q_h_b_WE.Juli = 0
                        If DLL_Zone.Q_h_b_WE.August <= 1 Then DLL_Zone.Q_h_b_WE.August = 0
                        If DLL_Zone.Q_h_b_WE.September <= 1 Then DLL_Zone.Q_h_b_WE.September = 0
                        If DLL_Zone.Q_h_b_WE.Oktober <= 1 Then DLL_Zone.Q_h_b_WE.Oktober = 0
                        If DLL_Zone.Q_h_b_WE.November <= 1 Then DLL_Zone.Q_h_b_WE.November = 0
                        If DLL_Zone.Q_h_b_WE.Dezember <= 1 Then DLL_Zone.Q_h_b_WE.Dezember = 0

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
            ' The error is shown to the user and swallowed. Berechnung then carries on with the
            ' next step, using whatever values were already set.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Sizes the nominal generator output Q_N from the zone's January peak load. When the generator
    ''' also serves hot water, it takes the larger of that peak and a hot water nominal load.
    ''' Example: Q_h_max.Januar 12000 gives 12. With DLL_Q_w_b 12.5 and area 100, Q_w_nenn = 0.42 *
    ''' (12.5 / 365 * 100 / 0.036) ^ 0.7 ≈ 10.2. Max is then 12, so Q_N is 13.2 for
    ''' DLL_Anlass_Berechnung 0, or 18 for 1.
    ''' </summary>
    Public Sub Berechnung_Kesselnennleistung(Nutzung As VarNutzung)
        Try
            With DLL_Zone_Ergebnisse
                Dim Zone_A As Single = DLL_Zone.Nettoflaeche
                ' Dividing by 1000 puts the peak on the same scale as Q_w_nenn, which the code
                ' gives in kW.
                Dim Zone_Q_h_max As Single = DLL_Zone.Q_h_max.Januar / 1000
                Dim Q_W_b As Single = DLL_Q_w_b
                ' The generator type code is read into a Single and tested by ranges. Codes
                ' outside 1–49, 60–61, 100–124 and 125–149 leave Q_N as it was.
                Dim Quelle_Heizung As Single = DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ

                If Quelle_Heizung >= 1 AndAlso Quelle_Heizung <= 49 Then  'Kessel + Fernwärme
                    ' 0 sizes on heating alone, while 1 and 2 include a hot water load. Any other
                    ' value leaves Q_N unchanged.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).gleicher_Erzeuger_wie_Trinkwarmwasser
                        Case 0
                            Select Case DLL_Anlass_Berechnung
                                Case 0
                                    .Q_N = 1.1 * Zone_Q_h_max
                                Case 1
                                    .Q_N = 1.5 * Zone_Q_h_max
                            End Select

                        Case 1
                            Dim Quelle_Trinkwarmwasser As Single = DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ
                            Dim Q_w_nenn As Single
                            ' Types 13 and 14 use the fixed 24 instead of the area-based formula.
                            ' That 24 wins in Math.Max whenever the heating peak is below 24.
                            If Quelle_Trinkwarmwasser = 13 OrElse Quelle_Trinkwarmwasser = 14 Then
                                Q_w_nenn = 24  'kW
                            Else
                                ' Grows with daily hot water demand times area, damped by the
                                ' exponent 0.7: doubling the bracketed base raises Q_w_nenn by
                                ' about 62 percent, since 2 ^ 0.7 ≈ 1.62.
                                Q_w_nenn = 0.42 * (Q_W_b / 365 * Zone_A / 0.036) ^ 0.7
                            End If
                            Select Case DLL_Anlass_Berechnung
                                Case 0
                                    .Q_N = 1.1 * Math.Max(Q_w_nenn, Zone_Q_h_max)
                                Case 1
                                    .Q_N = 1.5 * Math.Max(Q_w_nenn, Zone_Q_h_max)
                            End Select

                        Case 2
                            ' In this case the type tested against 13 and 14 is read from the
                            ' heating entry, not from the Warmwasser entry as in case 1.
                            Dim Quelle_Trinkwarmwasser As Single = DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ
                            Dim Q_w_nenn As Single
                            If Quelle_Trinkwarmwasser = 13 OrElse Quelle_Trinkwarmwasser = 14 Then
                                Q_w_nenn = 24  'kW 
                            Else
                                Q_w_nenn = 0.42 * (Q_W_b / 365 * Zone_A / 0.036) ^ 0.7

                            End If
                            Select Case DLL_Anlass_Berechnung
                                Case 0
                                    .Q_N = 1.1 * Math.Max(Q_w_nenn, Zone_Q_h_max)
                                Case 1
                                    .Q_N = 1.5 * Math.Max(Q_w_nenn, Zone_Q_h_max)
                            End Select
                    End Select

                ElseIf Quelle_Heizung = 60 OrElse Quelle_Heizung = 61 Then  ' Strom direkt
                    ' Q_N is set to 0 for these two types, so no sizing factor applies.
                    .Q_N = 0

                ElseIf Quelle_Heizung >= 100 AndAlso Quelle_Heizung <= 124 Then
                    ' For types 100–124, only value 1 adds the hot water load, and it has no
                    ' fixed-24 option. Values 0 and 2 size on heating alone.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).gleicher_Erzeuger_wie_Trinkwarmwasser
                        Case 0
                            Select Case DLL_Anlass_Berechnung
                                Case 0
                                    .Q_N = 1.1 * Zone_Q_h_max
                                Case 1
                                    .Q_N = 1.5 * Zone_Q_h_max
                            End Select

                        Case 1
                            Dim Q_w_nenn As Single = 0.42 * (Q_W_b / 365 * Zone_A / 0.036) ^ 0.7
                            Select Case DLL_Anlass_Berechnung
                                Case 0
                                    .Q_N = 1.1 * Math.Max(Q_w_nenn, Zone_Q_h_max)
                                Case 1
                                    .Q_N = 1.5 * Math.Max(Q_w_nenn, Zone_Q_h_max)
                            End Select

                        Case 2
                            Select Case DLL_Anlass_Berechnung
                                Case 0
                                    .Q_N = 1.1 * Zone_Q_h_max
                                Case 1
                                    .Q_N = 1.5 * Zone_Q_h_max
                            End Select


                    End Select

                ElseIf Quelle_Heizung >= 125 AndAlso Quelle_Heizung <= 149 Then
                    ' Types 125–149 branch on WP_Art_Beheizung. Only 0 and 1 set Q_N, and they use
                    ' the heating peak alone.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).WP_Art_Beheizung
                        Case 0, 1
                            Select Case DLL_Anlass_Berechnung
                                Case 0
                                    .Q_N = 1.1 * Zone_Q_h_max
                                Case 1
                                    .Q_N = 1.5 * Zone_Q_h_max
                            End Select

                        Case 2

                    End Select

                End If
            End With
        Catch ex As Exception
            ' As in Berechnung_Heizbedarf, a failure is only reported, and Q_N keeps its previous
            ' value.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub
#End Region

End Class
