' Computes the domestic hot water balance of one zone and one hot water system, for either the
' regular usage or the WE usage, and writes monthly and yearly results into DLL_Zone_Ergebnisse.
' Berechnung is the entry point. It either resets the result set for the chosen usage or runs the
' calculation steps in a fixed order. Berechnung_Waermebedarf derives the specific demand q_wb,
' stores it in q_w_b and spreads it over the months. Berechnung_Nennleistung then reads that
' stored q_w_b to size the generator rating Q_N, so it must run after the demand step. All steps
' share the public input fields of this class, above all DLL_Zone, DLL_Anlagennummer and
' Konstante, and these must be set before Berechnung is called.
Imports System.Math
Imports DLL_Structure
Partial Public Class Class_18599_8_2025
    ''' <summary>
    ''' Supplies Anzahl_Tage, the day count per month used to split the annual demand into months.
    ''' </summary>
    Public Konstante As Class_Structure.VarKonstante

    ''' <summary>
    ''' Selects the demand formula in the non-residential multi-zone path. Values 5, 6, 8, 10 and 12
    ''' divide the area-based value by 1000, and 14 does not. Any other value leaves q_wb at zero.
    ''' </summary>
    Public DLL_Gesetz As Integer

    ''' <summary>
    ''' Input zone. Its Warmwasser, Warmwasser_Nr and Warmwasser_Anteil arrays are all indexed by
    ''' DLL_Anlagennummer.
    ''' </summary>
    Public DLL_Zone As Class_Structure.VarZonen
    ''' <summary>
    ''' Output record. Every step writes into it, and Berechnung_Nennleistung also reads q_w_b back
    ''' from it.
    ''' </summary>
    Public DLL_Zone_Ergebnisse As Class_Structure.VarWarmwasserErgebnisse
    Public DLL_Nutzungsrandbedingung_Normal As Single
    ''' <summary>
    ''' Held as Single but converted with CInt before each array access, so a fractional value is
    ''' rounded to the nearest index, with halves rounded to even.
    ''' </summary>
    Public DLL_Anlagennummer As Single = 0
    ''' <summary>
    ''' Percentage share of the demand assigned to this system. It is divided by 100 and applied
    ''' only in the non-residential multi-zone path.
    ''' </summary>
    Public DLL_Anteil As Single = 100
    Public DLL_Nutzungsrandbedingung_WE As Single

    Public DLL_Referenzgebaeude As Boolean = False
    Public DLL_Referenzgebaeude_Primaerenergiefaktor As Single

    ''' <summary>
    ''' When True and the building is non-residential, the demand comes from a fixed table keyed by
    ''' Nutzungsprofil_Normal_Nr instead of the profile values.
    ''' </summary>
    Public DLL_Ein_Zonen_Modell As Boolean = False
    ''' <summary>
    ''' When True, the residential formula replaces every non-residential branch, so DLL_Anteil and
    ''' the reference area have no effect on the demand.
    ''' </summary>
    Public DLL_Wohnbau As Boolean = False

    ''' <summary>
    ''' Picks the oversizing factor for a generator shared with heating. 0 gives 1.1, 1 gives 1.5,
    ''' and any other value leaves Q_N as it was.
    ''' </summary>
    Public DLL_Anlass_Berechnung As Integer = 0

    Public DLL_v_i_Speicher_Normal As Class_Structure.VarErgebnisse
    Public DLL_v_i_Speicher_WE As Class_Structure.VarErgebnisse
    Public DLL_v_i_Erzeuger_Normal As Class_Structure.VarErgebnisse
    Public DLL_v_i_Erzeuger_WE As Class_Structure.VarErgebnisse
    Public DLL_V_HK_m_g_Normal As Class_Structure.VarErgebnisse
    Public DLL_V_HK_m_g_WE As Class_Structure.VarErgebnisse
    Public DLL_Q_h_outg_Normal As Class_Structure.VarErgebnisse
    Public DLL_Q_h_outg_WE As Class_Structure.VarErgebnisse

    Sub Clear()

    End Sub

    Sub Berechnung(Nutzung As VarNutzung)
        Select Case Nutzung
            Case VarNutzung.Nutz
                ' A missing system number or a zero share means no hot water for this usage. Every
                ' regular result is set to Nullnummer(0), the pipe lengths are set to 0, and no
                ' step runs.
                If DLL_Zone.Warmwasser_Nr(CInt(DLL_Anlagennummer)) = 0 Or DLL_Zone.Warmwasser_Anteil(CInt(DLL_Anlagennummer)) = 0 Then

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
                    DLL_Zone_Ergebnisse.Leitungslaenge_Steigleitung = 0
                    DLL_Zone_Ergebnisse.Leitungslaenge_Strangleitung = 0
                    DLL_Zone_Ergebnisse.Leitungslaenge_Anbindeleitung = 0
                    Exit Sub

                End If

                ' The order matters because the rating step reads q_w_b, which only the demand
                ' step writes.
                Call Berechnung_Waermebedarf(Nutzung)
                Call Berechnung_Nennleistung(Nutzung)
                Call Berechnung_Verteilung(Nutzung)
                Call Berechnung_Speicher(Nutzung)
                Call Berechnung_Erzeugernutzwaerme_ohne_Solar(Nutzung)
                Call Berechnung_Erzeugung(Nutzung)
                Call Berechnung_Endenergie(Nutzung)
                Call Berechnung_EE_Klassen(Nutzung)

            Case VarNutzung.WE
                ' The WE path is also skipped when WE hot water is switched off. Unlike the
                ' regular path, it does not reset the pipe lengths.
                If DLL_Zone.Warmwasser_WE_eingeschaltet = False Or DLL_Zone.Warmwasser_Nr(CInt(DLL_Anlagennummer)) = 0 Or DLL_Zone.Warmwasser_Anteil(CInt(DLL_Anlagennummer)) = 0 Then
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
                    Exit Sub

                End If

                Call Berechnung_Waermebedarf(Nutzung)
                Call Berechnung_Nennleistung(Nutzung)
                Call Berechnung_Verteilung(Nutzung)
                Call Berechnung_Speicher(Nutzung)
                Call Berechnung_Erzeugernutzwaerme_ohne_Solar(Nutzung)
                Call Berechnung_Erzeugung(Nutzung)
                Call Berechnung_Endenergie(Nutzung)
                Call Berechnung_EE_Klassen(Nutzung)
        End Select
    End Sub

    'DIN V 18599-8:2018-09 Seite 20 ff
    Sub Berechnung_Waermebedarf(ByVal Nutzung As VarNutzung)
        Dim A_N As Single
        Dim f_t As Single
        Dim q_wb As Single

        Try
            With DLL_Zone_Ergebnisse

                ' A_N starts as the net floor area. Only non-residential zones may swap it for the
                ' reference area below, and the same A_N then also scales the monthly values.
                A_N = DLL_Zone.Nettoflaeche

                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' f_t is the number of balanced days, 365 times the balance share of the
                        ' usage. For example, a share of 0.5 gives 182.5.
                        f_t = 365 * DLL_Zone.Bilanzanteil_Normal
                    Case VarNutzung.WE
                        f_t = 365 * DLL_Zone.Bilanzanteil_WE
                End Select

                ' Residential zones take the Else branch, which uses max(16.5 − 0.05 · net area
                ' per dwelling, 8.5). For example, 100 m² gives 11.5, and from 160 m² upward the
                ' floor of 8.5 applies.
                If DLL_Wohnbau = False Then
                    If DLL_Zone.RichtwerteWW_Bezugsflaeche_Aktiv = True Then
                        A_N = DLL_Zone.RichtwerteWW_Bezugsflaeche
                    End If
                    If DLL_Ein_Zonen_Modell = False Then
                        Select Case DLL_Gesetz
                            Case 5, 6, 8, 10, 12 '2009-2018
                                Select Case DLL_Zone.RichtwerteWW_Bezug
                                    Case 0
                                        ' Bezug 0 scales the usage-based value by the reference
                                        ' quantity, while Bezug 1 uses the area-based value times
                                        ' A_N. Any other Bezug leaves q_wb at 0.
                                        q_wb = DLL_Zone.Nutzungsprofil_Warmwasser.Nutzungsbezogen_Wert * DLL_Zone.RichtwerteWW_Menge_Nutzungsbezug 'kWh/(m²*a)
                                    Case 1
                                        q_wb = DLL_Zone.Nutzungsprofil_Warmwasser.Flaechenbezogen_Wert * A_N / 1000 'kWh/(m²*a)
                                End Select
                            Case 14 'ab 11.2020
                                Select Case DLL_Zone.RichtwerteWW_Bezug
                                    Case 0
                                        q_wb = DLL_Zone.Nutzungsprofil_Warmwasser.Nutzungsbezogen_Wert * DLL_Zone.RichtwerteWW_Menge_Nutzungsbezug 'kWh/(m²*a)
                                    Case 1
                                        ' For Gesetz 14 the area-based product is taken without
                                        ' the division by 1000 used in the older cases.
                                        q_wb = DLL_Zone.Nutzungsprofil_Warmwasser.Flaechenbezogen_Wert * A_N 'kWh/(m²*a)
                                End Select
                        End Select
                        ' Only this path applies DLL_Anteil. For example, a value of 40 cuts q_wb
                        ' to 40 % of its value.
                        q_wb = q_wb * (DLL_Anteil / 100)
                    Else
                        ' Fixed values per profile number. Profile numbers not listed leave q_wb
                        ' at its initial 0.
                        Select Case DLL_Zone.Nutzungsprofil_Normal_Nr
                            Case 0, 1 : q_wb = 0.0 'Büro unbedeutend
                            Case 2 : q_wb = 1.5 * DLL_Zone.Nutzungsbezogen_Wert ' Wohnen DIN 18599
                            Case 3 : q_wb = 65 * A_N / 1000 ' Büro ohne elektr. Geräte
                            Case 4 : q_wb = 250 * A_N / 1000 'Versammlung Vortrag Theater
                            Case 5 : q_wb = 250 * A_N / 1000 'Versammlung Mehrzweck
                            Case 6 : q_wb = 0.0 'Unbedeutend, Nicht bedeutend
                            Case 7 : q_wb = 1.5 * DLL_Zone.Nutzungsbezogen_Wert ' Passivhaus
                            Case 8 : q_wb = 1.5 * DLL_Zone.Nutzungsbezogen_Wert ' Beherbergung
                            Case 9 : q_wb = 0.0 ' Wintergarten
                        End Select
                    End If
                Else
                    'Wohngebäude DIN V 18599-8:2012-08 S.20
                    q_wb = Max((16.5 - DLL_Zone.Nettoflaeche_je_Wohneinheit * 0.05), 8.5)
                    'Ende Wohngebäude
                End If

                'Korrektur des Waermebedarfs nach Art der Uebergabe
                Select Case DLL_Zone.Warmwasser(CInt(DLL_Anlagennummer)).Uebergabe_Korrektur_Waermebedarf
                    ' The factor depends on the transfer type of the selected system. 0 keeps
                    ' q_wb, 1 and 2 reduce it by 2 %, and 3 raises it by 5 %. Other codes leave it
                    ' unchanged.
                    Case 0
                        q_wb = 1 * q_wb
                    Case 1, 2 'Ein/beidseitig gedämmt
                        q_wb = 0.98 * q_wb
                    Case 3 'Ungedämmte Rohrleitungen in dem obersten Geschoss
                        q_wb = 1.05 * q_wb
                End Select

                ' Stored before the monthly split so Berechnung_Nennleistung can reuse it. The
                ' stored value already includes the transfer correction.
                .q_w_b = q_wb

                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Each month is q_wb/365 · days · A_N / 365 · f_t, which equals q_wb · A_N
                        ' · share · days/365. With q_wb 11.5, A_N 100, share 1 and 31 days,
                        ' January gets about 97.7.
                        .Q_w_b_Normal.Januar = (q_wb / 365) * Konstante.Anzahl_Tage.Januar * A_N / 365 * f_t
                        .Q_w_b_Normal.Februar = (q_wb / 365) * Konstante.Anzahl_Tage.Februar * A_N / 365 * f_t
                        .Q_w_b_Normal.Maerz = (q_wb / 365) * Konstante.Anzahl_Tage.Maerz * A_N / 365 * f_t
                        .Q_w_b_Normal.April = (q_wb / 365) * Konstante.Anzahl_Tage.April * A_N / 365 * f_t
                        .Q_w_b_Normal.Mai = (q_wb / 365) * Konstante.Anzahl_Tage.Mai * A_N / 365 * f_t
                        .Q_w_b_Normal.Juni = (q_wb / 365) * Konstante.Anzahl_Tage.Juni * A_N / 365 * f_t
                        .Q_w_b_Normal.Juli = (q_wb / 365) * Konstante.Anzahl_Tage.Juli * A_N / 365 * f_t
                        .Q_w_b_Normal.August = (q_wb / 365) * Konstante.Anzahl_Tage.August * A_N / 365 * f_t
                        .Q_w_b_Normal.September = (q_wb / 365) * Konstante.Anzahl_Tage.September * A_N / 365 * f_t
                        .Q_w_b_Normal.Oktober = (q_wb / 365) * Konstante.Anzahl_Tage.Oktober * A_N / 365 * f_t
                        .Q_w_b_Normal.November = (q_wb / 365) * Konstante.Anzahl_Tage.November * A_N / 365 * f_t
                        .Q_w_b_Normal.Dezember = (q_wb / 365) * Konstante.Anzahl_Tage.Dezember * A_N / 365 * f_t
                        ' Jahr is filled via Jahressumme from the month fields, so it must come
                        ' after all twelve are set.
                        .Q_w_b_Normal.Jahr = Jahressumme(.Q_w_b_Normal)
                    Case VarNutzung.WE
                        ' Same monthly split as the regular usage, but with f_t taken from the WE
                        ' balance share.
                        .Q_w_b_WE.Januar = (q_wb / 365) * Konstante.Anzahl_Tage.Januar * A_N / 365 * f_t
                        .Q_w_b_WE.Februar = (q_wb / 365) * Konstante.Anzahl_Tage.Februar * A_N / 365 * f_t
                        .Q_w_b_WE.Maerz = (q_wb / 365) * Konstante.Anzahl_Tage.Maerz * A_N / 365 * f_t
                        .Q_w_b_WE.April = (q_wb / 365) * Konstante.Anzahl_Tage.April * A_N / 365 * f_t
                        .Q_w_b_WE.Mai = (q_wb / 365) * Konstante.Anzahl_Tage.Mai * A_N / 365 * f_t
                        .Q_w_b_WE.Juni = (q_wb / 365) * Konstante.Anzahl_Tage.Juni * A_N / 365 * f_t
                        .Q_w_b_WE.Juli = (q_wb / 365) * Konstante.Anzahl_Tage.Juli * A_N / 365 * f_t
                        .Q_w_b_WE.August = (q_wb / 365) * Konstante.Anzahl_Tage.August * A_N / 365 * f_t
                        .Q_w_b_WE.September = (q_wb / 365) * Konstante.Anzahl_Tage.September * A_N / 365 * f_t
                        .Q_w_b_WE.Oktober = (q_wb / 365) * Konstante.Anzahl_Tage.Oktober * A_N / 365 * f_t
                        .Q_w_b_WE.November = (q_wb / 365) * Konstante.Anzahl_Tage.November * A_N / 365 * f_t
                        .Q_w_b_WE.Dezember = (q_wb / 365) * Konstante.Anzahl_Tage.Dezember * A_N / 365 * f_t
                        .Q_w_b_WE.Jahr = Jahressumme(.Q_w_b_WE)
                End Select
            End With
        Catch ex As Exception
            ' An exception only shows a message box and returns. Any results written before the
            ' failure stay in place.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    Sub Berechnung_Nennleistung(Nutzung As VarNutzung)
        Dim A_N As Single
        Dim q_wb As Single
        Dim Q_hmax As Single
        Dim t_bereitschaft As Single

        Try
            With DLL_Zone_Ergebnisse

                ' Uses the net floor area even when the demand step used the reference area.
                A_N = DLL_Zone.Nettoflaeche

                ' Relies on the demand step having run. Otherwise q_w_b holds whatever was stored
                ' there before.
                q_wb = .q_w_b

                ' The January maximum heating load, divided by 1000, is the heating-side value
                ' compared against the hot water rating.
                Q_hmax = DLL_Zone.Q_h_max.Januar / 1000

                ' The generator type range picks the rule. Types outside 1–49, 60–61, 100–124 and
                ' 125–149 leave Q_N unchanged.
                Select Case DLL_Zone.Warmwasser(CInt(DLL_Anlagennummer)).Erzeuger_Typ
                    Case 1 To 49
                        Select Case DLL_Zone.Warmwasser(CInt(DLL_Anlagennummer)).Gleicher_Erzeuger_Heizung
                            Case 0
                                ' Types 13 and 14 get a fixed rating of 24 instead of the demand
                                ' formula.
                                If DLL_Zone.Warmwasser(CInt(DLL_Anlagennummer)).Erzeuger_Typ = 13 Or DLL_Zone.Warmwasser(CInt(DLL_Anlagennummer)).Erzeuger_Typ = 14 Then
                                    .Q_N = 24
                                Else
                                    ' Demand formula example: with q_wb 11.5 and A_N 100, the
                                    ' daily demand of 3.15 divided by 0.036 is 87.5. Raised to 0.7
                                    ' this gives about 22.9, and times 0.42 about 9.6.
                                    .Q_N = 0.42 * ((((q_wb / 365) * A_N / 0.036)) ^ 0.7)
                                End If
                            ' Cases 1 and 2 size a generator shared with heating the same way: the
                            ' larger of the hot water rating and Q_hmax, times 1.1 or 1.5. For
                            ' example, 9.6 against 12 with Anlass 0 gives 13.2.
                            Case 1 'Gleicher Erzeuger 50% Kesselleistung
                                If DLL_Zone.Warmwasser(CInt(DLL_Anlagennummer)).Erzeuger_Typ = 13 Or DLL_Zone.Warmwasser(CInt(DLL_Anlagennummer)).Erzeuger_Typ = 14 Then
                                    Dim Q_N_Typ As Single = 24
                                    Dim Q_N_H As Single = Q_hmax
                                    Select Case DLL_Anlass_Berechnung
                                        Case 0 'VDI 2067 Blatt 2, S.22
                                            .Q_N = 1.1 * Max(Q_N_Typ, Q_N_H)
                                        Case 1 'DIN 12831-1:2017
                                            .Q_N = 1.5 * Max(Q_N_Typ, Q_N_H)
                                    End Select
                                Else
                                    Dim Q_N_Typ As Single = 0.42 * ((((q_wb / 365) * A_N / 0.036)) ^ 0.7)
                                    Dim Q_N_H As Single = Q_hmax
                                    Select Case DLL_Anlass_Berechnung
                                        Case 0 'VDI 2067 Blatt 2, S.22
                                            .Q_N = 1.1 * Max(Q_N_Typ, Q_N_H)
                                        Case 1 'DIN 12831-1:2017
                                            .Q_N = 1.5 * Max(Q_N_Typ, Q_N_H)
                                    End Select
                                End If

                            Case 2
                                If DLL_Zone.Warmwasser(CInt(DLL_Anlagennummer)).Erzeuger_Typ = 13 Or DLL_Zone.Warmwasser(CInt(DLL_Anlagennummer)).Erzeuger_Typ = 14 Then
                                    Dim Q_N_Typ As Single = 24
                                    Dim Q_N_H As Single = Q_hmax
                                    Select Case DLL_Anlass_Berechnung
                                        Case 0 'VDI 2067 Blatt 2, S.22
                                            .Q_N = 1.1 * Max(Q_N_Typ, Q_N_H)
                                        Case 1 'DIN 12831-1:2017
                                            .Q_N = 1.5 * Max(Q_N_Typ, Q_N_H)
                                    End Select
                                Else
                                    Dim Q_N_Typ As Single = 0.42 * ((((q_wb / 365) * A_N / 0.036)) ^ 0.7)
                                    Dim Q_N_H As Single = Q_hmax
                                    Select Case DLL_Anlass_Berechnung
                                        Case 0 'VDI 2067 Blatt 2, S.22
                                            .Q_N = 1.1 * Max(Q_N_Typ, Q_N_H)
                                        Case 1 'DIN 12831-1:2017
                                            .Q_N = 1.5 * Max(Q_N_Typ, Q_N_H)
                                    End Select

                                End If
                        End Select

                    ' Types 60 and 61 get a rating of zero.
                    Case 60, 61
                        .Q_N = 0

                    ' In this range only Gleicher_Erzeuger_Heizung 1 applies the shared
                    ' oversizing. Values 0 and 2 use the plain demand formula.
                    Case 100 To 124
                        Select Case DLL_Zone.Warmwasser(CInt(DLL_Anlagennummer)).Gleicher_Erzeuger_Heizung
                            Case 0
                                .Q_N = 0.42 * ((((q_wb / 365) * A_N / 0.036)) ^ 0.7)
                            Case 1
                                Dim Q_N_Typ As Single = 0.42 * ((((q_wb / 365) * A_N / 0.036)) ^ 0.7)
                                Dim Q_N_H As Single = Q_hmax
                                Select Case DLL_Anlass_Berechnung
                                    Case 0 'VDI 2067 Blatt 2, S.22
                                        .Q_N = 1.1 * Max(Q_N_Typ, Q_N_H)
                                    Case 1 'DIN 12831-1:2017
                                        .Q_N = 1.5 * Max(Q_N_Typ, Q_N_H)
                                End Select
                            Case 2
                                .Q_N = 0.42 * ((((q_wb / 365) * A_N / 0.036)) ^ 0.7)
                        End Select

                    Case 125 To 149
                        ' Four standby hours leave 20 operating hours for the direct rating.
                        t_bereitschaft = 4
                        Select Case DLL_Zone.Warmwasser(CInt(DLL_Anlagennummer)).Erzeuger_WP_Betriebsmodus
                            Case 0
                                ' Mode 0 spreads the daily demand over those 20 hours, so 11.5/365
                                ' · 100 / 20 is about 0.16. Mode 1 uses 1.1 · Q_hmax with a floor
                                ' of 1. Mode 2 and any other mode leave Q_N unchanged.
                                .Q_N = q_wb / 365 * A_N / (24 - t_bereitschaft)
                            Case 1
                                .Q_N = Max(1.1 * Q_hmax, 1)
                            Case 2
                        End Select
                End Select

            End With
        Catch ex As Exception
            ' As in the demand step, errors are only reported by message box, so Q_N may keep an
            ' earlier value.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

End Class
