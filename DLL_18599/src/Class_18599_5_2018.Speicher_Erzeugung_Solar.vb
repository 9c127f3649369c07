' Computes, for one heating system of a zone, the monthly heat losses and auxiliary energy of a
' heat storage, the heat the generator must deliver before any solar deduction, and the solar
' share capped by that heat, then hands off to a generator-type-specific routine. Every method
' takes a Nutzung that chooses whether the Normal or the WE set of fields in DLL_Zone_Ergebnisse
' is read and written, and all of them read their settings from
' DLL_Zone.Heizung(DLL_Anlagennummer). Berechnung_Speicher has to run before Berechnung_Erzeugung,
' because the summed generator heat reads Q_h_s. Inside Berechnung_Erzeugung the sum is built
' before the solar share, because the solar share is capped by that sum. Annual totals are filled
' only where Jahressumme is called.
Imports DLL_Structure.Class_Structure
Partial Public Class Class_18599_5_2018
    ''' <summary>
    ''' Fills the monthly Q_h_s, Q_h_s_aux and Q_h_s_l of the chosen usage, plus V_s_aux, V_s_sol
    ''' and q_B_S, from the storage type, Q_N, two temperature series, the Beta_h_s operating
    ''' factors and the net floor area. When no storage is present, the three monthly results are
    ''' reset instead, so later sums never pick up values from an earlier run. The Jahr entries of
    ''' these fields are not set here.
    ''' </summary>
    Public Sub Berechnung_Speicher(Nutzung As VarNutzung)
        Try
            With DLL_Zone_Ergebnisse
                ' Only a system flagged with a storage gets losses; every other system falls to
                ' the reset branch at the end.
                If DLL_Zone.Heizung(DLL_Anlagennummer).Speicher_vorhanden = True Then

                    Dim Nettogrundflaeche As Single
                    Dim Nutzflaeche As Single
                    Dim v_i_Erzeuger As VarErgebnisse
                    Dim V_HK_m_s As VarErgebnisse
                    Dim V_s As Single
                    Dim q_B_S As Single
                    Dim Faktor_selber_Raum As Single
                    Dim q_B_Duchundurchrohr As Single
                    Dim Tau_h_s As VarErgebnisse
                    Dim i As Integer
                    Dim j As Integer
                    Nutzflaeche = DLL_Zone.Nutzflaeche
                    ' The net floor area is the only area that enters a result, through the
                    ' auxiliary-energy base value below.
                    Nettogrundflaeche = DLL_Zone.Nettoflaeche
                    ' Chooses the generator-side series and the storage series of the usage. Each
                    ' monthly loss below is driven by the difference between them.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            v_i_Erzeuger = DLL_v_i_Erzeuger_Normal
                            V_HK_m_s = .V_HK_m_s_Normal
                        Case VarNutzung.WE
                            v_i_Erzeuger = DLL_v_i_Erzeuger_WE
                            V_HK_m_s = .V_HK_m_s_WE
                    End Select
                    ' A Speicher_Zone of 0 replaces the usage-specific generator series with the
                    ' one returned by Tabelle_20_unbeheizt. The same 0 later forces Q_h_s_l to
                    ' zero.
                    If DLL_Zone.Heizung(DLL_Anlagennummer).Speicher_Zone = 0 Then
                        v_i_Erzeuger = Tabelle_20_unbeheizt()
                    End If
                    'V_s, konstanter Wert nach Tabelle 88 Anhang 6 DIN V 18599-5 20181205
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Speicher_Typ
                        ' Type 0 gives 9.5 per unit of Q_N, e.g. Q_N 20 gives V_s 190. Any type
                        ' other than 0 or 1 leaves V_s at 0, which still yields q_B_S = 0.4 below
                        ' and therefore nonzero losses.
                        Case 0 'Warmwasserbereitungsspeicher Energieeinsparverordung / DIN 4701-10 nach 9.10.60.1.3 EnEV2014 und DIN V 4701-10:2003-08
                            V_s = 9.5 * .Q_N
                        Case 1    'Grosswasserspeicher bei zentraler Trinkwasser erwaermung    DIN 44701-10 8.2.3
                            V_s = 50 * .Q_N ' Definiert in 2.13.1 in DIN 4701-10:2003-08; =45l+5l(Energieeinsparverordnung)
                            ' Type 1 also discards the usage-specific storage series and uses the
                            ' series built by Nullnummer(85.0) in every monthly loss term.
                            V_HK_m_s = Nullnummer(85.0)
                    End Select
                    ' The volume is kept for later use, and the solar volume is reset to zero on
                    ' every run with a storage.
                    .V_s_aux = V_s
                    .V_s_sol = 0
                    'q_B_S, DIN V 18599-5 20181205 Gleichung 219
                    If V_s <= 1500 Then
                        ' Single-band case. For example, V_s 100 gives 0.4 + 0.14 * 10 = 1.8, and
                        ' V_s 0 gives 0.4.
                        q_B_S = 0.4 + 0.14 * V_s ^ 0.5
                        .q_B_S = q_B_S
                    Else
                        ' Finds j with (j - 1) * 1500 < V_s <= j * 1500. The search runs up to the
                        ' band that holds V_s, so j takes values from 2 upwards.
                        For i = 1 To CInt(Math.Ceiling(V_s / 1500))
                            If V_s > i * 1500 Then
                                If V_s <= (i + 1) * 1500 Then
                                    j = i + 1
                                End If
                            End If
                        Next
                        ' The sum starts from zero so that each call depends only on the current
                        ' V_s.
                        q_B_S = 0
                        ' Each full 1500-unit band below band j adds the same fixed amount, so
                        ' losses grow in steps with the number of full bands.
                        For i = 1 To j - 1
                            q_B_S = q_B_S + 5.822176684690384 'nur bis 10l fehlende
                        Next
                        ' Only the remainder above the last full band goes through the root
                        ' formula. For V_s 4000: 2 * 5.8222 + 0.4 + 0.14 * 1000 ^ 0.5 ≈ 11.644 +
                        ' 4.827 ≈ 16.47.
                        q_B_S = q_B_S + (0.4 + 0.14 * (V_s - (j - 1) * 1500) ^ 0.5)
                        .q_B_S = q_B_S
                    End If
                    'Faktow selber_Raum DIN V 18599-5 20181205 Seite 61
                    If DLL_Zone.Heizung(DLL_Anlagennummer).Speicher_selber_Raum = True Then
                        ' A factor of 1.2 raises every monthly Q_h_s by a fifth. The auxiliary
                        ' energy does not use this factor.
                        Faktor_selber_Raum = 1.2
                    Else Faktor_selber_Raum = 1
                    End If
                    'q_B_Durchrohr, DIN V 18599-5 20181205 Seite 261
                    q_B_Duchundurchrohr = 40 + 0.03 * Nettogrundflaeche
                    ' Only the field set of the chosen usage is written, and the other usage's
                    ' storage results stay as they were.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            'Q_h_s, DIN V 18599-5 20181205 Gleichung 207
                            .Q_h_s_Normal.Januar = Math.Max(Faktor_selber_Raum * ((V_HK_m_s.Januar - v_i_Erzeuger.Januar) / 45) * d_s_mth.Januar * q_B_S, 0)
                            .Q_h_s_Normal.Februar = Math.Max(Faktor_selber_Raum * ((V_HK_m_s.Februar - v_i_Erzeuger.Februar) / 45) * d_s_mth.Februar * q_B_S, 0)
                            .Q_h_s_Normal.Maerz = Math.Max(Faktor_selber_Raum * ((V_HK_m_s.Maerz - v_i_Erzeuger.Maerz) / 45) * d_s_mth.Maerz * q_B_S, 0)
                            .Q_h_s_Normal.April = Math.Max(Faktor_selber_Raum * ((V_HK_m_s.April - v_i_Erzeuger.April) / 45) * d_s_mth.April * q_B_S, 0)
                            .Q_h_s_Normal.Mai = Math.Max(Faktor_selber_Raum * ((V_HK_m_s.Mai - v_i_Erzeuger.Mai) / 45) * d_s_mth.Mai * q_B_S, 0)
                            .Q_h_s_Normal.Juni = Math.Max(Faktor_selber_Raum * ((V_HK_m_s.Juni - v_i_Erzeuger.Juni) / 45) * d_s_mth.Juni * q_B_S, 0)
                            .Q_h_s_Normal.Juli = Math.Max(Faktor_selber_Raum * ((V_HK_m_s.Juli - v_i_Erzeuger.Juli) / 45) * d_s_mth.Juli * q_B_S, 0)
                            .Q_h_s_Normal.August = Math.Max(Faktor_selber_Raum * ((V_HK_m_s.August - v_i_Erzeuger.August) / 45) * d_s_mth.August * q_B_S, 0)
                            .Q_h_s_Normal.September = Math.Max(Faktor_selber_Raum * ((V_HK_m_s.September - v_i_Erzeuger.September) / 45) * d_s_mth.September * q_B_S, 0)
                            .Q_h_s_Normal.Oktober = Math.Max(Faktor_selber_Raum * ((V_HK_m_s.Oktober - v_i_Erzeuger.Oktober) / 45) * d_s_mth.Oktober * q_B_S, 0)
                            .Q_h_s_Normal.November = Math.Max(Faktor_selber_Raum * ((V_HK_m_s.November - v_i_Erzeuger.November) / 45) * d_s_mth.November * q_B_S, 0)
                            .Q_h_s_Normal.Dezember = Math.Max(Faktor_selber_Raum * ((V_HK_m_s.Dezember - v_i_Erzeuger.Dezember) / 45) * d_s_mth.Dezember * q_B_S, 0)
                            'Tau_h_s, vereinfacht nach 6.4.3.2 DIN V 18599-5 20181205, gekuerzte Berechnungsweise
                            Tau_h_s.Januar = .Beta_h_s_Normal.Januar * 24 * Konstante.Anzahl_Tage.Januar
                            Tau_h_s.Februar = .Beta_h_s_Normal.Februar * 24 * Konstante.Anzahl_Tage.Februar
                            Tau_h_s.Maerz = .Beta_h_s_Normal.Maerz * 24 * Konstante.Anzahl_Tage.Maerz
                            Tau_h_s.April = .Beta_h_s_Normal.April * 24 * Konstante.Anzahl_Tage.April
                            Tau_h_s.Mai = .Beta_h_s_Normal.Mai * 24 * Konstante.Anzahl_Tage.Mai
                            Tau_h_s.Juni = .Beta_h_s_Normal.Juni * 24 * Konstante.Anzahl_Tage.Juni
                            Tau_h_s.Juli = .Beta_h_s_Normal.Juli * 24 * Konstante.Anzahl_Tage.Juli
                            Tau_h_s.August = .Beta_h_s_Normal.August * 24 * Konstante.Anzahl_Tage.August
                            Tau_h_s.September = .Beta_h_s_Normal.September * 24 * Konstante.Anzahl_Tage.September
                            Tau_h_s.Oktober = .Beta_h_s_Normal.Oktober * 24 * Konstante.Anzahl_Tage.Oktober
                            Tau_h_s.November = .Beta_h_s_Normal.November * 24 * Konstante.Anzahl_Tage.November
                            Tau_h_s.Dezember = .Beta_h_s_Normal.Dezember * 24 * Konstante.Anzahl_Tage.Dezember
                            '
                            'Q_h_s_aux,DIN V 18599-5 20181205 Gleichung 218 
                            .Q_h_s_aux_Normal.Januar = q_B_Duchundurchrohr * Tau_h_s.Januar / 1000
                            .Q_h_s_aux_Normal.Februar = q_B_Duchundurchrohr * Tau_h_s.Februar / 1000
                            .Q_h_s_aux_Normal.Maerz = q_B_Duchundurchrohr * Tau_h_s.Maerz / 1000
                            .Q_h_s_aux_Normal.April = q_B_Duchundurchrohr * Tau_h_s.April / 1000
                            .Q_h_s_aux_Normal.Mai = q_B_Duchundurchrohr * Tau_h_s.Mai / 1000
                            .Q_h_s_aux_Normal.Juni = q_B_Duchundurchrohr * Tau_h_s.Juni / 1000
                            .Q_h_s_aux_Normal.Juli = q_B_Duchundurchrohr * Tau_h_s.Juli / 1000
                            .Q_h_s_aux_Normal.August = q_B_Duchundurchrohr * Tau_h_s.August / 1000
                            .Q_h_s_aux_Normal.September = q_B_Duchundurchrohr * Tau_h_s.September / 1000
                            .Q_h_s_aux_Normal.Oktober = q_B_Duchundurchrohr * Tau_h_s.Oktober / 1000
                            .Q_h_s_aux_Normal.November = q_B_Duchundurchrohr * Tau_h_s.November / 1000
                            .Q_h_s_aux_Normal.Dezember = q_B_Duchundurchrohr * Tau_h_s.Dezember / 1000

                            'Q_h_s,l DIN V 18599-5 20181205 Gleichung 380 
                            If DLL_Zone.Heizung(DLL_Anlagennummer).Speicher_Zone > 0 Then
                                .Q_h_s_l_Normal = .Q_h_s_Normal
                            Else
                                .Q_h_s_l_Normal = Nullnummer(0)
                            End If
                        ' Mirrors the Nutz branch with the _WE fields and Beta_h_s_WE. Any change
                        ' to a formula has to be made in both branches to keep the usages
                        ' consistent.
                        Case VarNutzung.WE
                            'Q_h_s, DIN V 18599-5 20181205 Gleichung 207
                            .Q_h_s_WE.Januar = Math.Max(Faktor_selber_Raum * ((V_HK_m_s.Januar - v_i_Erzeuger.Januar) / 45) * d_s_mth.Januar * q_B_S, 0)
                            .Q_h_s_WE.Februar = Math.Max(Faktor_selber_Raum * ((V_HK_m_s.Februar - v_i_Erzeuger.Februar) / 45) * d_s_mth.Februar * q_B_S, 0)
                            .Q_h_s_WE.Maerz = Math.Max(Faktor_selber_Raum * ((V_HK_m_s.Maerz - v_i_Erzeuger.Maerz) / 45) * d_s_mth.Maerz * q_B_S, 0)
                            .Q_h_s_WE.April = Math.Max(Faktor_selber_Raum * ((V_HK_m_s.April - v_i_Erzeuger.April) / 45) * d_s_mth.April * q_B_S, 0)
                            .Q_h_s_WE.Mai = Math.Max(Faktor_selber_Raum * ((V_HK_m_s.Mai - v_i_Erzeuger.Mai) / 45) * d_s_mth.Mai * q_B_S, 0)
                            .Q_h_s_WE.Juni = Math.Max(Faktor_selber_Raum * ((V_HK_m_s.Juni - v_i_Erzeuger.Juni) / 45) * d_s_mth.Juni * q_B_S, 0)
                            .Q_h_s_WE.Juli = Math.Max(Faktor_selber_Raum * ((V_HK_m_s.Juli - v_i_Erzeuger.Juli) / 45) * d_s_mth.Juli * q_B_S, 0)
                            .Q_h_s_WE.August = Math.Max(Faktor_selber_Raum * ((V_HK_m_s.August - v_i_Erzeuger.August) / 45) * d_s_mth.August * q_B_S, 0)
                            .Q_h_s_WE.September = Math.Max(Faktor_selber_Raum * ((V_HK_m_s.September - v_i_Erzeuger.September) / 45) * d_s_mth.September * q_B_S, 0)
                            .Q_h_s_WE.Oktober = Math.Max(Faktor_selber_Raum * ((V_HK_m_s.Oktober - v_i_Erzeuger.Oktober) / 45) * d_s_mth.Oktober * q_B_S, 0)
                            .Q_h_s_WE.November = Math.Max(Faktor_selber_Raum * ((V_HK_m_s.November - v_i_Erzeuger.November) / 45) * d_s_mth.November * q_B_S, 0)
                            .Q_h_s_WE.Dezember = Math.Max(Faktor_selber_Raum * ((V_HK_m_s.Dezember - v_i_Erzeuger.Dezember) / 45) * d_s_mth.Dezember * q_B_S, 0)
                            'Tau_h_s, vereinfacht nach 6.4.3.2 DIN V 18599-5 20181205, gekuerzte Berechnungsweise
                            Tau_h_s.Januar = .Beta_h_s_WE.Januar * 24 * Konstante.Anzahl_Tage.Januar
                            Tau_h_s.Februar = .Beta_h_s_WE.Februar * 24 * Konstante.Anzahl_Tage.Februar
                            Tau_h_s.Maerz = .Beta_h_s_WE.Maerz * 24 * Konstante.Anzahl_Tage.Maerz
                            Tau_h_s.April = .Beta_h_s_WE.April * 24 * Konstante.Anzahl_Tage.April
                            Tau_h_s.Mai = .Beta_h_s_WE.Mai * 24 * Konstante.Anzahl_Tage.Mai
                            Tau_h_s.Juni = .Beta_h_s_WE.Juni * 24 * Konstante.Anzahl_Tage.Juni
                            Tau_h_s.Juli = .Beta_h_s_WE.Juli * 24 * Konstante.Anzahl_Tage.Juli
                            Tau_h_s.August = .Beta_h_s_WE.August * 24 * Konstante.Anzahl_Tage.August
                            Tau_h_s.September = .Beta_h_s_WE.September * 24 * Konstante.Anzahl_Tage.September
                            Tau_h_s.Oktober = .Beta_h_s_WE.Oktober * 24 * Konstante.Anzahl_Tage.Oktober
                            Tau_h_s.November = .Beta_h_s_WE.November * 24 * Konstante.Anzahl_Tage.November
                            Tau_h_s.Dezember = .Beta_h_s_WE.Dezember * 24 * Konstante.Anzahl_Tage.Dezember
                            '
                            'Q_h_s_aux,DIN V 18599-5 20181205 Gleichung 218 
                            .Q_h_s_aux_WE.Januar = q_B_Duchundurchrohr * Tau_h_s.Januar / 1000
                            .Q_h_s_aux_WE.Februar = q_B_Duchundurchrohr * Tau_h_s.Februar / 1000
                            .Q_h_s_aux_WE.Maerz = q_B_Duchundurchrohr * Tau_h_s.Maerz / 1000
                            .Q_h_s_aux_WE.April = q_B_Duchundurchrohr * Tau_h_s.April / 1000
                            .Q_h_s_aux_WE.Mai = q_B_Duchundurchrohr * Tau_h_s.Mai / 1000
                            .Q_h_s_aux_WE.Juni = q_B_Duchundurchrohr * Tau_h_s.Juni / 1000
                            .Q_h_s_aux_WE.Juli = q_B_Duchundurchrohr * Tau_h_s.Juli / 1000
                            .Q_h_s_aux_WE.August = q_B_Duchundurchrohr * Tau_h_s.August / 1000
                            .Q_h_s_aux_WE.September = q_B_Duchundurchrohr * Tau_h_s.September / 1000
                            .Q_h_s_aux_WE.Oktober = q_B_Duchundurchrohr * Tau_h_s.Oktober / 1000
                            .Q_h_s_aux_WE.November = q_B_Duchundurchrohr * Tau_h_s.November / 1000
                            .Q_h_s_aux_WE.Dezember = q_B_Duchundurchrohr * Tau_h_s.Dezember / 1000

                            'Q_h_s,l DIN V 18599-5 20181205 Gleichung 380 
                            If DLL_Zone.Heizung(DLL_Anlagennummer).Speicher_Zone > 0 Then
                                .Q_h_s_l_WE = .Q_h_s_WE
                            Else
                                .Q_h_s_l_WE = Nullnummer(0)
                            End If
                    End Select
                    'DIN V 18599-5 20181205 S 59
                    If DLL_Referenzgebaeude = True Then
                    End If
                    'beta_h_s_l bleibt null
                Else
                    ' With no storage, the three storage results of the chosen usage are reset, so
                    ' the summation in Berechnung_Erzeugernutzwaerme_ohne_Solaranzug adds nothing
                    ' for storage.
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
            ' An exception only shows its message and stack trace and then returns. Months written
            ' before the failure keep their new values, and the rest keep whatever they held
            ' before.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Adds the four monthly parts Q_h_b_Anteil, Q_h_ce, Q_h_d and Q_h_s into the generator heat
    ''' before solar deduction, for example 500 + 20 + 30 + 43.4 = 593.4. All four inputs must
    ''' already be computed for this usage. The method has no Try, so an exception goes to the
    ''' caller, which in Berechnung_Erzeugung shows it in a message box.
    ''' </summary>
    Public Sub Berechnung_Erzeugernutzwaerme_ohne_Solaranzug(Nutzung As VarNutzung)
        With DLL_Zone_Ergebnisse
            Select Case Nutzung
                Case VarNutzung.Nutz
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
                    ' The annual total is built only after all twelve months are set, because
                    ' Jahressumme reads the month fields of the same series.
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
    ''' Runs the generator stage in a fixed order: summed heat demand first, then the solar share,
    ''' which is capped by that sum, then the routine chosen by generator type. Changing this order
    ''' would cap the solar share against stale or empty values.
    ''' </summary>
    Public Sub Berechnung_Erzeugung(Nutzung As VarNutzung)
        Try
            With DLL_Zone_Ergebnisse
                Berechnung_Erzeugernutzwaerme_ohne_Solaranzug(Nutzung)
                Berechnung_Heizung_Solar(Nutzung)
                'DIN V 18599-5 20181205 S 84
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ
                    ' Types are grouped in number ranges. A type outside all listed ranges, such
                    ' as 0, 60, 70 or 150, runs no generator routine and leaves those results as
                    ' they were. Ranges 1 to 49 and 125 to 149 also call
                    ' Berechnung_Heizung_weiterer_Erzeuger after their main routine.
                    Case 1 To 49
                        Berechnung_Heizung_Brennstoffgespeiste_Systeme(Nutzung)
                        Berechnung_Heizung_weiterer_Erzeuger(Nutzung)
                    Case 50 To 59
                        Berechnung_Heizung_Dezentral_Systeme(Nutzung)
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
            ' Any exception from the summation, the solar share or the chosen generator routine
            ' ends up here and only produces a message box. The steps after the failing call are
            ' skipped.
            MsgBox(ex.Message + "/" + ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the monthly solar share and its auxiliary energy for the chosen usage, with annual
    ''' totals. If there is no solar system, both series are reset. It reads
    ''' Q_h_outg_ohne_Solarabzug, so the summation has to run first, as Berechnung_Erzeugung does.
    ''' </summary>
    Public Sub Berechnung_Heizung_Solar(Nutzung As VarNutzung)
        Try
            With DLL_Zone_Ergebnisse
                If DLL_Zone.Heizung(DLL_Anlagennummer).Solaranlage_vorhanden = True Then
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' The solar share per month is the smaller of the heat demand and the
                            ' solar yield, so it never exceeds the demand. For example, demand
                            ' 1000 and yield 300 give 300, and demand 200 and yield 300 give 200.
                            .Q_h_sol_Normal.Januar = Math.Min(.Q_h_outg_ohne_Solarabzug_Normal.Januar, DLL_Q_h_sol_Nutz.Januar)
                            .Q_h_sol_Normal.Februar = Math.Min(.Q_h_outg_ohne_Solarabzug_Normal.Februar, DLL_Q_h_sol_Nutz.Februar)
                            .Q_h_sol_Normal.Maerz = Math.Min(.Q_h_outg_ohne_Solarabzug_Normal.Maerz, DLL_Q_h_sol_Nutz.Maerz)
                            .Q_h_sol_Normal.April = Math.Min(.Q_h_outg_ohne_Solarabzug_Normal.April, DLL_Q_h_sol_Nutz.April)
                            .Q_h_sol_Normal.Mai = Math.Min(.Q_h_outg_ohne_Solarabzug_Normal.Mai, DLL_Q_h_sol_Nutz.Mai)
                            .Q_h_sol_Normal.Juni = Math.Min(.Q_h_outg_ohne_Solarabzug_Normal.Juni, DLL_Q_h_sol_Nutz.Juni)
                            .Q_h_sol_Normal.Juli = Math.Min(.Q_h_outg_ohne_Solarabzug_Normal.Juli, DLL_Q_h_sol_Nutz.Juli)
                            .Q_h_sol_Normal.August = Math.Min(.Q_h_outg_ohne_Solarabzug_Normal.August, DLL_Q_h_sol_Nutz.August)
                            .Q_h_sol_Normal.September = Math.Min(.Q_h_outg_ohne_Solarabzug_Normal.September, DLL_Q_h_sol_Nutz.September)
                            .Q_h_sol_Normal.Oktober = Math.Min(.Q_h_outg_ohne_Solarabzug_Normal.Oktober, DLL_Q_h_sol_Nutz.Oktober)
                            .Q_h_sol_Normal.November = Math.Min(.Q_h_outg_ohne_Solarabzug_Normal.November, DLL_Q_h_sol_Nutz.November)
                            .Q_h_sol_Normal.Dezember = Math.Min(.Q_h_outg_ohne_Solarabzug_Normal.Dezember, DLL_Q_h_sol_Nutz.Dezember)
                            .Q_h_sol_Normal.Jahr = Jahressumme(.Q_h_sol_Normal)
                            'Q_h_sol_aux, Besetzungszeit immer 24h. Hilfsenergie nur 2.5% der Gesamtenergie
                            .Q_h_sol_aux_Normal.Januar = .Q_h_sol_Normal.Januar * 0.025
                            .Q_h_sol_aux_Normal.Februar = .Q_h_sol_Normal.Februar * 0.025
                            .Q_h_sol_aux_Normal.Maerz = .Q_h_sol_Normal.Maerz * 0.025
                            .Q_h_sol_aux_Normal.April = .Q_h_sol_Normal.April * 0.025
                            .Q_h_sol_aux_Normal.Mai = .Q_h_sol_Normal.Mai * 0.025
                            .Q_h_sol_aux_Normal.Juni = .Q_h_sol_Normal.Juni * 0.025
                            .Q_h_sol_aux_Normal.Juli = .Q_h_sol_Normal.Juli * 0.025
                            .Q_h_sol_aux_Normal.August = .Q_h_sol_Normal.August * 0.025
                            .Q_h_sol_aux_Normal.September = .Q_h_sol_Normal.September * 0.025
                            .Q_h_sol_aux_Normal.Oktober = .Q_h_sol_Normal.Oktober * 0.025
                            .Q_h_sol_aux_Normal.November = .Q_h_sol_Normal.November * 0.025
                            .Q_h_sol_aux_Normal.Dezember = .Q_h_sol_Normal.Dezember * 0.025
                            .Q_h_sol_aux_Normal.Jahr = Jahressumme(.Q_h_sol_aux_Normal)
                        Case VarNutzung.WE
                            ' The WE usage is capped by its own heat demand but compared against
                            ' the same DLL_Q_h_sol_Nutz yield series as the Nutz usage.
                            .Q_h_sol_WE.Januar = Math.Min(.Q_h_outg_ohne_Solarabzug_WE.Januar, DLL_Q_h_sol_Nutz.Januar)
                            .Q_h_sol_WE.Februar = Math.Min(.Q_h_outg_ohne_Solarabzug_WE.Februar, DLL_Q_h_sol_Nutz.Februar)
                            .Q_h_sol_WE.Maerz = Math.Min(.Q_h_outg_ohne_Solarabzug_WE.Maerz, DLL_Q_h_sol_Nutz.Maerz)
                            .Q_h_sol_WE.April = Math.Min(.Q_h_outg_ohne_Solarabzug_WE.April, DLL_Q_h_sol_Nutz.April)
                            .Q_h_sol_WE.Mai = Math.Min(.Q_h_outg_ohne_Solarabzug_WE.Mai, DLL_Q_h_sol_Nutz.Mai)
                            .Q_h_sol_WE.Juni = Math.Min(.Q_h_outg_ohne_Solarabzug_WE.Juni, DLL_Q_h_sol_Nutz.Juni)
                            .Q_h_sol_WE.Juli = Math.Min(.Q_h_outg_ohne_Solarabzug_WE.Juli, DLL_Q_h_sol_Nutz.Juli)
                            .Q_h_sol_WE.August = Math.Min(.Q_h_outg_ohne_Solarabzug_WE.August, DLL_Q_h_sol_Nutz.August)
                            .Q_h_sol_WE.September = Math.Min(.Q_h_outg_ohne_Solarabzug_WE.September, DLL_Q_h_sol_Nutz.September)
                            .Q_h_sol_WE.Oktober = Math.Min(.Q_h_outg_ohne_Solarabzug_WE.Oktober, DLL_Q_h_sol_Nutz.Oktober)
                            .Q_h_sol_WE.November = Math.Min(.Q_h_outg_ohne_Solarabzug_WE.November, DLL_Q_h_sol_Nutz.November)
                            .Q_h_sol_WE.Dezember = Math.Min(.Q_h_outg_ohne_Solarabzug_WE.Dezember, DLL_Q_h_sol_Nutz.Dezember)
                            .Q_h_sol_WE.Jahr = Jahressumme(.Q_h_sol_WE)
                            'Q_h_sol_aux, Besetzungszeit immer 24h. Hilfsenergie nur 2.5% der Gesamtenergie
                            .Q_h_sol_aux_WE.Januar = .Q_h_sol_WE.Januar * 0.025
                            .Q_h_sol_aux_WE.Februar = .Q_h_sol_WE.Februar * 0.025
                            .Q_h_sol_aux_WE.Maerz = .Q_h_sol_WE.Maerz * 0.025
                            .Q_h_sol_aux_WE.April = .Q_h_sol_WE.April * 0.025
                            .Q_h_sol_aux_WE.Mai = .Q_h_sol_WE.Mai * 0.025
                            .Q_h_sol_aux_WE.Juni = .Q_h_sol_WE.Juni * 0.025
                            .Q_h_sol_aux_WE.Juli = .Q_h_sol_WE.Juli * 0.025
                            .Q_h_sol_aux_WE.August = .Q_h_sol_WE.August * 0.025
                            .Q_h_sol_aux_WE.September = .Q_h_sol_WE.September * 0.025
                            .Q_h_sol_aux_WE.Oktober = .Q_h_sol_WE.Oktober * 0.025
                            .Q_h_sol_aux_WE.November = .Q_h_sol_WE.November * 0.025
                            .Q_h_sol_aux_WE.Dezember = .Q_h_sol_WE.Dezember * 0.025
                            .Q_h_sol_aux_WE.Jahr = Jahressumme(.Q_h_sol_aux_WE)

                    End Select
                Else
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' Without a solar system, the solar share and its auxiliary energy are
                            ' reset for this usage, so later steps see no solar deduction.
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
End Class
