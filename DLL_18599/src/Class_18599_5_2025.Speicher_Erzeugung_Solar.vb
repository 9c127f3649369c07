' Computes, month by month and separately for the Nutz and WE usage cases, the heat loss and
' auxiliary energy of a heat storage, the generator output before any solar credit, and the solar
' credit itself, then passes control to a generator routine chosen by type. Berechnung_Erzeugung
' drives the sequence: it sums the component losses, including the storage loss Q_h_s, then caps
' the solar yield at that sum, then dispatches. Berechnung_Speicher therefore has to run before
' Berechnung_Erzeugung for the same Nutzung, because the sum reads the Q_h_s fields it writes.
' Every routine reads DLL_Zone.Heizung(DLL_Anlagennummer) and writes into the shared
' DLL_Zone_Ergebnisse. Nutz touches only the _Normal fields and WE only the _WE fields.
Imports DLL_Structure.Class_Structure
Imports System.Math

Partial Public Class Class_18599_5_2025


#Region "Berechnungen - Eigenständiger Speicher"
#Region "Speicher - neue Anlage"

#Region "Berechne: Wärmequellen-Speicher"
    ''' <summary>
    ''' Fills Q_h_s, Q_h_s_aux and Q_h_s_l for the given usage case, plus the fields V_s_aux,
    ''' V_s_sol and q_B_s. The storage volume comes from .Q_N and the storage type. A loss factor
    ''' f_vb_s is derived from that volume. Each month's loss is then scaled by the gap between
    ''' v_i_Erzeuger and the solar series Q_h_sol_Nutz. Only the twelve monthly fields are written;
    ''' the Jahr fields of these series are not set here.
    ''' </summary>
    Sub Berechnung_Speicher(Nutzung As VarNutzung) 'Kennzeichnung_Speicher
        Try
            ' All the dotted members below, such as .Q_N, .Beta_h_s_Normal and .Q_h_s_WE, are read
            ' from or written to the zone result object shared with the other routines in this
            ' class.
            With DLL_Zone_Ergebnisse
                ' Without a storage, the Else branch at the end zeroes the three storage series
                ' for this usage case. Later sums then add nothing for the storage.
                If DLL_Zone.Heizung(DLL_Anlagennummer).Speicher_vorhanden = True Then
                    'Zonenbesonderheiten
                    Dim A_N As Single = DLL_Zone.Nettoflaeche

                    'vgl. DIN V 18599-5:2018-09, 6.5.2.3
                    'Ergebnisse
                    Dim Q_h_sol_Nutz As DLL_Structure.Class_Structure.VarErgebnisse
                    Dim v_i_Erzeuger As DLL_Structure.Class_Structure.VarErgebnisse

                    ' Picks the input pair for the usage case. Any Nutzung value other than Nutz
                    ' or WE leaves both structures at their default values.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            Q_h_sol_Nutz = DLL_v_i_Erzeuger_Normal
                            v_i_Erzeuger = .V_HK_m_s_Normal
                        Case VarNutzung.WE
                            Q_h_sol_Nutz = DLL_v_i_Erzeuger_WE
                            v_i_Erzeuger = .V_HK_m_s_WE
                    End Select

                    ' With Speicher_Zone = 0, the solar series comes from Tabelle_20_unbeheizt()
                    ' and not from the usage-specific input. The same value 0 also zeroes Q_h_s_l
                    ' further down.
                    If DLL_Zone.Heizung(DLL_Anlagennummer).Speicher_Zone = 0 Then Q_h_sol_Nutz = Tabelle_20_unbeheizt() 'Berechnen wir den Speicher in einem unbeheizten Bereich, dann wird die Solarthermieanlage am Nutzer vorbei geführt

                    'Berechne f_vb_s Aufwandszahl
                    Dim V_s_aux As Single
                    ' The volume scales linearly with .Q_N, by 9.5 for type 0 and 50 for type 1.
                    ' Type 1 also replaces v_i_Erzeuger with Nullnummer(85). Any other type leaves
                    ' V_s_aux at 0, which gives f_vb_s = 0.4 below.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Speicher_Typ
                        Case 0
                            V_s_aux = 9.5 * .Q_N
                        Case 1
                            V_s_aux = 50 * .Q_N
                            v_i_Erzeuger = Nullnummer(85)
                    End Select
                    ' The computed volume is stored on the results, and the solar volume V_s_sol
                    ' is always reset to 0 here.
                    .V_s_aux = V_s_aux
                    .V_s_sol = 0

                    Dim f_vb_s As Single, q_b_s As Integer
                    ' Single storage up to and including 1500 l. Example: V_s_aux = 950 gives
                    ' sqrt(950) ≈ 30.82, 0.14 × 30.82 ≈ 4.315, so f_vb_s ≈ 4.715. The result is
                    ' written to the field .q_B_s, while the local Integer q_b_s is used only in
                    ' the Else branch.
                    If V_s_aux <= 1500 Then
                        f_vb_s = 0.4 + 0.14 * Pow(V_s_aux, 0.5)
                        .q_B_s = f_vb_s
                    Else 'V_s_aux > 1500
                        ' Larger volumes count as several storages. q_b_s becomes the unit count,
                        ' one per started 1500 l band. The upper edge of each
                        ' band is inclusive, so 3000 l gives 2 units.
                        Dim S As Integer
                        ' For V_s_aux = 2000, the loop runs S = 1 to 2. S = 1 matches because 1500
                        ' < 2000 ≤ 3000, so q_b_s = 2. S = 2 fails its first test. For 3000, S = 1
                        ' matches because 3000 ≤ 3000, while S = 2 fails 3000 > 3000, so q_b_s = 2
                        ' again.
                        For S = 1 To CInt(Ceiling(V_s_aux / 1500))
                            If V_s_aux > (S * 1500) Then
                                If V_s_aux <= ((S + 1) * 1500) Then
                                    q_b_s = S + 1
                                End If
                            End If
                        Next
                        ' Each full 1500 l unit adds 5.822176684690384. This equals 0.4 + 0.14 ×
                        ' sqrt(1500), so the sum joins the single-storage formula without a jump
                        ' at 1500 l.
                        f_vb_s = 0
                        For S = 1 To q_b_s - 1
                            f_vb_s = f_vb_s + 5.822176684690384 'je volle 1500 Liter ein eigener Speicher
                        Next
                        ' The remaining volume goes through the small-storage formula. For 2000 l:
                        ' 5.822 + 0.4 + 0.14 × sqrt(500) ≈ 5.822 + 3.530 = 9.352. For 3000 l the
                        ' remainder is a full 1500 l, giving 2 × 5.822 ≈ 11.644.
                        f_vb_s = f_vb_s + (0.4 + 0.14 * Pow(V_s_aux - ((q_b_s - 1) * 1500), 0.5)) 'Restvolumen als kleinerer Speicher
                        .q_B_s = f_vb_s
                    End If


                    '6.5.2.8 Monatliche Wärmeverluste des Speichers
                    'Temperaturerhöhung
                    Dim f_K As Single
                    ' f_K multiplies every monthly loss, so the Speicher_selber_Raum flag raises
                    ' the storage loss by 20 %.
                    If DLL_Zone.Heizung(DLL_Anlagennummer).Speicher_selber_Raum = True Then
                        f_K = 1.2
                    Else
                        f_K = 1
                    End If

                    ' The daily auxiliary value grows with the zone's net area. Example: A_N =
                    ' 1000 gives 40 + 30 = 70.
                    Dim Q_h_s_aux_sd As Single = 40 + 0.03 * A_N

                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' Monthly loss = f_K × ((v_i − Q_h_sol) / 45) × d_s_mth × f_vb_s,
                            ' clamped at 0 so that solar above v_i gives no negative loss.
                            ' Example: f_K = 1, v_i = 60, Q_h_sol = 15, d_s_mth = 31 and f_vb_s =
                            ' 4.715 give 1 × 1 × 31 × 4.715 ≈ 146.2.
                            .Q_h_s_Normal.Januar = System.Math.Max(f_K * ((v_i_Erzeuger.Januar - Q_h_sol_Nutz.Januar) / 45) * d_s_mth.Januar * f_vb_s, 0) '5.2.8 Monatliche Wärmeverluste des Speichers (1)
                            .Q_h_s_Normal.Februar = System.Math.Max(f_K * ((v_i_Erzeuger.Februar - Q_h_sol_Nutz.Februar) / 45) * d_s_mth.Februar * f_vb_s, 0) '5.2.8 Monatliche Wärmeverluste des Speichers (1)
                            .Q_h_s_Normal.Maerz = System.Math.Max(f_K * ((v_i_Erzeuger.Maerz - Q_h_sol_Nutz.Maerz) / 45) * d_s_mth.Maerz * f_vb_s, 0) '5.2.8 Monatliche Wärmeverluste des Speichers (1)
                            .Q_h_s_Normal.April = System.Math.Max(f_K * ((v_i_Erzeuger.April - Q_h_sol_Nutz.April) / 45) * d_s_mth.April * f_vb_s, 0) '5.2.8 Monatliche Wärmeverluste des Speichers (1)
                            .Q_h_s_Normal.Mai = System.Math.Max(f_K * ((v_i_Erzeuger.Mai - Q_h_sol_Nutz.Mai) / 45) * d_s_mth.Mai * f_vb_s, 0) '5.2.8 Monatliche Wärmeverluste des Speichers (1)
                            .Q_h_s_Normal.Juni = System.Math.Max(f_K * ((v_i_Erzeuger.Juni - Q_h_sol_Nutz.Juni) / 45) * d_s_mth.Juni * f_vb_s, 0) '5.2.8 Monatliche Wärmeverluste des Speichers (1)
                            .Q_h_s_Normal.Juli = System.Math.Max(f_K * ((v_i_Erzeuger.Juli - Q_h_sol_Nutz.Juli) / 45) * d_s_mth.Juli * f_vb_s, 0) '5.2.8 Monatliche Wärmeverluste des Speichers (1)
                            .Q_h_s_Normal.August = System.Math.Max(f_K * ((v_i_Erzeuger.August - Q_h_sol_Nutz.August) / 45) * d_s_mth.August * f_vb_s, 0) '5.2.8 Monatliche Wärmeverluste des Speichers (1)
                            .Q_h_s_Normal.September = System.Math.Max(f_K * ((v_i_Erzeuger.September - Q_h_sol_Nutz.September) / 45) * d_s_mth.September * f_vb_s, 0) '5.2.8 Monatliche Wärmeverluste des Speichers (1)
                            .Q_h_s_Normal.Oktober = System.Math.Max(f_K * ((v_i_Erzeuger.Oktober - Q_h_sol_Nutz.Oktober) / 45) * d_s_mth.Oktober * f_vb_s, 0) '5.2.8 Monatliche Wärmeverluste des Speichers (1)
                            .Q_h_s_Normal.November = System.Math.Max(f_K * ((v_i_Erzeuger.November - Q_h_sol_Nutz.November) / 45) * d_s_mth.November * f_vb_s, 0) '5.2.8 Monatliche Wärmeverluste des Speichers (1)
                            .Q_h_s_Normal.Dezember = System.Math.Max(f_K * ((v_i_Erzeuger.Dezember - Q_h_sol_Nutz.Dezember) / 45) * d_s_mth.Dezember * f_vb_s, 0) '5.2.8 Monatliche Wärmeverluste des Speichers (1)

                            ' Converts the monthly share .Beta_h_s_Normal into hours by
                            ' multiplying by 24 and the month's day count. Example: 0.5 in a
                            ' 31-day month gives 372.
                            Dim Beta_i_Normal As DLL_Structure.Class_Structure.VarErgebnisse
                            Beta_i_Normal.Januar = .Beta_h_s_Normal.Januar * 24 * Konstante.Anzahl_Tage.Januar
                            Beta_i_Normal.Februar = .Beta_h_s_Normal.Februar * 24 * Konstante.Anzahl_Tage.Februar
                            Beta_i_Normal.Maerz = .Beta_h_s_Normal.Maerz * 24 * Konstante.Anzahl_Tage.Maerz
                            Beta_i_Normal.April = .Beta_h_s_Normal.April * 24 * Konstante.Anzahl_Tage.April
                            Beta_i_Normal.Mai = .Beta_h_s_Normal.Mai * 24 * Konstante.Anzahl_Tage.Mai
                            Beta_i_Normal.Juni = .Beta_h_s_Normal.Juni * 24 * Konstante.Anzahl_Tage.Juni
                            Beta_i_Normal.Juli = .Beta_h_s_Normal.Juli * 24 * Konstante.Anzahl_Tage.Juli
                            Beta_i_Normal.August = .Beta_h_s_Normal.August * 24 * Konstante.Anzahl_Tage.August
                            Beta_i_Normal.September = .Beta_h_s_Normal.September * 24 * Konstante.Anzahl_Tage.September
                            Beta_i_Normal.Oktober = .Beta_h_s_Normal.Oktober * 24 * Konstante.Anzahl_Tage.Oktober
                            Beta_i_Normal.November = .Beta_h_s_Normal.November * 24 * Konstante.Anzahl_Tage.November
                            Beta_i_Normal.Dezember = .Beta_h_s_Normal.Dezember * 24 * Konstante.Anzahl_Tage.Dezember

                            ' Auxiliary energy = Q_h_s_aux_sd × hours / 1000. Example: 70 × 372 /
                            ' 1000 ≈ 26.04. These values depend only on A_N and Beta, not on the
                            ' storage volume.
                            .Q_h_s_aux_Normal.Januar = Q_h_s_aux_sd * Beta_i_Normal.Januar / 1000
                            .Q_h_s_aux_Normal.Februar = Q_h_s_aux_sd * Beta_i_Normal.Februar / 1000
                            .Q_h_s_aux_Normal.Maerz = Q_h_s_aux_sd * Beta_i_Normal.Maerz / 1000
                            .Q_h_s_aux_Normal.April = Q_h_s_aux_sd * Beta_i_Normal.April / 1000
                            .Q_h_s_aux_Normal.Mai = Q_h_s_aux_sd * Beta_i_Normal.Mai / 1000
                            .Q_h_s_aux_Normal.Juni = Q_h_s_aux_sd * Beta_i_Normal.Juni / 1000
                            .Q_h_s_aux_Normal.Juli = Q_h_s_aux_sd * Beta_i_Normal.Juli / 1000
                            .Q_h_s_aux_Normal.August = Q_h_s_aux_sd * Beta_i_Normal.August / 1000
                            .Q_h_s_aux_Normal.September = Q_h_s_aux_sd * Beta_i_Normal.September / 1000
                            .Q_h_s_aux_Normal.Oktober = Q_h_s_aux_sd * Beta_i_Normal.Oktober / 1000
                            .Q_h_s_aux_Normal.November = Q_h_s_aux_sd * Beta_i_Normal.November / 1000
                            .Q_h_s_aux_Normal.Dezember = Q_h_s_aux_sd * Beta_i_Normal.Dezember / 1000

                            'Alle mit zusätzlichen entsprechender Solarbasisanteil
                            If DLL_Zone.Heizung(DLL_Anlagennummer).Speicher_Zone > 0 Then 'Enthält zonale Wärmelastdeckung
                                ' The whole structure is copied, so Q_h_s_l equals Q_h_s for every
                                ' month. A Speicher_Zone of 0 or below gives zeros instead.
                                .Q_h_s_l_Normal = .Q_h_s_Normal
                            Else
                                .Q_h_s_l_Normal = Nullnummer(0)
                            End If
                        Case VarNutzung.WE
                            ' Same formulas as the Nutz branch, but applied to the _WE inputs and
                            ' outputs.
                            .Q_h_s_WE.Januar = System.Math.Max(f_K * ((v_i_Erzeuger.Januar - Q_h_sol_Nutz.Januar) / 45) * d_s_mth.Januar * f_vb_s, 0) '5.2.8 Monatliche Wärmeverluste des Speichers (1)
                            .Q_h_s_WE.Februar = System.Math.Max(f_K * ((v_i_Erzeuger.Februar - Q_h_sol_Nutz.Februar) / 45) * d_s_mth.Februar * f_vb_s, 0) '5.2.8 Monatliche Wärmeverluste des Speichers (1)
                            .Q_h_s_WE.Maerz = System.Math.Max(f_K * ((v_i_Erzeuger.Maerz - Q_h_sol_Nutz.Maerz) / 45) * d_s_mth.Maerz * f_vb_s, 0) '5.2.8 Monatliche Wärmeverluste des Speichers (1)
                            .Q_h_s_WE.April = System.Math.Max(f_K * ((v_i_Erzeuger.April - Q_h_sol_Nutz.April) / 45) * d_s_mth.April * f_vb_s, 0) '5.2.8 Monatliche Wärmeverluste des Speichers (1)
                            .Q_h_s_WE.Mai = System.Math.Max(f_K * ((v_i_Erzeuger.Mai - Q_h_sol_Nutz.Mai) / 45) * d_s_mth.Mai * f_vb_s, 0) '5.2.8 Monatliche Wärmeverluste des Speichers (1)
                            .Q_h_s_WE.Juni = System.Math.Max(f_K * ((v_i_Erzeuger.Juni - Q_h_sol_Nutz.Juni) / 45) * d_s_mth.Juni * f_vb_s, 0) '5.2.8 Monatliche Wärmeverluste des Speichers (1)
                            .Q_h_s_WE.Juli = System.Math.Max(f_K * ((v_i_Erzeuger.Juli - Q_h_sol_Nutz.Juli) / 45) * d_s_mth.Juli * f_vb_s, 0) '5.2.8 Monatliche Wärmeverluste des Speichers (1)
                            .Q_h_s_WE.August = System.Math.Max(f_K * ((v_i_Erzeuger.August - Q_h_sol_Nutz.August) / 45) * d_s_mth.August * f_vb_s, 0) '5.2.8 Monatliche Wärmeverluste des Speichers (1)
                            .Q_h_s_WE.September = System.Math.Max(f_K * ((v_i_Erzeuger.September - Q_h_sol_Nutz.September) / 45) * d_s_mth.September * f_vb_s, 0) '5.2.8 Monatliche Wärmeverluste des Speichers (1)
                            .Q_h_s_WE.Oktober = System.Math.Max(f_K * ((v_i_Erzeuger.Oktober - Q_h_sol_Nutz.Oktober) / 45) * d_s_mth.Oktober * f_vb_s, 0) '5.2.8 Monatliche Wärmeverluste des Speichers (1)
                            .Q_h_s_WE.November = System.Math.Max(f_K * ((v_i_Erzeuger.November - Q_h_sol_Nutz.November) / 45) * d_s_mth.November * f_vb_s, 0) '5.2.8 Monatliche Wärmeverluste des Speichers (1)
                            .Q_h_s_WE.Dezember = System.Math.Max(f_K * ((v_i_Erzeuger.Dezember - Q_h_sol_Nutz.Dezember) / 45) * d_s_mth.Dezember * f_vb_s, 0) '5.2.8 Monatliche Wärmeverluste des Speichers (1)

                            ' Here the hours come from .Beta_h_s_WE, so the WE auxiliary energy
                            ' follows the WE operating shares.
                            Dim Beta_i_WE As DLL_Structure.Class_Structure.VarErgebnisse
                            Beta_i_WE.Januar = .Beta_h_s_WE.Januar * 24 * Konstante.Anzahl_Tage.Januar
                            Beta_i_WE.Februar = .Beta_h_s_WE.Februar * 24 * Konstante.Anzahl_Tage.Februar
                            Beta_i_WE.Maerz = .Beta_h_s_WE.Maerz * 24 * Konstante.Anzahl_Tage.Maerz
                            Beta_i_WE.April = .Beta_h_s_WE.April * 24 * Konstante.Anzahl_Tage.April
                            Beta_i_WE.Mai = .Beta_h_s_WE.Mai * 24 * Konstante.Anzahl_Tage.Mai
                            Beta_i_WE.Juni = .Beta_h_s_WE.Juni * 24 * Konstante.Anzahl_Tage.Juni
                            Beta_i_WE.Juli = .Beta_h_s_WE.Juli * 24 * Konstante.Anzahl_Tage.Juli
                            Beta_i_WE.August = .Beta_h_s_WE.August * 24 * Konstante.Anzahl_Tage.August
                            Beta_i_WE.September = .Beta_h_s_WE.September * 24 * Konstante.Anzahl_Tage.September
                            Beta_i_WE.Oktober = .Beta_h_s_WE.Oktober * 24 * Konstante.Anzahl_Tage.Oktober
                            Beta_i_WE.November = .Beta_h_s_WE.November * 24 * Konstante.Anzahl_Tage.November
                            Beta_i_WE.Dezember = .Beta_h_s_WE.Dezember * 24 * Konstante.Anzahl_Tage.Dezember

                            .Q_h_s_aux_WE.Januar = Q_h_s_aux_sd * Beta_i_WE.Januar / 1000
                            .Q_h_s_aux_WE.Februar = Q_h_s_aux_sd * Beta_i_WE.Februar / 1000
                            .Q_h_s_aux_WE.Maerz = Q_h_s_aux_sd * Beta_i_WE.Maerz / 1000
                            .Q_h_s_aux_WE.April = Q_h_s_aux_sd * Beta_i_WE.April / 1000
                            .Q_h_s_aux_WE.Mai = Q_h_s_aux_sd * Beta_i_WE.Mai / 1000
                            .Q_h_s_aux_WE.Juni = Q_h_s_aux_sd * Beta_i_WE.Juni / 1000
                            .Q_h_s_aux_WE.Juli = Q_h_s_aux_sd * Beta_i_WE.Juli / 1000
                            .Q_h_s_aux_WE.August = Q_h_s_aux_sd * Beta_i_WE.August / 1000
                            .Q_h_s_aux_WE.September = Q_h_s_aux_sd * Beta_i_WE.September / 1000
                            .Q_h_s_aux_WE.Oktober = Q_h_s_aux_sd * Beta_i_WE.Oktober / 1000
                            .Q_h_s_aux_WE.November = Q_h_s_aux_sd * Beta_i_WE.November / 1000
                            .Q_h_s_aux_WE.Dezember = Q_h_s_aux_sd * Beta_i_WE.Dezember / 1000

                            'Alle mit zusätzlichen entsprechender Solarbasisanteil
                            If DLL_Zone.Heizung(DLL_Anlagennummer).Speicher_Zone > 0 Then 'Enthält zonale Wärmelastdeckung
                                ' The same zone rule as for Nutz applies: the loss is counted for
                                ' the zone only when Speicher_Zone > 0.
                                .Q_h_s_l_WE = .Q_h_s_WE
                            Else
                                .Q_h_s_l_WE = Nullnummer(0)
                            End If
                    End Select

                    Dim N_f_gebzo As Single
                    If DLL_Referenzgebaeude = True Then
                        N_f_gebzo = 0
                    Else
                        N_f_gebzo = 0
                    End If

                Else
                    ' Clears only the series of the requested usage case, so the other case keeps
                    ' whatever an earlier call wrote.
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
            ' The error is shown to the user and not rethrown. Series already written before the
            ' failure keep their new values, and the rest keep their old ones.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
#End Region

#Region "Berechne: Wärmeerzeugung"

    ''' <summary>
    ''' Die Summe sind die Wärmeverlust, die der Hauptzeuger und der Speicher über Leitungen zu verlieren haben
    ''' </summary>
    ''' <param name="Nutzung"></param>
    Sub Berechnung_Erzeugernutzwaerme_ohne_Solaranzug(Nutzung As VarNutzung)

        ' Generator output before the solar credit, per month: the sum of Q_h_b_Anteil, Q_h_ce,
        ' Q_h_d and Q_h_s. All four must already be filled for this Nutzung. There is no Try
        ' block, so an error here reaches the caller's handler.
        With DLL_Zone_Ergebnisse

            Select Case Nutzung
                Case VarNutzung.Nutz
                    ' Example: components of 500 + 120 + 80 + 146 give 846 for that month.
                    .Q_h_outg_ohne_Solarabzug_Normal.Januar = .Q_h_b_Anteil_Normal.Januar + .Q_h_ce_Normal.Januar + .Q_h_d_Normal.Januar + .Q_h_s_Normal.Januar
                    .Q_h_outg_ohne_Solarabzug_Normal.Februar = .Q_h_b_Anteil_Normal.Februar + .Q_h_ce_Normal.Februar + .Q_h_d_Normal.Februar + .Q_h_s_Normal.Februar
                    .Q_h_outg_ohne_Solarabzug_Normal.Maerz = .Q_h_b_Anteil_Normal.Maerz + .Q_h_ce_Normal.Maerz + .Q_h_d_Normal.Maerz + .Q_h_s_Normal.Maerz
                    .Q_h_outg_ohne_Solarabzug_Normal.April = .Q_h_b_Anteil_Normal.April + .Q_h_ce_Normal.April + .Q_h_d_Normal.April + .Q_h_s_Normal.April
                    .Q_h_outg_ohne_Solarabzug_Normal.Mai = .Q_h_b_Anteil_Normal.Mai + .Q_h_ce_Normal.Mai + .Q_h_d_Normal.Mai + .Q_h_s_Normal.Mai
                    .Q_h_outg_ohne_Solarabzug_Normal.Juni = .Q_h_b_Anteil_Normal.Juni + .Q_h_ce_Normal.Juni + .Q_h_d_Normal.Juni + .Q_h_s_Normal.Juni
                    .Q_h_outg_ohne_Solarabzug_Normal.Juli = .Q_h_b_Anteil_Normal.Juli + .Q_h_ce_Normal.Juli + .Q_h_d_Normal.Juli + .Q_h_s_Normal.Juli
                    .Q_h_outg_ohne_Solarabzug_Normal.August = .Q_h_b_Anteil_Normal.August + .Q_h_ce_Normal.August + .Q_h_d_Normal.August + .Q_h_s_Normal.August
                    .Q_h_outg_ohne_Solarabzug_Normal.September = .Q_h_b_Anteil_Normal.September + .Q_h_ce_Normal.September + .Q_h_d_Normal.September + .Q_h_s_Normal.September
                    .Q_h_outg_ohne_Solarabzug_Normal.Oktober = .Q_h_b_Anteil_Normal.Oktober + .Q_h_ce_Normal.Oktober + .Q_h_d_Normal.Oktober + .Q_h_s_Normal.Oktober
                    .Q_h_outg_ohne_Solarabzug_Normal.November = .Q_h_b_Anteil_Normal.November + .Q_h_ce_Normal.November + .Q_h_d_Normal.November + .Q_h_s_Normal.November
                    .Q_h_outg_ohne_Solarabzug_Normal.Dezember = .Q_h_b_Anteil_Normal.Dezember + .Q_h_ce_Normal.Dezember + .Q_h_d_Normal.Dezember + .Q_h_s_Normal.Dezember
                    ' Jahr is filled only after all twelve months, because Jahressumme reads the
                    ' monthly fields of the same structure.
                    .Q_h_outg_ohne_Solarabzug_Normal.Jahr = Jahressumme(.Q_h_outg_ohne_Solarabzug_Normal)
                Case VarNutzung.WE
                    .Q_h_outg_ohne_Solarabzug_WE.Januar = .Q_h_b_Anteil_WE.Januar + .Q_h_ce_WE.Januar + .Q_h_d_WE.Januar + .Q_h_s_WE.Januar
                    .Q_h_outg_ohne_Solarabzug_WE.Februar = .Q_h_b_Anteil_WE.Februar + .Q_h_ce_WE.Februar + .Q_h_d_WE.Februar + .Q_h_s_WE.Februar
                    .Q_h_outg_ohne_Solarabzug_WE.Maerz = .Q_h_b_Anteil_WE.Maerz + .Q_h_ce_WE.Maerz + .Q_h_d_WE.Maerz + .Q_h_s_WE.Maerz
                    .Q_h_outg_ohne_Solarabzug_WE.April = .Q_h_b_Anteil_WE.April + .Q_h_ce_WE.April + .Q_h_d_WE.April + .Q_h_s_WE.April
                    .Q_h_outg_ohne_Solarabzug_WE.Mai = .Q_h_b_Anteil_WE.Mai + .Q_h_ce_WE.Mai + .Q_h_d_WE.Mai + .Q_h_s_WE.Mai
                    .Q_h_outg_ohne_Solarabzug_WE.Juni = .Q_h_b_Anteil_WE.Juni + .Q_h_ce_WE.Juni + .Q_h_d_WE.Juni + .Q_h_s_WE.Juni
                    .Q_h_outg_ohne_Solarabzug_WE.Juli = .Q_h_b_Anteil_WE.Juli + .Q_h_ce_WE.Juli + .Q_h_d_WE.Juli + .Q_h_s_WE.Juli
                    .Q_h_outg_ohne_Solarabzug_WE.August = .Q_h_b_Anteil_WE.August + .Q_h_ce_WE.August + .Q_h_d_WE.August + .Q_h_s_WE.August
                    .Q_h_outg_ohne_Solarabzug_WE.September = .Q_h_b_Anteil_WE.September + .Q_h_ce_WE.September + .Q_h_d_WE.September + .Q_h_s_WE.September
                    .Q_h_outg_ohne_Solarabzug_WE.Oktober = .Q_h_b_Anteil_WE.Oktober + .Q_h_ce_WE.Oktober + .Q_h_d_WE.Oktober + .Q_h_s_WE.Oktober
                    .Q_h_outg_ohne_Solarabzug_WE.November = .Q_h_b_Anteil_WE.November + .Q_h_ce_WE.November + .Q_h_d_WE.November + .Q_h_s_WE.November
                    .Q_h_outg_ohne_Solarabzug_WE.Dezember = .Q_h_b_Anteil_WE.Dezember + .Q_h_ce_WE.Dezember + .Q_h_d_WE.Dezember + .Q_h_s_WE.Dezember
                    .Q_h_outg_ohne_Solarabzug_WE.Jahr = Jahressumme(.Q_h_outg_ohne_Solarabzug_WE)
            End Select

        End With

    End Sub

    ''' <summary>
    ''' Entry point for the generator side of one usage case. The order of the two calls below
    ''' matters: Berechnung_Heizung_Solar reads the Q_h_outg_ohne_Solarabzug fields written by the
    ''' first call.
    ''' </summary>
    Sub Berechnung_Erzeugung(Nutzung As VarNutzung)
        Try
            With DLL_Zone_Ergebnisse
                '################Nutzfläche###############

                Berechnung_Erzeugernutzwaerme_ohne_Solaranzug(Nutzung) 'Aus diesem Produkt entsteht der Zähler
                ' The solar credit is computed once here, before the dispatch. The generator
                ' routines then see Q_h_sol and Q_h_sol_aux already filled.
                Berechnung_Heizung_Solar(Nutzung)
                'Wichtig! Solar nicht separat benennen, da sonst Wiederholung der Routinen

                Dim Typ As Single = DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ
                ' Typ is a Single compared against ranges. A type outside every Case, such as 0,
                ' 60, 70 or 90, runs no generator routine, and the generator results keep their
                ' previous values.
                Select Case Typ
                    ' Types 1 to 49 run Berechnung_Heizung_Brennstoffgespeiste_Systeme and then
                    ' also Berechnung_Heizung_weiterer_Erzeuger. Types 125 to 149 do the same with
                    ' Berechnung_Heizung_Waermepumpe. All other matched ranges call a single
                    ' routine.
                    Case 1 To 49
                        Berechnung_Heizung_Brennstoffgespeiste_Systeme(Nutzung)
                        Berechnung_Heizung_weiterer_Erzeuger(Nutzung)
                    Case 50 To 59
                        Berechnung_Heizung_Dezentral_Systeme(Nutzung)
                    ' Only these three discrete values select Berechnung_Heizung_Elektro; 60, 61
                    ' and 65 fall through every Case.
                    Case 62, 63, 64
                        Berechnung_Heizung_Elektro(Nutzung)
                    Case 75 To 84
                        Berechnung_Heizung_Hallenheizung(Nutzung)
                    Case 85
                        Berechnung_Heizung_Hellstrahler(Nutzung)
                    Case 100 To 124
                        Berechnung_Heizung_Fernwaerme(Nutzung)
                    Case 125 To 149
                        Berechnung_Heizung_Waermepumpe(Nutzung)
                        Berechnung_Heizung_weiterer_Erzeuger(Nutzung)
                End Select


            End With
        Catch ex As Exception
            ' The error is shown and swallowed, so a failure in any dispatched routine stops the
            ' remaining steps of this call without informing the caller.
            MsgBox(ex.Message & "/" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the solar credit Q_h_sol and its auxiliary energy Q_h_sol_aux for one usage case. Both
    ''' usage cases take the same input series DLL_Q_h_sol_Nutz and differ only in the cap they are
    ''' limited by.
    ''' </summary>
    Sub Berechnung_Heizung_Solar(Nutzung As VarNutzung)
        Try
            With DLL_Zone_Ergebnisse
                ' Without a solar system, both series are zeroed for this usage case, so later
                ' steps subtract and add nothing for solar.
                If DLL_Zone.Heizung(DLL_Anlagennummer).Solaranlage_vorhanden = True Then
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' Capping by the month's output sum keeps the credit from exceeding
                            ' it. Example: output 846 and solar yield 1000 give 846; output 846
                            ' and yield 300 give 300. This is why
                            ' Berechnung_Erzeugernutzwaerme_ohne_Solaranzug has to run first.
                            .Q_h_sol_Normal.Januar = Min(.Q_h_outg_ohne_Solarabzug_Normal.Januar, DLL_Q_h_sol_Nutz.Januar) 'Die Solaranlage kann höchstens die Erzeugernutzwärme einsparen
                            .Q_h_sol_Normal.Februar = Min(.Q_h_outg_ohne_Solarabzug_Normal.Februar, DLL_Q_h_sol_Nutz.Februar)
                            .Q_h_sol_Normal.Maerz = Min(.Q_h_outg_ohne_Solarabzug_Normal.Maerz, DLL_Q_h_sol_Nutz.Maerz)
                            .Q_h_sol_Normal.April = Min(.Q_h_outg_ohne_Solarabzug_Normal.April, DLL_Q_h_sol_Nutz.April)
                            .Q_h_sol_Normal.Mai = Min(.Q_h_outg_ohne_Solarabzug_Normal.Mai, DLL_Q_h_sol_Nutz.Mai)
                            .Q_h_sol_Normal.Juni = Min(.Q_h_outg_ohne_Solarabzug_Normal.Juni, DLL_Q_h_sol_Nutz.Juni)
                            .Q_h_sol_Normal.Juli = Min(.Q_h_outg_ohne_Solarabzug_Normal.Juli, DLL_Q_h_sol_Nutz.Juli)
                            .Q_h_sol_Normal.August = Min(.Q_h_outg_ohne_Solarabzug_Normal.August, DLL_Q_h_sol_Nutz.August)
                            .Q_h_sol_Normal.September = Min(.Q_h_outg_ohne_Solarabzug_Normal.September, DLL_Q_h_sol_Nutz.September)
                            .Q_h_sol_Normal.Oktober = Min(.Q_h_outg_ohne_Solarabzug_Normal.Oktober, DLL_Q_h_sol_Nutz.Oktober)
                            .Q_h_sol_Normal.November = Min(.Q_h_outg_ohne_Solarabzug_Normal.November, DLL_Q_h_sol_Nutz.November)
                            .Q_h_sol_Normal.Dezember = Min(.Q_h_outg_ohne_Solarabzug_Normal.Dezember, DLL_Q_h_sol_Nutz.Dezember)
                            ' The annual value is the sum of the capped months, not a cap on the
                            ' annual input.
                            .Q_h_sol_Normal.Jahr = Jahressumme(.Q_h_sol_Normal)

                            ' Auxiliary energy is a flat 2.5 % of the capped credit. Example: 846
                            ' × 0.025 = 21.15.
                            .Q_h_sol_aux_Normal.Januar = .Q_h_sol_Normal.Januar * 0.025 'EnEV zu Solaranlagen
                            .Q_h_sol_aux_Normal.Februar = .Q_h_sol_Normal.Februar * 0.025 'EnEV zu Solaranlagen
                            .Q_h_sol_aux_Normal.Maerz = .Q_h_sol_Normal.Maerz * 0.025 'EnEV zu Solaranlagen
                            .Q_h_sol_aux_Normal.April = .Q_h_sol_Normal.April * 0.025 'EnEV zu Solaranlagen
                            .Q_h_sol_aux_Normal.Mai = .Q_h_sol_Normal.Mai * 0.025 'EnEV zu Solaranlagen
                            .Q_h_sol_aux_Normal.Juni = .Q_h_sol_Normal.Juni * 0.025 'EnEV zu Solaranlagen
                            .Q_h_sol_aux_Normal.Juli = .Q_h_sol_Normal.Juli * 0.025 'EnEV zu Solaranlagen
                            .Q_h_sol_aux_Normal.August = .Q_h_sol_Normal.August * 0.025 'EnEV zu Solaranlagen
                            .Q_h_sol_aux_Normal.September = .Q_h_sol_Normal.September * 0.025 'EnEV zu Solaranlagen
                            .Q_h_sol_aux_Normal.Oktober = .Q_h_sol_Normal.Oktober * 0.025 'EnEV zu Solaranlagen
                            .Q_h_sol_aux_Normal.November = .Q_h_sol_Normal.November * 0.025 'EnEV zu Solaranlagen
                            .Q_h_sol_aux_Normal.Dezember = .Q_h_sol_Normal.Dezember * 0.025 'EnEV zu Solaranlagen
                            .Q_h_sol_aux_Normal.Jahr = Jahressumme(.Q_h_sol_aux_Normal)

                        Case VarNutzung.WE
                            ' The WE credit is capped by the WE output sum, but still draws on the
                            ' same DLL_Q_h_sol_Nutz input as the Nutz case.
                            .Q_h_sol_WE.Januar = Min(.Q_h_outg_ohne_Solarabzug_WE.Januar, DLL_Q_h_sol_Nutz.Januar) 'Die Solaranlage kann höchstens die Erzeugernutzwärme einsparen
                            .Q_h_sol_WE.Februar = Min(.Q_h_outg_ohne_Solarabzug_WE.Februar, DLL_Q_h_sol_Nutz.Februar)
                            .Q_h_sol_WE.Maerz = Min(.Q_h_outg_ohne_Solarabzug_WE.Maerz, DLL_Q_h_sol_Nutz.Maerz)
                            .Q_h_sol_WE.April = Min(.Q_h_outg_ohne_Solarabzug_WE.April, DLL_Q_h_sol_Nutz.April)
                            .Q_h_sol_WE.Mai = Min(.Q_h_outg_ohne_Solarabzug_WE.Mai, DLL_Q_h_sol_Nutz.Mai)
                            .Q_h_sol_WE.Juni = Min(.Q_h_outg_ohne_Solarabzug_WE.Juni, DLL_Q_h_sol_Nutz.Juni)
                            .Q_h_sol_WE.Juli = Min(.Q_h_outg_ohne_Solarabzug_WE.Juli, DLL_Q_h_sol_Nutz.Juli)
                            .Q_h_sol_WE.August = Min(.Q_h_outg_ohne_Solarabzug_WE.August, DLL_Q_h_sol_Nutz.August)
                            .Q_h_sol_WE.September = Min(.Q_h_outg_ohne_Solarabzug_WE.September, DLL_Q_h_sol_Nutz.September)
                            .Q_h_sol_WE.Oktober = Min(.Q_h_outg_ohne_Solarabzug_WE.Oktober, DLL_Q_h_sol_Nutz.Oktober)
                            .Q_h_sol_WE.November = Min(.Q_h_outg_ohne_Solarabzug_WE.November, DLL_Q_h_sol_Nutz.November)
                            .Q_h_sol_WE.Dezember = Min(.Q_h_outg_ohne_Solarabzug_WE.Dezember, DLL_Q_h_sol_Nutz.Dezember)
                            .Q_h_sol_WE.Jahr = Jahressumme(.Q_h_sol_WE)

                            .Q_h_sol_aux_WE.Januar = .Q_h_sol_WE.Januar * 0.025 'EnEV zu Solaranlagen
                            .Q_h_sol_aux_WE.Februar = .Q_h_sol_WE.Februar * 0.025 'EnEV zu Solaranlagen
                            .Q_h_sol_aux_WE.Maerz = .Q_h_sol_WE.Maerz * 0.025 'EnEV zu Solaranlagen
                            .Q_h_sol_aux_WE.April = .Q_h_sol_WE.April * 0.025 'EnEV zu Solaranlagen
                            .Q_h_sol_aux_WE.Mai = .Q_h_sol_WE.Mai * 0.025 'EnEV zu Solaranlagen
                            .Q_h_sol_aux_WE.Juni = .Q_h_sol_WE.Juni * 0.025 'EnEV zu Solaranlagen
                            .Q_h_sol_aux_WE.Juli = .Q_h_sol_WE.Juli * 0.025 'EnEV zu Solaranlagen
                            .Q_h_sol_aux_WE.August = .Q_h_sol_WE.August * 0.025 'EnEV zu Solaranlagen
                            .Q_h_sol_aux_WE.September = .Q_h_sol_WE.September * 0.025 'EnEV zu Solaranlagen
                            .Q_h_sol_aux_WE.Oktober = .Q_h_sol_WE.Oktober * 0.025 'EnEV zu Solaranlagen
                            .Q_h_sol_aux_WE.November = .Q_h_sol_WE.November * 0.025 'EnEV zu Solaranlagen
                            .Q_h_sol_aux_WE.Dezember = .Q_h_sol_WE.Dezember * 0.025 'EnEV zu Solaranlagen
                            .Q_h_sol_aux_WE.Jahr = Jahressumme(.Q_h_sol_aux_WE)
                    End Select
                Else
                    ' Only the requested usage case is reset; the other case's solar series stay
                    ' unchanged.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            .Q_h_sol_Normal = Nullnummer(0)
                            .Q_h_sol_aux_Normal = Nullnummer(0)
                        Case VarNutzung.WE
                            .Q_h_sol_WE = Nullnummer(0)
                            .Q_h_sol_aux_WE = Nullnummer(0)
                    End Select
                End If


            End With
        Catch ex As Exception

        End Try
    End Sub

#End Region

#End Region

#Region "Speicher bereits vorhanden"


#End Region

#Region "Pufferspeicher"
#End Region
#End Region


End Class
