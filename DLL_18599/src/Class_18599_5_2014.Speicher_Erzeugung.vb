' Computes the monthly heat storage loss and storage auxiliary energy for one heating system of
' the current zone. It then sums the generator output heat demand and dispatches to a
' generator-specific routine. Each method handles either the Normal or the WE case, selected by
' its VarNutzung argument, and touches only that case's fields. All three read from and write to
' the shared DLL_Zone_Ergebnisse and the system DLL_Zone.Heizung(DLL_Anlagennummer).
' Berechnung_Speicher needs to run before Berechnung_Erzeugung for the same case, because the
' first step of Berechnung_Erzeugung adds the current Q_h_s into Q_h_outg.
Option Strict Off
Option Explicit On

Imports DLL_Structure
Imports System.Math


Partial Public Class Class_18599_5_2014

    ''' <summary>
    ''' Fills Q_h_s, Q_h_s_aux and Q_h_s_l month by month for one usage case, so Normal and WE each
    ''' need their own call. When Speicher_vorhanden is False, all three series of that case are set
    ''' to zero instead.
    ''' </summary>
    Public Sub Berechnung_Speicher(Nutzung As VarNutzung)
        ' DIN V 18599-5:2011-12 8.5, S.36ff

        'Berechnungsvariablen
        Dim v_i As Class_Structure.VarErgebnisse
        ' d_i and v_i are paired monthly series, and each month's loss scales with d_i minus v_i.
        Dim d_i As Class_Structure.VarErgebnisse
        ' Storage volume derived from Q_N. It stays 0 for a Speicher_Typ other than 0 or 1, which
        ' then gives the minimum q_B_s of 0.4.
        Dim v_s_aux As Single
        Dim f_T_ce_s As Single
        Dim Lx As Integer
        Dim Stufe As Integer
        Dim q_B_s As Single
        ' Scratch series holding the operating hours of each month, used only for the auxiliary
        ' energy.
        Dim Beta_h_s As Class_Structure.VarErgebnisse
        Dim q_h_s_aux As Single

        Try
            With DLL_Zone_Ergebnisse
                If DLL_Zone.Heizung(DLL_Anlagennummer).Speicher_vorhanden = True Then
                    Dim Nettoflaeche As Single = DLL_Zone.Nettoflaeche
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            v_i = DLL_v_i_Erzeuger_Normal
                            d_i = .V_HK_m_s_Normal
                        Case VarNutzung.WE
                            v_i = DLL_v_i_Erzeuger_WE
                            d_i = .V_HK_m_s_WE
                    End Select

                    ' With Speicher_Zone = 0, Tabelle_20_unbeheizt() replaces the v_i series for
                    ' both usage cases. Q_h_s_l is later set to zero instead of copying Q_h_s.
                    If DLL_Zone.Heizung(DLL_Anlagennummer).Speicher_Zone = 0 Then
                        v_i = Tabelle_20_unbeheizt()
                    End If

                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Speicher_Typ
                        Case 0 ' Wasserspeicher - unterm Kessel
                            ' Volume is linear in .Q_N, e.g. Q_N = 20 gives 190 here and 1000 for
                            ' type 1.
                            v_s_aux = 9.5 * .Q_N
                        Case 1 ' Durchlaufspeicher
                            v_s_aux = 50 * .Q_N
                            ' Type 1 also replaces d_i with Nullnummer(85), so its loss no longer
                            ' follows the zone's V_HK_m_s series.
                            d_i = Nullnummer(85)
                    End Select

                    ' The volume is stored on the results, and V_s_sol is reset to 0 whenever
                    ' storage is present.
                    .V_s_aux = v_s_aux
                    .V_s_sol = 0

                    ' Single-store loss, e.g. v_s_aux = 400 gives 0.4 + 0.14 * 20 = 3.2.
                    If v_s_aux <= 1500 Then
                        q_B_s = 0.4 + 0.14 * (v_s_aux) ^ 0.5
                        .q_B_S = q_B_s
                    Else
                        ' This finds how many 1500-litre blocks are started: 1500 < v_s_aux <=
                        ' 3000 gives Stufe = 2, 9000 gives Stufe = 6, and so on. For example,
                        ' 4000 gives Stufe = 3, so the loss is 2 * 5.8222 + 0.4 + 0.14 * 1000 ^
                        ' 0.5 = 16.47.
                        For Lx = 1 To CInt(Ceiling(v_s_aux / 1500))
                            ' Only one Lx satisfies both conditions, so Stufe is set once. An
                            ' exact multiple such as 3000 falls into the lower block and gives
                            ' Stufe = 2, not 3.
                            If v_s_aux > CInt(Lx * 1500) Then
                                If v_s_aux <= CInt((Lx + 1) * 1500) Then Stufe = Lx + 1
                            End If
                        Next
                        ' Stufe is a fresh local for each call and always exceeds 1 here, since
                        ' v_s_aux > 1500.
                        q_B_s = 0
                        ' Each full 1500-litre block adds 5.822176684690384, which equals 0.4 +
                        ' 0.14 * 1500 ^ 0.5, the single-store loss of one 1500-litre store.
                        For Lx = 1 To Stufe - 1
                            q_B_s = q_B_s + 5.822176684690384
                        Next
                        ' The volume left above the full blocks, more than 0 and at most 1500, is
                        ' charged with the single-store formula including another 0.4. E.g. 3000.5
                        ' gives Stufe = 3 and 11.644 + 0.4 + 0.14 * 0.5 ^ 0.5 ≈ 12.14.
                        q_B_s = q_B_s + 0.4 + 0.14 * (v_s_aux - CInt((Stufe - 1) * 1500)) ^ 0.5
                        .q_B_S = q_B_s
                    End If

                    'Verteilung
                    If DLL_Zone.Heizung(DLL_Anlagennummer).Speicher_selber_Raum = True Then
                        ' Factor 1.2 when Speicher_selber_Raum is True, else 1; it scales every
                        ' monthly loss of both cases.
                        f_T_ce_s = 1.2
                    Else
                        f_T_ce_s = 1
                    End If

                    ' Auxiliary power grows with the net floor area, e.g. Nettoflaeche = 1000
                    ' gives 40 + 30 = 70 W.
                    q_h_s_aux = 40 + 0.03 * Nettoflaeche 'in W
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' Monthly loss is f_T_ce_s * (d_i - v_i) / 45 * d_s_mth * q_B_s,
                            ' clamped at 0 when v_i exceeds d_i. E.g. d_i = 55, v_i = 20, d_s_mth
                            ' = 31, q_B_s = 3.2 and f = 1 give 35 / 45 * 31 * 3.2 ≈ 77.2.
                            .Q_h_s_Normal.Januar = Max(f_T_ce_s * ((d_i.Januar - v_i.Januar) / 45) * d_s_mth.Januar * q_B_s, 0)
                            .Q_h_s_Normal.Februar = Max(f_T_ce_s * ((d_i.Februar - v_i.Februar) / 45) * d_s_mth.Februar * q_B_s, 0)
                            .Q_h_s_Normal.Maerz = Max(f_T_ce_s * ((d_i.Maerz - v_i.Maerz) / 45) * d_s_mth.Maerz * q_B_s, 0)
                            .Q_h_s_Normal.April = Max(f_T_ce_s * ((d_i.April - v_i.April) / 45) * d_s_mth.April * q_B_s, 0)
                            .Q_h_s_Normal.Mai = Max(f_T_ce_s * ((d_i.Mai - v_i.Mai) / 45) * d_s_mth.Mai * q_B_s, 0)
                            .Q_h_s_Normal.Juni = Max(f_T_ce_s * ((d_i.Juni - v_i.Juni) / 45) * d_s_mth.Juni * q_B_s, 0)
                            .Q_h_s_Normal.Juli = Max(f_T_ce_s * ((d_i.Juli - v_i.Juli) / 45) * d_s_mth.Juli * q_B_s, 0)
                            .Q_h_s_Normal.August = Max(f_T_ce_s * ((d_i.August - v_i.August) / 45) * d_s_mth.August * q_B_s, 0)
                            .Q_h_s_Normal.September = Max(f_T_ce_s * ((d_i.September - v_i.September) / 45) * d_s_mth.September * q_B_s, 0)
                            .Q_h_s_Normal.Oktober = Max(f_T_ce_s * ((d_i.Oktober - v_i.Oktober) / 45) * d_s_mth.Oktober * q_B_s, 0)
                            .Q_h_s_Normal.November = Max(f_T_ce_s * ((d_i.November - v_i.November) / 45) * d_s_mth.November * q_B_s, 0)
                            .Q_h_s_Normal.Dezember = Max(f_T_ce_s * ((d_i.Dezember - v_i.Dezember) / 45) * d_s_mth.Dezember * q_B_s, 0)

                            ' E.g. a runtime factor of 0.5 in January gives 0.5 * 24 * 31 = 372
                            ' hours.
                            Beta_h_s.Januar = .Beta_h_s_Normal.Januar * 24 * Konstante.Anzahl_Tage.Januar 'Monatsstunden aus Laufzeitfaktoren
                            Beta_h_s.Februar = .Beta_h_s_Normal.Februar * 24 * Konstante.Anzahl_Tage.Februar 'Monatsstunden aus Laufzeitfaktoren
                            Beta_h_s.Maerz = .Beta_h_s_Normal.Maerz * 24 * Konstante.Anzahl_Tage.Maerz 'Monatsstunden aus Laufzeitfaktoren
                            Beta_h_s.April = .Beta_h_s_Normal.April * 24 * Konstante.Anzahl_Tage.April 'Monatsstunden aus Laufzeitfaktoren
                            Beta_h_s.Mai = .Beta_h_s_Normal.Mai * 24 * Konstante.Anzahl_Tage.Mai 'Monatsstunden aus Laufzeitfaktoren
                            Beta_h_s.Juni = .Beta_h_s_Normal.Juni * 24 * Konstante.Anzahl_Tage.Juni 'Monatsstunden aus Laufzeitfaktoren
                            Beta_h_s.Juli = .Beta_h_s_Normal.Juli * 24 * Konstante.Anzahl_Tage.Juli 'Monatsstunden aus Laufzeitfaktoren
                            Beta_h_s.August = .Beta_h_s_Normal.August * 24 * Konstante.Anzahl_Tage.August 'Monatsstunden aus Laufzeitfaktoren
                            Beta_h_s.September = .Beta_h_s_Normal.September * 24 * Konstante.Anzahl_Tage.September 'Monatsstunden aus Laufzeitfaktoren
                            Beta_h_s.Oktober = .Beta_h_s_Normal.Oktober * 24 * Konstante.Anzahl_Tage.Oktober 'Monatsstunden aus Laufzeitfaktoren
                            Beta_h_s.November = .Beta_h_s_Normal.November * 24 * Konstante.Anzahl_Tage.November 'Monatsstunden aus Laufzeitfaktoren
                            Beta_h_s.Dezember = .Beta_h_s_Normal.Dezember * 24 * Konstante.Anzahl_Tage.Dezember 'Monatsstunden aus Laufzeitfaktoren

                            ' Watts times hours divided by 1000 gives kWh, e.g. 70 W * 372 h /
                            ' 1000 = 26.04.
                            .Q_h_s_aux_Normal.Januar = q_h_s_aux * Beta_h_s.Januar / 1000
                            .Q_h_s_aux_Normal.Februar = q_h_s_aux * Beta_h_s.Februar / 1000
                            .Q_h_s_aux_Normal.Maerz = q_h_s_aux * Beta_h_s.Maerz / 1000
                            .Q_h_s_aux_Normal.April = q_h_s_aux * Beta_h_s.April / 1000
                            .Q_h_s_aux_Normal.Mai = q_h_s_aux * Beta_h_s.Mai / 1000
                            .Q_h_s_aux_Normal.Juni = q_h_s_aux * Beta_h_s.Juni / 1000
                            .Q_h_s_aux_Normal.Juli = q_h_s_aux * Beta_h_s.Juli / 1000
                            .Q_h_s_aux_Normal.August = q_h_s_aux * Beta_h_s.August / 1000
                            .Q_h_s_aux_Normal.September = q_h_s_aux * Beta_h_s.September / 1000
                            .Q_h_s_aux_Normal.Oktober = q_h_s_aux * Beta_h_s.Oktober / 1000
                            .Q_h_s_aux_Normal.November = q_h_s_aux * Beta_h_s.November / 1000
                            .Q_h_s_aux_Normal.Dezember = q_h_s_aux * Beta_h_s.Dezember / 1000

                            ' Q_h_s_l receives the loss only for Speicher_Zone > 0. A zone number
                            ' of 0 gives zeros while Q_h_s itself still holds the loss.
                            If DLL_Zone.Heizung(DLL_Anlagennummer).Speicher_Zone > 0 Then
                                .Q_h_s_l_Normal = .Q_h_s_Normal
                            Else
                                .Q_h_s_l_Normal = Nullnummer(0)
                            End If
                        Case VarNutzung.WE
                            ' Same formulas as the Normal case, but reading the WE series (v_i,
                            ' d_i, Beta_h_s_WE) and writing only the WE fields.
                            .Q_h_s_WE.Januar = Max(f_T_ce_s * ((d_i.Januar - v_i.Januar) / 45) * d_s_mth.Januar * q_B_s, 0)
                            .Q_h_s_WE.Februar = Max(f_T_ce_s * ((d_i.Februar - v_i.Februar) / 45) * d_s_mth.Februar * q_B_s, 0)
                            .Q_h_s_WE.Maerz = Max(f_T_ce_s * ((d_i.Maerz - v_i.Maerz) / 45) * d_s_mth.Maerz * q_B_s, 0)
                            .Q_h_s_WE.April = Max(f_T_ce_s * ((d_i.April - v_i.April) / 45) * d_s_mth.April * q_B_s, 0)
                            .Q_h_s_WE.Mai = Max(f_T_ce_s * ((d_i.Mai - v_i.Mai) / 45) * d_s_mth.Mai * q_B_s, 0)
                            .Q_h_s_WE.Juni = Max(f_T_ce_s * ((d_i.Juni - v_i.Juni) / 45) * d_s_mth.Juni * q_B_s, 0)
                            .Q_h_s_WE.Juli = Max(f_T_ce_s * ((d_i.Juli - v_i.Juli) / 45) * d_s_mth.Juli * q_B_s, 0)
                            .Q_h_s_WE.August = Max(f_T_ce_s * ((d_i.August - v_i.August) / 45) * d_s_mth.August * q_B_s, 0)
                            .Q_h_s_WE.September = Max(f_T_ce_s * ((d_i.September - v_i.September) / 45) * d_s_mth.September * q_B_s, 0)
                            .Q_h_s_WE.Oktober = Max(f_T_ce_s * ((d_i.Oktober - v_i.Oktober) / 45) * d_s_mth.Oktober * q_B_s, 0)
                            .Q_h_s_WE.November = Max(f_T_ce_s * ((d_i.November - v_i.November) / 45) * d_s_mth.November * q_B_s, 0)
                            .Q_h_s_WE.Dezember = Max(f_T_ce_s * ((d_i.Dezember - v_i.Dezember) / 45) * d_s_mth.Dezember * q_B_s, 0)

                            Beta_h_s.Januar = .Beta_h_s_WE.Januar * 24 * Konstante.Anzahl_Tage.Januar 'Monatsstunden aus Laufzeitfaktoren
                            Beta_h_s.Februar = .Beta_h_s_WE.Februar * 24 * Konstante.Anzahl_Tage.Februar 'Monatsstunden aus Laufzeitfaktoren
                            Beta_h_s.Maerz = .Beta_h_s_WE.Maerz * 24 * Konstante.Anzahl_Tage.Maerz 'Monatsstunden aus Laufzeitfaktoren
                            Beta_h_s.April = .Beta_h_s_WE.April * 24 * Konstante.Anzahl_Tage.April 'Monatsstunden aus Laufzeitfaktoren
                            Beta_h_s.Mai = .Beta_h_s_WE.Mai * 24 * Konstante.Anzahl_Tage.Mai 'Monatsstunden aus Laufzeitfaktoren
                            Beta_h_s.Juni = .Beta_h_s_WE.Juni * 24 * Konstante.Anzahl_Tage.Juni 'Monatsstunden aus Laufzeitfaktoren
                            Beta_h_s.Juli = .Beta_h_s_WE.Juli * 24 * Konstante.Anzahl_Tage.Juli 'Monatsstunden aus Laufzeitfaktoren
                            Beta_h_s.August = .Beta_h_s_WE.August * 24 * Konstante.Anzahl_Tage.August 'Monatsstunden aus Laufzeitfaktoren
                            Beta_h_s.September = .Beta_h_s_WE.September * 24 * Konstante.Anzahl_Tage.September 'Monatsstunden aus Laufzeitfaktoren
                            Beta_h_s.Oktober = .Beta_h_s_WE.Oktober * 24 * Konstante.Anzahl_Tage.Oktober 'Monatsstunden aus Laufzeitfaktoren
                            Beta_h_s.November = .Beta_h_s_WE.November * 24 * Konstante.Anzahl_Tage.November 'Monatsstunden aus Laufzeitfaktoren
                            Beta_h_s.Dezember = .Beta_h_s_WE.Dezember * 24 * Konstante.Anzahl_Tage.Dezember 'Monatsstunden aus Laufzeitfaktoren

                            .Q_h_s_aux_WE.Januar = q_h_s_aux * Beta_h_s.Januar / 1000
                            .Q_h_s_aux_WE.Februar = q_h_s_aux * Beta_h_s.Februar / 1000
                            .Q_h_s_aux_WE.Maerz = q_h_s_aux * Beta_h_s.Maerz / 1000
                            .Q_h_s_aux_WE.April = q_h_s_aux * Beta_h_s.April / 1000
                            .Q_h_s_aux_WE.Mai = q_h_s_aux * Beta_h_s.Mai / 1000
                            .Q_h_s_aux_WE.Juni = q_h_s_aux * Beta_h_s.Juni / 1000
                            .Q_h_s_aux_WE.Juli = q_h_s_aux * Beta_h_s.Juli / 1000
                            .Q_h_s_aux_WE.August = q_h_s_aux * Beta_h_s.August / 1000
                            .Q_h_s_aux_WE.September = q_h_s_aux * Beta_h_s.September / 1000
                            .Q_h_s_aux_WE.Oktober = q_h_s_aux * Beta_h_s.Oktober / 1000
                            .Q_h_s_aux_WE.November = q_h_s_aux * Beta_h_s.November / 1000
                            .Q_h_s_aux_WE.Dezember = q_h_s_aux * Beta_h_s.Dezember / 1000

                            If DLL_Zone.Heizung(DLL_Anlagennummer).Speicher_Zone > 0 Then
                                .Q_h_s_l_WE = .Q_h_s_WE
                            Else
                                .Q_h_s_l_WE = Nullnummer(0)
                            End If

                    End Select
                Else
                    ' Zeroing the chosen case keeps later sums such as Q_h_outg from picking up
                    ' values left over from an earlier run.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            .Q_h_s_Normal = Nullnummer(0)
                            .Q_h_s_aux_Normal = Nullnummer(0)
                            .Q_h_s_l_Normal = Nullnummer(0)
                        Case VarNutzung.WE
                            .Q_h_s_WE = Nullnummer(0)
                            .Q_h_s_aux_WE = Nullnummer(0)
                            .Q_h_s_l_WE = Nullnummer(0)
                    End Select
                End If
            End With

        Catch ex As Exception
            ' An exception ends the calculation with a message box and is not rethrown. Month
            ' fields written before the failure keep their new values, while the rest keep their
            ' previous ones.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Adds Q_h_b_Anteil, Q_h_ce, Q_h_d and Q_h_s month by month into Q_h_outg for the chosen case,
    ''' then sets the year value with Jahressumme. Q_h_s comes from Berechnung_Speicher, so that
    ''' should have run for the same case first. There is no handler here, so exceptions go to the
    ''' caller; Berechnung_Erzeugung shows them in a message box.
    ''' </summary>
    Public Sub Berechnung_Erzeugernutzwaerme(Nutzung As VarNutzung)
        ' DIN V 18599-5:2011-12, S.47ff

        'Erzeugernutzwaermebedarf
        With DLL_Zone_Ergebnisse
            Select Case Nutzung
                Case VarNutzung.Nutz
                    .Q_h_outg_Normal.Januar = .Q_h_b_Anteil_Normal.Januar + .Q_h_ce_Normal.Januar + .Q_h_d_Normal.Januar + .Q_h_s_Normal.Januar
                    .Q_h_outg_Normal.Februar = .Q_h_b_Anteil_Normal.Februar + .Q_h_ce_Normal.Februar + .Q_h_d_Normal.Februar + .Q_h_s_Normal.Februar
                    .Q_h_outg_Normal.Maerz = .Q_h_b_Anteil_Normal.Maerz + .Q_h_ce_Normal.Maerz + .Q_h_d_Normal.Maerz + .Q_h_s_Normal.Maerz
                    .Q_h_outg_Normal.April = .Q_h_b_Anteil_Normal.April + .Q_h_ce_Normal.April + .Q_h_d_Normal.April + .Q_h_s_Normal.April
                    .Q_h_outg_Normal.Mai = .Q_h_b_Anteil_Normal.Mai + .Q_h_ce_Normal.Mai + .Q_h_d_Normal.Mai + .Q_h_s_Normal.Mai
                    .Q_h_outg_Normal.Juni = .Q_h_b_Anteil_Normal.Juni + .Q_h_ce_Normal.Juni + .Q_h_d_Normal.Juni + .Q_h_s_Normal.Juni
                    .Q_h_outg_Normal.Juli = .Q_h_b_Anteil_Normal.Juli + .Q_h_ce_Normal.Juli + .Q_h_d_Normal.Juli + .Q_h_s_Normal.Juli
                    .Q_h_outg_Normal.August = .Q_h_b_Anteil_Normal.August + .Q_h_ce_Normal.August + .Q_h_d_Normal.August + .Q_h_s_Normal.August
                    .Q_h_outg_Normal.September = .Q_h_b_Anteil_Normal.September + .Q_h_ce_Normal.September + .Q_h_d_Normal.September + .Q_h_s_Normal.September
                    .Q_h_outg_Normal.Oktober = .Q_h_b_Anteil_Normal.Oktober + .Q_h_ce_Normal.Oktober + .Q_h_d_Normal.Oktober + .Q_h_s_Normal.Oktober
                    .Q_h_outg_Normal.November = .Q_h_b_Anteil_Normal.November + .Q_h_ce_Normal.November + .Q_h_d_Normal.November + .Q_h_s_Normal.November
                    .Q_h_outg_Normal.Dezember = .Q_h_b_Anteil_Normal.Dezember + .Q_h_ce_Normal.Dezember + .Q_h_d_Normal.Dezember + .Q_h_s_Normal.Dezember
                    ' Jahressumme receives the series only after all twelve months are filled, so
                    ' this line must stay after them.
                    .Q_h_outg_Normal.Jahr = Jahressumme(.Q_h_outg_Normal)
                Case VarNutzung.WE
                    .Q_h_outg_WE.Januar = .Q_h_b_Anteil_WE.Januar + .Q_h_ce_WE.Januar + .Q_h_d_WE.Januar + .Q_h_s_WE.Januar
                    .Q_h_outg_WE.Februar = .Q_h_b_Anteil_WE.Februar + .Q_h_ce_WE.Februar + .Q_h_d_WE.Februar + .Q_h_s_WE.Februar
                    .Q_h_outg_WE.Maerz = .Q_h_b_Anteil_WE.Maerz + .Q_h_ce_WE.Maerz + .Q_h_d_WE.Maerz + .Q_h_s_WE.Maerz
                    .Q_h_outg_WE.April = .Q_h_b_Anteil_WE.April + .Q_h_ce_WE.April + .Q_h_d_WE.April + .Q_h_s_WE.April
                    .Q_h_outg_WE.Mai = .Q_h_b_Anteil_WE.Mai + .Q_h_ce_WE.Mai + .Q_h_d_WE.Mai + .Q_h_s_WE.Mai
                    .Q_h_outg_WE.Juni = .Q_h_b_Anteil_WE.Juni + .Q_h_ce_WE.Juni + .Q_h_d_WE.Juni + .Q_h_s_WE.Juni
                    .Q_h_outg_WE.Juli = .Q_h_b_Anteil_WE.Juli + .Q_h_ce_WE.Juli + .Q_h_d_WE.Juli + .Q_h_s_WE.Juli
                    .Q_h_outg_WE.August = .Q_h_b_Anteil_WE.August + .Q_h_ce_WE.August + .Q_h_d_WE.August + .Q_h_s_WE.August
                    .Q_h_outg_WE.September = .Q_h_b_Anteil_WE.September + .Q_h_ce_WE.September + .Q_h_d_WE.September + .Q_h_s_WE.September
                    .Q_h_outg_WE.Oktober = .Q_h_b_Anteil_WE.Oktober + .Q_h_ce_WE.Oktober + .Q_h_d_WE.Oktober + .Q_h_s_WE.Oktober
                    .Q_h_outg_WE.November = .Q_h_b_Anteil_WE.November + .Q_h_ce_WE.November + .Q_h_d_WE.November + .Q_h_s_WE.November
                    .Q_h_outg_WE.Dezember = .Q_h_b_Anteil_WE.Dezember + .Q_h_ce_WE.Dezember + .Q_h_d_WE.Dezember + .Q_h_s_WE.Dezember
                    .Q_h_outg_WE.Jahr = Jahressumme(.Q_h_outg_WE)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Entry point of the generator step. It sums the output heat demand, runs the solar part, and
    ''' then calls at most one generator routine, chosen by Erzeuger_Typ of the current system.
    ''' </summary>
    Public Sub Berechnung_Erzeugung(Nutzung As VarNutzung)
        Try
            With DLL_Zone_Ergebnisse
                ' Q_h_outg for this case is filled before the solar and generator routines are
                ' called.
                Berechnung_Erzeugernutzwaerme(Nutzung)
                Berechnung_Heizung_Solar(Nutzung)
                ' Erzeuger_Typ is a Single, so a non-integral value such as 49.5 matches no Case
                ' and runs no generator routine.
                Dim Erzeuger_Typ As Single = DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ
                ' Select Case True runs the first Case whose condition is True. The ranges do not
                ' overlap, so their order does not change the result. Types 0, 60, 61, 65 to 74,
                ' 86 to 99 and 150 and above run nothing.
                Select Case True
                    Case Erzeuger_Typ >= 1 And Erzeuger_Typ <= 49
                        Berechnung_Heizung_Brennstoffgespeiste_Systeme(Nutzung)
                    Case Erzeuger_Typ >= 50 And Erzeuger_Typ <= 59
                        Berechnung_Heizung_Dezentral_Systeme(Nutzung)
                    Case Erzeuger_Typ = 62 Or Erzeuger_Typ = 63 Or Erzeuger_Typ = 64
                        Berechnung_Heizung_Elektro(Nutzung)
                    Case Erzeuger_Typ >= 75 And Erzeuger_Typ <= 84
                        Berechnung_Heizung_Hallenheizung(Nutzung)
                    Case Erzeuger_Typ = 85
                        Berechnung_Heizung_Hellstrahler(Nutzung)
                    Case Erzeuger_Typ >= 100 And Erzeuger_Typ <= 124
                        Berechnung_Heizung_Fernwaerme(Nutzung)
                    Case Erzeuger_Typ >= 125 And Erzeuger_Typ <= 149
                        Berechnung_Heizung_Waermepumpe(Nutzung)
                End Select
            End With
        Catch ex As Exception
            ' Exceptions from the called routines that reach this handler, including any from
            ' Berechnung_Erzeugernutzwaerme, are only shown and then discarded.
            MsgBox(ex.Message & "/" & ex.StackTrace)
        End Try
    End Sub

End Class
