' Computes the hot-water balance of one zone for one system index, either for normal use (Nutz) or
' for the WE case. Berechnung either zeroes every result of that case or runs seven steps in a
' fixed order. All steps share DLL_Zone as input and DLL_Zone_Ergebnisse as output.
' Berechnung_Waermebedarf stores the daily demand in .q_w_b, and Berechnung_Nennleistung reads it
' back, so demand must come first. Both shown steps catch any exception and report it in a message
' box, so any results already written stay in place.
Option Explicit On 

Imports DLL_Structure
Imports DLL_Structure.Class_Structure


Partial Public Class Class_18599_8_2014
    ''' <summary>
    ''' Input zone data. All index lookups below use DLL_Anlagennummer to pick the hot-water system.
    ''' </summary>
    Public DLL_Zone As VarZonen
    ''' <summary>
    ''' Shared result record. Each calculation step writes into it, and later steps read earlier
    ''' values back from it.
    ''' </summary>
    Public DLL_Zone_Ergebnisse As VarWarmwasserErgebnisse
    Public DLL_Nutzungsrandbedingung_Normal As Single
    Public DLL_Anlagennummer As Single = 0
    ''' <summary>
    ''' Percentage share of the demand. The default of 100 leaves q_w_b unchanged, and 50 halves it.
    ''' </summary>
    Public DLL_Anteil As Single = 100
    Public DLL_Nutzungsrandbedingung_WE As Single
    Public DLL_Referenzgebaeude As Boolean = False
    ''' <summary>
    ''' When set, the profile-based values in Berechnung_Waermebedarf replace the area- or use-based
    ''' demand.
    ''' </summary>
    Public DLL_Ein_Zonen_Modell As Boolean = False
    ''' <summary>
    ''' When set, profiles 0 and 1 get a per-area yearly volume. This is applied after the one-zone
    ''' override, so it wins when both flags are set.
    ''' </summary>
    Public DLL_Wohnbau As Boolean = False
    ''' <summary>
    ''' Selects the margin on the larger of the two rated-power candidates: 0 gives ×1.1, 1 gives
    ''' ×1.5.
    ''' </summary>
    Public DLL_Anlass_Berechnung As Integer = 0
    Public DLL_v_i_Speicher_Normal, DLL_v_i_Speicher_WE, DLL_v_i_Erzeuger_Normal, DLL_v_i_Erzeuger_WE, DLL_V_HK_m_g_Normal, DLL_V_HK_m_g_WE As VarErgebnisse

    Public Sub Clear()

    End Sub

    ''' <summary>
    ''' Entry point for one use case. Calling it once with Nutz and once with WE fills both sets of
    ''' result fields.
    ''' </summary>
    Sub Berechnung(Nutzung As VarNutzung)

        If (Nutzung = VarNutzung.Nutz) Then
            ' VB's Or evaluates both sides, so both arrays are read with DLL_Anlagennummer even
            ' when the first test already decides the outcome.
            If (DLL_Zone.Warmwasser_Nr(DLL_Anlagennummer) = 0 Or DLL_Zone.Warmwasser_Anteil(DLL_Anlagennummer) = 0) Then
                ' Without a system or a share, every result of this case is set to zero, so the
                ' record holds zeros rather than values from an earlier run.
                DLL_Zone_Ergebnisse.t_w_Pn_day_Normal = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_b_Normal = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_d_Normal = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_d_l_Normal = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_d_aux_Normal = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_s_Normal = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_s_l_Normal = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_s_aux_Normal = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_sol_Normal = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_sol_aux_Normal = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_g_Normal = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_g_l_Normal = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_g_aux_Normal = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_f_BW_Normal = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_f_HW_Normal = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_p_Normal = Nullnummer(0)

                DLL_Zone_Ergebnisse.Q_w_f_BW_aux_Normal = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_f_HW_aux_Normal = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_p_aux_Normal = Nullnummer(0)
                ' Only the Nutz branch resets the pipe lengths; the WE branch leaves them as they
                ' are.
                DLL_Zone_Ergebnisse.Leitungslaenge_Steigleitung = 0
                DLL_Zone_Ergebnisse.Leitungslaenge_Strangleitung = 0
                DLL_Zone_Ergebnisse.Leitungslaenge_Anbindeleitung = 0
            Else
                ' The order matters because Nennleistung reads the .q_w_b written by Waermebedarf.
                Berechnung_Waermebedarf(Nutzung)
                Berechnung_Nennleistung(Nutzung)
                Berechnung_Verteilung(Nutzung)
                Berechnung_Speicher(Nutzung)
                Berechnung_Erzeugernutzwaerme(Nutzung)
                Berechnung_Erzeugung(Nutzung)
                Berechnung_Endenergie(Nutzung)
            End If

        ElseIf (Nutzung = VarNutzung.WE) Then
            ' The WE case is also zeroed when hot water is switched off for WE, even if a system
            ' and a share exist.
            If (Not DLL_Zone.Warmwasser_WE_eingeschaltet) Or (DLL_Zone.Warmwasser_Nr(DLL_Anlagennummer) = 0 Or DLL_Zone.Warmwasser_Anteil(DLL_Anlagennummer) = 0) Then
                DLL_Zone_Ergebnisse.t_w_Pn_day_WE = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_b_WE = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_d_WE = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_d_l_WE = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_d_aux_WE = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_s_WE = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_s_l_WE = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_s_aux_WE = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_sol_WE = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_sol_aux_WE = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_g_WE = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_g_l_WE = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_g_aux_WE = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_f_BW_WE = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_f_HW_WE = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_p_WE = Nullnummer(0)

                DLL_Zone_Ergebnisse.Q_w_f_BW_aux_WE = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_f_HW_aux_WE = Nullnummer(0)
                DLL_Zone_Ergebnisse.Q_w_p_aux_WE = Nullnummer(0)

            Else
                Berechnung_Waermebedarf(Nutzung)
                Berechnung_Nennleistung(Nutzung)
                Berechnung_Verteilung(Nutzung)
                Berechnung_Speicher(Nutzung)
                Berechnung_Erzeugernutzwaerme(Nutzung)
                Berechnung_Erzeugung(Nutzung)
                Berechnung_Endenergie(Nutzung)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Derives a daily demand q_w_b and spreads it over the months in proportion to each month's
    ''' days and the case's balance share.
    ''' </summary>
    Sub Berechnung_Waermebedarf(Nutzung As VarNutzung)
        Dim Anzahl_Tage As Single
        Dim q_w_b As Single
        Try
            Dim Bezug As Single
            With DLL_Zone_Ergebnisse
                Bezug = DLL_Zone.Nettoflaeche
                ' The explicitly given reference area replaces the net floor area when it is
                ' active. Nennleistung always uses Nettoflaeche instead.
                If DLL_Zone.RichtwerteWW_Bezugsflaeche_Aktiv Then Bezug = DLL_Zone.RichtwerteWW_Bezugsflaeche

                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Anzahl_Tage is the number of days this case covers. For example,
                        ' Bilanzanteil_Normal = 0.5 gives 182.5 days.
                        Anzahl_Tage = 365 * DLL_Zone.Bilanzanteil_Normal

                    Case VarNutzung.WE
                        Anzahl_Tage = 365 * DLL_Zone.Bilanzanteil_WE
                End Select

                'Berechnung 8.3.1 Warmwasser Wärmebedarf
                Select Case DLL_Zone.RichtwerteWW_Bezug

                    ' Use-based variant: profile value times the given quantity.
                    Case 0 'Gleicher Wert für alle Nutzbereiche nach Anhang C
                        q_w_b = DLL_Zone.Nutzungsprofil_Warmwasser.Nutzungsbezogen_Wert * DLL_Zone.RichtwerteWW_Menge_Nutzungsbezug

                    Case 1 'Richtwert Variante 2
                        ' Area-based variant. For example, a value of 50 on a Bezug of 200 gives
                        ' 50 × 200 / 1000 = 10.
                        q_w_b = DLL_Zone.Nutzungsprofil_Warmwasser.Flaechenbezogen_Wert * Bezug / 1000
                    ' Any other setting leaves q_w_b at 0, because the local is newly declared on
                    ' each call.
                    Case Else

                End Select
                ' Example: q_w_b = 10 with DLL_Anteil = 40 gives 4.
                q_w_b *= DLL_Anteil / 100

                ' Profiles 0 to 9 overwrite q_w_b completely, so the DLL_Anteil scaling above does
                ' not reach these values. Any other profile number keeps the scaled value.
                If DLL_Ein_Zonen_Modell Then

                    Select Case DLL_Zone.Nutzungsprofil_Normal_Nr
                        Case 0, 1
                            q_w_b = 0
                        Case 2 '1 - 5 DGF
                            q_w_b = 1.5 * DLL_Zone.Nutzungsbezogen_Wert
                        Case 3 '0,049 kWh/m²d Bildungseinrichtung
                            q_w_b = (85 * Bezug / 1000)
                        Case 4 '0,02055 kWh/m²d Sporthalle: Verwaltung, Umkleide, Dusche, Besprechung 
                            q_w_b = (250 * Bezug / 1000)
                        Case 5 '0,0466 kWh/m²d Sportstätte: Dussche, Umkleide, Besprechung, Theke
                            q_w_b = (250 * Bezug / 1000)
                        Case 6
                            q_w_b = 0
                        Case 7 '1 - 5 DGF
                            q_w_b = 1.5 * DLL_Zone.Nutzungsbezogen_Wert
                        Case 8 '1 - 5 DGF
                            q_w_b = 1.5 * DLL_Zone.Nutzungsbezogen_Wert
                        Case 9 '0,000329 kWh/m²d Ambulante Pflegeeinrichtung
                            q_w_b = (30 * Bezug / 1000)
                    End Select
                End If

                ' Runs after the one-zone block, so for profiles 0 and 1 it decides the final
                ' value.
                If DLL_Wohnbau Then
                    Select Case DLL_Zone.Nutzungsprofil_Normal_Nr
                        Case 0 '0,0301 kWh/m²d Wohngebäude, Einzelraumheizung
                            ' Yearly volume per area turned into a daily value. For example, Bezug
                            ' 365 gives 11 × 365 / 365 = 11.
                            q_w_b = 11 * Bezug / 365 '365 Wohngebäude 11 m³ pro Jahr
                        Case 1 '0,0411 kWh/m²d Wohngebäude
                            q_w_b = 15 * Bezug / 365 '365 Wohngebäude 15 m³ pro Jahr
                    End Select
                End If

                ' Stored so that Berechnung_Nennleistung can read the daily value.
                .q_w_b = q_w_b

                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Each month gets q_w_b × month days / 365 × Anzahl_Tage. For example,
                        ' with q_w_b = 10, 31 days and Anzahl_Tage = 182.5, this gives 10 × 31 /
                        ' 365 × 182.5 = 155.
                        .Q_w_b_Normal.Januar = q_w_b * Konstante.Anzahl_Tage.Januar / 365 * Anzahl_Tage
                        .Q_w_b_Normal.Februar = q_w_b * Konstante.Anzahl_Tage.Februar / 365 * Anzahl_Tage
                        .Q_w_b_Normal.Maerz = q_w_b * Konstante.Anzahl_Tage.Maerz / 365 * Anzahl_Tage
                        .Q_w_b_Normal.April = q_w_b * Konstante.Anzahl_Tage.April / 365 * Anzahl_Tage
                        .Q_w_b_Normal.Mai = q_w_b * Konstante.Anzahl_Tage.Mai / 365 * Anzahl_Tage
                        .Q_w_b_Normal.Juni = q_w_b * Konstante.Anzahl_Tage.Juni / 365 * Anzahl_Tage
                        .Q_w_b_Normal.Juli = q_w_b * Konstante.Anzahl_Tage.Juli / 365 * Anzahl_Tage
                        .Q_w_b_Normal.August = q_w_b * Konstante.Anzahl_Tage.August / 365 * Anzahl_Tage
                        .Q_w_b_Normal.September = q_w_b * Konstante.Anzahl_Tage.September / 365 * Anzahl_Tage
                        .Q_w_b_Normal.Oktober = q_w_b * Konstante.Anzahl_Tage.Oktober / 365 * Anzahl_Tage
                        .Q_w_b_Normal.November = q_w_b * Konstante.Anzahl_Tage.November / 365 * Anzahl_Tage
                        .Q_w_b_Normal.Dezember = q_w_b * Konstante.Anzahl_Tage.Dezember / 365 * Anzahl_Tage
                        .Q_w_b_Normal.Jahr = Jahressumme(.Q_w_b_Normal)
                    Case VarNutzung.WE
                        .Q_w_b_WE.Januar = q_w_b * Konstante.Anzahl_Tage.Januar / 365 * Anzahl_Tage
                        .Q_w_b_WE.Februar = q_w_b * Konstante.Anzahl_Tage.Februar / 365 * Anzahl_Tage
                        .Q_w_b_WE.Maerz = q_w_b * Konstante.Anzahl_Tage.Maerz / 365 * Anzahl_Tage
                        .Q_w_b_WE.April = q_w_b * Konstante.Anzahl_Tage.April / 365 * Anzahl_Tage
                        .Q_w_b_WE.Mai = q_w_b * Konstante.Anzahl_Tage.Mai / 365 * Anzahl_Tage
                        .Q_w_b_WE.Juni = q_w_b * Konstante.Anzahl_Tage.Juni / 365 * Anzahl_Tage
                        .Q_w_b_WE.Juli = q_w_b * Konstante.Anzahl_Tage.Juli / 365 * Anzahl_Tage
                        .Q_w_b_WE.August = q_w_b * Konstante.Anzahl_Tage.August / 365 * Anzahl_Tage
                        .Q_w_b_WE.September = q_w_b * Konstante.Anzahl_Tage.September / 365 * Anzahl_Tage
                        .Q_w_b_WE.Oktober = q_w_b * Konstante.Anzahl_Tage.Oktober / 365 * Anzahl_Tage
                        .Q_w_b_WE.November = q_w_b * Konstante.Anzahl_Tage.November / 365 * Anzahl_Tage
                        .Q_w_b_WE.Dezember = q_w_b * Konstante.Anzahl_Tage.Dezember / 365 * Anzahl_Tage
                        .Q_w_b_WE.Jahr = Jahressumme(.Q_w_b_WE)
                End Select
            End With


        Catch ex As Exception
            ' The failure is shown in a message box with its stack trace, and the method returns,
            ' keeping any results set so far.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try

    End Sub
    ''' <summary>
    ''' Sets the rated power .Q_N from the stored daily demand .q_w_b. Where the system also serves
    ''' heating, it can use the zone's January heating peak. The Erzeuger_Typ range selects the
    ''' rule; a type outside every range leaves .Q_N unchanged.
    ''' </summary>
    Sub Berechnung_Nennleistung(Nutzung As VarNutzung)
        Try

            Dim Bezug As Single
            Dim q_w_b As Single
            Dim Q_w_Lmax As Single
            Dim Typ As Single

            With DLL_Zone_Ergebnisse

                Bezug = DLL_Zone.Nettoflaeche
                q_w_b = .q_w_b
                ' The January maximum heating load divided by 1000 is the heating-side candidate.
                ' For example, 12000 gives 12.
                Q_w_Lmax = DLL_Zone.Q_h_max.Januar / 1000
                Typ = DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ

                If Typ >= 1 And Typ <= 49 Then

                    ' 0 uses the hot-water demand alone. 1 and 2 take the larger of the demand and
                    ' heating candidates and apply the DLL_Anlass_Berechnung margin; in this range
                    ' they compute the same way.
                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Gleicher_Erzeuger_Heizung
                        Case 0
                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ
                                Case 13, 14
                                    ' Types 13 and 14 get a fixed 24 instead of the demand
                                    ' formula.
                                    .Q_N = 24
                                Case Else
                                    ' Example: q_w_b = 3.6 gives 0.42 × (3.6 / 0.036)^0.7 = 0.42 ×
                                    ' 100^0.7 ≈ 0.42 × 25.12 ≈ 10.55.
                                    .Q_N = 0.42 * (q_w_b / 0.036) ^ 0.7
                            End Select

                        Case 1 'Vorrang Trinkwasser Richtwertvariante 1
                            Dim Q_N_11, Q_N_12 As Single
                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ
                                Case 13, 14
                                    Q_N_11 = 24
                                Case Else
                                    Q_N_11 = 0.42 * (q_w_b / 0.036) ^ 0.7
                            End Select

                            Q_N_12 = Q_w_Lmax
                            Select Case DLL_Anlass_Berechnung
                                Case 0
                                    ' Example: Q_N_11 ≈ 10.55 and Q_N_12 = 12 give 1.1 × 12 =
                                    ' 13.2. With DLL_Anlass_Berechnung = 1 the result is 18.
                                    .Q_N = (1.1 * Math.Max(Q_N_11, Q_N_12))
                                Case 1
                                    .Q_N = (1.5 * Math.Max(Q_N_11, Q_N_12))
                            End Select


                        Case 2 'Vorrang Heizung (nur Richtwertvariante 1)
                            Dim Q_N_11, Q_N_12 As Single
                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ
                                Case 13, 14
                                    Q_N_11 = 24
                                Case Else
                                    Q_N_11 = 0.42 * (q_w_b / 0.036) ^ 0.7
                            End Select

                            Q_N_12 = Q_w_Lmax
                            Select Case DLL_Anlass_Berechnung
                                Case 0
                                    .Q_N = (1.1 * Math.Max(Q_N_11, Q_N_12))
                                Case 1
                                    .Q_N = (1.5 * Math.Max(Q_N_11, Q_N_12))
                            End Select
                    End Select

                ElseIf Typ = 60 Or Typ = 61 Then
                    ' Types 60 and 61 get no rated power.
                    .Q_N = 0

                ElseIf Typ >= 100 And Typ <= 124 Then
                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Gleicher_Erzeuger_Heizung

                        Case 0 'Vorrang Trinkwasser
                            ' In this range, only setting 1 includes the heating peak. Settings 0
                            ' and 2 use the demand formula alone.
                            .Q_N = 0.42 * (q_w_b / 0.036) ^ 0.7
                        Case 1 'Vorrang Trinkwasser Richtwertvariante 1
                            Dim Q_N_11, Q_N_12 As Single
                            Q_N_11 = 0.42 * (q_w_b / 0.036) ^ 0.7
                            Q_N_12 = Q_w_Lmax
                            Select Case DLL_Anlass_Berechnung
                                Case 0
                                    .Q_N = (1.1 * Math.Max(Q_N_11, Q_N_12))
                                Case 1
                                    .Q_N = (1.5 * Math.Max(Q_N_11, Q_N_12))
                            End Select

                        Case 2 'Vorrang Heizung (nur Richtwertvariante 1)
                            ' Unlike the 1–49 range, setting 2 here ignores Q_w_Lmax.
                            .Q_N = 0.42 * (q_w_b / 0.036) ^ 0.7
                    End Select

                ElseIf Typ >= 125 And Typ <= 149 Then

                    Dim Teta_w_ein, Teta_W_aus As Single
                    Dim f_m As Double

                    ' A fixed inlet temperature of 4 is used; the outlet temperature depends on
                    ' the operating mode.
                    Teta_w_ein = 4
                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_WP_Betriebsmodus
                        Case 0 'monovalent
                            Teta_W_aus = 24
                            ' Demand divided by the spread of 24 − 4 = 20. For example, q_w_b = 10
                            ' gives 0.5.
                            .Q_N = q_w_b / (Teta_W_aus - Teta_w_ein)
                        Case 1 'biavalent (Berechnung der Nennleistung erfolgt nicht iterativ)
                            f_m = 2.6 * Q_w_Lmax
                            ' Example: Q_w_Lmax = 5 gives f_m = 13 and .Q_N = 6.5. Q_w_Lmax = 0.1
                            ' gives f_m = 0.26, which rounds to 0, so the floor of 1 applies.
                            ' Math.Round on a Double rounds halves to even, so 2.5 becomes 2.
                            .Q_N = Math.Max(Math.Round(f_m, 0) / 2, 1)

                        Case 2 'monoenergetisch (Berechnung der Nennleistung erfolgt nicht iterativ)
                    End Select

                End If
            End With

        Catch ex As Exception
            ' The message box reports the error, and .Q_N keeps whatever value it had before the
            ' failure.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try

    End Sub


End Class
