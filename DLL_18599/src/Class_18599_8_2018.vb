' Computes the monthly and annual domestic hot-water heat demand for one zone, and the nominal
' output of its hot-water generator, separately for the normal (Nutz) and the WE usage profile.
' Berechnung is the entry point. It reads the zone inputs in DLL_Zone and picks the hot-water
' system by DLL_Anlagennummer. It then either zeroes every hot-water result or runs a fixed chain
' of calculation steps. Berechnung_Waermebedarf stores the specific demand in the shared q_w_b
' result, which Berechnung_Nennleistung then reads, so the demand step has to run first. All
' results go into DLL_Zone_Ergebnisse, and both steps shown report exceptions in a message box
' instead of passing them to the caller.
Imports DLL_Structure
Imports DLL_18599.Class_18599_8_2018

Partial Public Class Class_18599_8_2018

    '---------- Eingabewerte (Raumdaten) Variable (Zone) ----------
    Public DLL_Zone As Class_Structure.VarZonen

    ''' <summary>
    ''' Output record shared by all calculation steps; a step can read values written by an earlier
    ''' one, such as q_w_b, and writes its own Normal or WE fields.
    ''' </summary>
    Public DLL_Zone_Ergebnisse As Class_Structure.VarWarmwasserErgebnisse

    Public DLL_Nutzungsrandbedingung_Normal As Single
    ''' <summary>
    ''' Index into the zone's per-system hot-water arrays; it is stored as Single and converted with
    ''' CInt on every access, so a fractional value is rounded to the nearest whole number (banker's
    ''' rounding at .5).
    ''' </summary>
    Public DLL_Anlagennummer As Single = 0
    ''' <summary>
    ''' Percentage share of the hot-water demand given to this zone; it is divided by 100 and
    ''' applied only in the non-residential multi-zone path, so the default 100 leaves the demand
    ''' unchanged and 50 halves it.
    ''' </summary>
    Public DLL_Anteil As Single = 100
    Public DLL_Nutzungsrandbedingung_WE As Single

    Public DLL_Referenzgebaeude As Boolean = False
    ''' <summary>
    ''' When True, non-residential demand comes from the fixed table keyed by
    ''' Nutzungsprofil_Normal_Nr, not from the zone's hot-water profile values, and DLL_Anteil is
    ''' not applied.
    ''' </summary>
    Public DLL_Ein_Zonen_Modell As Boolean = False
    ''' <summary>
    ''' Selects the residential demand formula based on net area per dwelling unit; in that path the
    ''' reference-area override and DLL_Anteil are ignored.
    ''' </summary>
    Public DLL_Wohnbau As Boolean = False


    '---------- Variable (Zone) für Zusatzdaten ----------
    Public DLL_Anlass_Berechnung As Integer = 0
    Public DLL_v_i_Speicher_Normal, DLL_v_i_Speicher_WE, DLL_v_i_Erzeuger_Normal, DLL_v_i_Erzeuger_WE As Class_Structure.VarErgebnisse
    Public DLL_V_HK_m_g_Normal, DLL_V_HK_m_g_WE As Class_Structure.VarErgebnisse
    Public DLL_Q_h_outg_Normal, DLL_Q_h_outg_WE As Class_Structure.VarErgebnisse

    Public Sub Clear()

    End Sub

    Public Sub Berechnung(ByVal Nutzung As VarNutzung)
        With Me.DLL_Zone_Ergebnisse

            ' Only the Nutz and WE cases are handled; any other value leaves the results
            ' untouched.
            Select Case Nutzung
                Case VarNutzung.Nutz

                    'Überprüfung auf Warmwasser
                    If Me.DLL_Zone.Warmwasser_Nr(CInt(Me.DLL_Anlagennummer)) = 0 _
                        Or Me.DLL_Zone.Warmwasser_Anteil(CInt(Me.DLL_Anlagennummer)) = 0 Then
                        ' A hot-water system number of 0 or a zero share means there is no hot
                        ' water: each Normal result is reset to a zero record, the pipe lengths
                        ' are set to 0, and no calculation step runs.
                        Me.DLL_Zone_Ergebnisse.t_w_Pn_day_Normal = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_b_Normal = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_d_Normal = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_d_l_Normal = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_d_aux_Normal = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_s_Normal = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_s_l_Normal = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_s_aux_Normal = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_sol_Normal = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_sol_aux_Normal = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_g_Normal = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_g_l_Normal = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_g_aux_Normal = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_f_BW_Normal = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_f_HW_Normal = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_p_Normal = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_f_BW_aux_Normal = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_f_HW_aux_Normal = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_p_aux_Normal = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Leitungslaenge_Steigleitung = 0
                        Me.DLL_Zone_Ergebnisse.Leitungslaenge_Strangleitung = 0
                        Me.DLL_Zone_Ergebnisse.Leitungslaenge_Anbindeleitung = 0

                    Else
                        ' Order matters: Nennleistung reads the q_w_b value that Waermebedarf has
                        ' just stored, so swapping the two would size the generator from a stale
                        ' or zero demand.
                        Me.Berechnung_Waermebedarf(VarNutzung.Nutz)
                        Me.Berechnung_Nennleistung(VarNutzung.Nutz)

                        Me.Berechnung_Verteilung(VarNutzung.Nutz)
                        Me.Berechnung_Speicher(VarNutzung.Nutz)

                        Me.Berechnung_Erzeugernutzwaerme_ohne_Solar(VarNutzung.Nutz)
                        Me.Berechnung_Erzeugung(VarNutzung.Nutz)

                        Me.Berechnung_Endenergie(VarNutzung.Nutz)
                        Me.Berechnung_EE_Klassen(VarNutzung.Nutz)

                    End If

                Case VarNutzung.WE

                    'Überprüfung auf Warmwasser

                    If Me.DLL_Zone.Warmwasser_WE_eingeschaltet = False _
                            Or Me.DLL_Zone.Warmwasser_Nr(CInt(Me.DLL_Anlagennummer)) = 0 _
                            Or Me.DLL_Zone.Warmwasser_Anteil(CInt(Me.DLL_Anlagennummer)) = 0 Then
                        ' WE also requires Warmwasser_WE_eingeschaltet; unlike the Nutz branch,
                        ' the pipe lengths are not reset here, so when only the WE flag is off
                        ' they keep the values from the Nutz run.
                        Me.DLL_Zone_Ergebnisse.t_w_Pn_day_WE = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_b_WE = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_d_WE = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_d_l_WE = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_d_aux_WE = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_s_WE = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_s_l_WE = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_s_aux_WE = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_sol_WE = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_sol_aux_WE = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_g_WE = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_g_l_WE = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_g_aux_WE = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_f_BW_WE = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_f_HW_WE = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_p_WE = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_f_BW_aux_WE = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_f_HW_aux_WE = Nullnummer(0)
                        Me.DLL_Zone_Ergebnisse.Q_w_p_aux_WE = Nullnummer(0)

                    Else
                        ' Same chain as the Nutz branch; q_w_b is shared by both profiles, so this
                        ' run overwrites the value stored by the Nutz run.
                        Me.Berechnung_Waermebedarf(VarNutzung.WE)
                        Me.Berechnung_Nennleistung(VarNutzung.WE)

                        Me.Berechnung_Verteilung(VarNutzung.WE)
                        Me.Berechnung_Speicher(VarNutzung.WE)

                        Me.Berechnung_Erzeugernutzwaerme_ohne_Solar(VarNutzung.WE)
                        Me.Berechnung_Erzeugung(VarNutzung.WE)

                        Me.Berechnung_Endenergie(VarNutzung.WE)
                        Me.Berechnung_EE_Klassen(VarNutzung.WE)

                    End If

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Chooses the specific annual demand q_w_f, corrects it for the transfer type and stores it in
    ''' q_w_b. It then spreads the demand over the months by their day counts, by the area and by
    ''' the share of the year the profile covers.
    ''' </summary>
    Public Sub Berechnung_Waermebedarf(ByVal Nutzung As VarNutzung)


        Try

            With Me.DLL_Zone_Ergebnisse
                ' Area for the monthly values; it is replaced only in the non-residential path,
                ' when a separate hot-water reference area is active.
                Dim Fläche As Single = Me.DLL_Zone.Nettoflaeche
                Dim Nutzungstage As Single
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Days covered by this profile; for example, a Bilanzanteil of 0.5 gives
                        ' 182.5 days and halves every monthly value.
                        Nutzungstage = 365 * Me.DLL_Zone.Bilanzanteil_Normal

                    Case VarNutzung.WE
                        Nutzungstage = 365 * Me.DLL_Zone.Bilanzanteil_WE
                End Select

                ' Declared without a value, so any branch below that assigns nothing leaves the
                ' demand at 0.
                Dim q_w_f As Single
                If Me.DLL_Wohnbau = False Then

                    If Me.DLL_Zone.RichtwerteWW_Bezugsflaeche_Aktiv = True Then Fläche = Me.DLL_Zone.RichtwerteWW_Bezugsflaeche

                    If Me.DLL_Ein_Zonen_Modell = False Then

                        Select Case Me.DLL_Zone.RichtwerteWW_Bezug
                            Case 0
                                ' Bezug 0 is usage-based (per-unit value times the entered
                                ' amount); Bezug 1 is area-based (value times area divided by
                                ' 1000); any other Bezug keeps q_w_f at 0.
                                q_w_f = Me.DLL_Zone.Nutzungsprofil_Warmwasser.Nutzungsbezogen_Wert * Me.DLL_Zone.RichtwerteWW_Menge_Nutzungsbezug
                            Case 1
                                q_w_f = Me.DLL_Zone.Nutzungsprofil_Warmwasser.Flaechenbezogen_Wert * Fläche / 1000
                        End Select
                        q_w_f *= Me.DLL_Anteil / 100

                    Else

                        ' Fixed table by usage profile number: profiles 0, 1, 6 and 9 get no
                        ' demand; 2, 7 and 8 scale Nutzungsbezogen_Wert by 1.5; 3 uses 65 and 4
                        ' and 5 use 250 per 1000 of area; other numbers leave 0.
                        Select Case Me.DLL_Zone.Nutzungsprofil_Normal_Nr
                            Case 0, 1
                                q_w_f = 0
                            Case 2
                                q_w_f = 1.5 * Me.DLL_Zone.Nutzungsbezogen_Wert
                            Case 3
                                q_w_f = 65 * Fläche / 1000
                            Case 4
                                q_w_f = 250 * Fläche / 1000
                            Case 5
                                q_w_f = 250 * Fläche / 1000
                            Case 6
                                q_w_f = 0
                            Case 7
                                q_w_f = 1.5 * Me.DLL_Zone.Nutzungsbezogen_Wert
                            Case 8
                                q_w_f = 1.5 * Me.DLL_Zone.Nutzungsbezogen_Wert
                            Case 9
                                q_w_f = 0
                        End Select
                    End If
                Else
                    ' Residential demand starts at 16.5 and falls by 0.05 per unit of net area per
                    ' dwelling, with a floor of 8.5: 100 per dwelling gives 16.5 - 5 = 11.5, while
                    ' anything from 160 upward gives 8.5.
                    q_w_f = CSng(Math.Max(16.5 - Me.DLL_Zone.Nettoflaeche_je_Wohneinheit * 0.05, 8.5))
                End If

                ' Transfer correction: type 0 keeps the value, types 1 and 2 lower it by 2 %, and
                ' type 3 raises it by 5 %; other values pass it through unchanged.
                Select Case Me.DLL_Zone.Warmwasser(CInt(Me.DLL_Anlagennummer)).Uebergabe_Korrektur_Waermebedarf
                    Case 0
                        q_w_f = 1.0 * q_w_f
                    Case 1
                        q_w_f = 0.98 * q_w_f
                    Case 2
                        q_w_f = 0.98 * q_w_f
                    Case 3
                        q_w_f = 1.05 * q_w_f
                End Select

                ' Stored before the area and day weighting; Berechnung_Nennleistung multiplies it
                ' by the net area again.
                Me.DLL_Zone_Ergebnisse.q_w_b = q_w_f

                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Monthly value = q_w_f × month days / 365 × area × Nutzungstage / 365;
                        ' for example, q_w_f 11.5, area 100, a full year and 31 January days give
                        ' 11.5 × 31 × 100 / 365 ≈ 97.67.
                        .Q_w_b_Normal.Januar = q_w_f / 365 * Me.Konstante.Anzahl_Tage.Januar * Fläche / 365 * Nutzungstage
                        .Q_w_b_Normal.Februar = q_w_f / 365 * Me.Konstante.Anzahl_Tage.Februar * Fläche / 365 * Nutzungstage
                        .Q_w_b_Normal.Maerz = q_w_f / 365 * Me.Konstante.Anzahl_Tage.Maerz * Fläche / 365 * Nutzungstage
                        .Q_w_b_Normal.April = q_w_f / 365 * Me.Konstante.Anzahl_Tage.April * Fläche / 365 * Nutzungstage
                        .Q_w_b_Normal.Mai = q_w_f / 365 * Me.Konstante.Anzahl_Tage.Mai * Fläche / 365 * Nutzungstage
                        .Q_w_b_Normal.Juni = q_w_f / 365 * Me.Konstante.Anzahl_Tage.Juni * Fläche / 365 * Nutzungstage
                        .Q_w_b_Normal.Juli = q_w_f / 365 * Me.Konstante.Anzahl_Tage.Juli * Fläche / 365 * Nutzungstage
                        .Q_w_b_Normal.August = q_w_f / 365 * Me.Konstante.Anzahl_Tage.August * Fläche / 365 * Nutzungstage
                        .Q_w_b_Normal.September = q_w_f / 365 * Me.Konstante.Anzahl_Tage.September * Fläche / 365 * Nutzungstage
                        .Q_w_b_Normal.Oktober = q_w_f / 365 * Me.Konstante.Anzahl_Tage.Oktober * Fläche / 365 * Nutzungstage
                        .Q_w_b_Normal.November = q_w_f / 365 * Me.Konstante.Anzahl_Tage.November * Fläche / 365 * Nutzungstage
                        .Q_w_b_Normal.Dezember = q_w_f / 365 * Me.Konstante.Anzahl_Tage.Dezember * Fläche / 365 * Nutzungstage
                        ' The annual value is the sum of the twelve months, so with full use it
                        ' equals q_w_f × area whenever the month day counts add up to 365.
                        .Q_w_b_Normal.Jahr = Jahressumme(.Q_w_b_Normal)
                    Case VarNutzung.WE
                        .Q_w_b_WE.Januar = q_w_f / 365 * Me.Konstante.Anzahl_Tage.Januar * Fläche / 365 * Nutzungstage
                        .Q_w_b_WE.Februar = q_w_f / 365 * Me.Konstante.Anzahl_Tage.Februar * Fläche / 365 * Nutzungstage
                        .Q_w_b_WE.Maerz = q_w_f / 365 * Me.Konstante.Anzahl_Tage.Maerz * Fläche / 365 * Nutzungstage
                        .Q_w_b_WE.April = q_w_f / 365 * Me.Konstante.Anzahl_Tage.April * Fläche / 365 * Nutzungstage
                        .Q_w_b_WE.Mai = q_w_f / 365 * Me.Konstante.Anzahl_Tage.Mai * Fläche / 365 * Nutzungstage
                        .Q_w_b_WE.Juni = q_w_f / 365 * Me.Konstante.Anzahl_Tage.Juni * Fläche / 365 * Nutzungstage
                        .Q_w_b_WE.Juli = q_w_f / 365 * Me.Konstante.Anzahl_Tage.Juli * Fläche / 365 * Nutzungstage
                        .Q_w_b_WE.August = q_w_f / 365 * Me.Konstante.Anzahl_Tage.August * Fläche / 365 * Nutzungstage
                        .Q_w_b_WE.September = q_w_f / 365 * Me.Konstante.Anzahl_Tage.September * Fläche / 365 * Nutzungstage
                        .Q_w_b_WE.Oktober = q_w_f / 365 * Me.Konstante.Anzahl_Tage.Oktober * Fläche / 365 * Nutzungstage
                        .Q_w_b_WE.November = q_w_f / 365 * Me.Konstante.Anzahl_Tage.November * Fläche / 365 * Nutzungstage
                        .Q_w_b_WE.Dezember = q_w_f / 365 * Me.Konstante.Anzahl_Tage.Dezember * Fläche / 365 * Nutzungstage
                        .Q_w_b_WE.Jahr = Jahressumme(.Q_w_b_WE)
                End Select
            End With
        Catch ex As Exception
            ' Errors are only shown to the user; the method returns normally, and any results
            ' written before the failure stay in place.
            MsgBox(ex.Message & "-" & ex.StackTrace)

        End Try
    End Sub

    ''' <summary>
    ''' Sets the nominal output Q_N of the hot-water generator, chosen by the range of the generator
    ''' type and by whether the generator also serves space heating. It uses q_w_b from
    ''' Berechnung_Waermebedarf and the maximum heating load.
    ''' </summary>
    Public Sub Berechnung_Nennleistung(ByVal Nutzung As VarNutzung)
        '5.2
        Try
            With Me.DLL_Zone_Ergebnisse
                Dim Fläche As Single = Me.DLL_Zone.Nettoflaeche
                Dim q_w_b As Single = .q_w_b
                ' Only January's value of Q_h_max serves as the heating-load size.
                Dim q_h_max As Single = Me.DLL_Zone.Q_h_max.Januar / 1000 'in kW
                Select Case Me.DLL_Zone.Warmwasser(CInt(Me.DLL_Anlagennummer)).Erzeuger_Typ
                    Case 1 To 49
                        Select Case Me.DLL_Zone.Warmwasser(CInt(Me.DLL_Anlagennummer)).Gleicher_Erzeuger_Heizung
                            Case 0
                                Select Case Me.DLL_Zone.Warmwasser(CInt(Me.DLL_Anlagennummer)).Erzeuger_Typ
                                    ' Types 13 and 14 get a fixed size of 24, whatever the demand.
                                    Case 13, 14
                                        .Q_N = 24
                                    Case Else
                                        ' Size from daily demand: 0.42 × (q_w_b / 365 × area /
                                        ' 0.036)^0.7; for example, q_w_b 11.5 and area 100 give
                                        ' 3.15 per day, / 0.036 ≈ 87.5, ^0.7 ≈ 22.9, × 0.42 ≈ 9.6.
                                        .Q_N = 0.42 * Math.Pow(((q_w_b / 365 * Fläche) / 0.036), 0.7)
                                End Select

                            ' Shared generator: the larger of the hot-water size and the heating
                            ' load, plus 10 % for Anlass_Berechnung 0 or 50 % for 1; 9.6 against a
                            ' 12 kW heating load gives 13.2 or 18, and any other Anlass value
                            ' leaves Q_N unchanged.
                            Case 1
                                Dim Größe_aus_Warmwasserbedarf As Single
                                Select Case Me.DLL_Zone.Warmwasser(CInt(Me.DLL_Anlagennummer)).Erzeuger_Typ
                                    Case 13, 14
                                        Größe_aus_Warmwasserbedarf = 24
                                    Case Else
                                        Größe_aus_Warmwasserbedarf = 0.42 * Math.Pow(((q_w_b / 365 * Fläche) / 0.036), 0.7)
                                End Select
                                Dim Größe_aus_Heizlast As Single = q_h_max
                                Select Case Me.DLL_Anlass_Berechnung
                                    Case 0
                                        .Q_N = 1.1 * Math.Max(Größe_aus_Warmwasserbedarf, Größe_aus_Heizlast)
                                    Case 1
                                        .Q_N = 1.5 * Math.Max(Größe_aus_Warmwasserbedarf, Größe_aus_Heizlast) '3.1.2.1 'eingesetzt 19.03.2012 para 1.3
                                End Select

                            ' For types 1 to 49, case 2 is sized exactly like case 1.
                            Case 2
                                Dim Größe_aus_Warmwasserbedarf As Single
                                Select Case Me.DLL_Zone.Warmwasser(CInt(Me.DLL_Anlagennummer)).Erzeuger_Typ
                                    Case 13, 14
                                        Größe_aus_Warmwasserbedarf = 24
                                    Case Else
                                        Größe_aus_Warmwasserbedarf = 0.42 * Math.Pow(((q_w_b / 365 * Fläche) / 0.036), 0.7)
                                End Select
                                Dim Größe_aus_Heizlast As Single = q_h_max
                                Select Case Me.DLL_Anlass_Berechnung
                                    Case 0
                                        .Q_N = 1.1 * Math.Max(Größe_aus_Warmwasserbedarf, Größe_aus_Heizlast)
                                    Case 1
                                        .Q_N = 1.5 * Math.Max(Größe_aus_Warmwasserbedarf, Größe_aus_Heizlast) '3.1.2.1 'eingesetzt 19.03.2012 para 1.3
                                End Select
                        End Select

                    ' Types 60 and 61 get no nominal output.
                    Case 60, 61
                        .Q_N = 0

                    ' Unlike types 1 to 49, there is no fixed size for types 13 and 14 here, and
                    ' case 2 uses the hot-water size alone.
                    Case 100 To 124
                        Select Case Me.DLL_Zone.Warmwasser(CInt(Me.DLL_Anlagennummer)).Gleicher_Erzeuger_Heizung

                            Case 0 ' Getrennte Erzeugung für Heizung und Warmwasser
                                .Q_N = 0.42 * Math.Pow(((q_w_b / 365 * Fläche) / 0.036), 0.7)

                            Case 1 ' Ein gemeinsamer Wärmeerzeuger für Heizung und Trinkwasserwärmung
                                Dim Größe_aus_Warmwasserbedarf As Single = 0.42 * Math.Pow(((q_w_b / 365 * Fläche) / 0.036), 0.7)
                                Dim Größe_aus_Heizlast As Single = q_h_max
                                Select Case Me.DLL_Anlass_Berechnung
                                    Case 0
                                        .Q_N = 1.1 * Math.Max(Größe_aus_Warmwasserbedarf, Größe_aus_Heizlast)
                                    Case 1
                                        .Q_N = 1.5 * Math.Max(Größe_aus_Warmwasserbedarf, Größe_aus_Heizlast) '3.1.2.1 'eingesetzt 19.03.2012 para 1.3
                                End Select

                            Case 2 'WW-Erzeuger nur oder ausschließlich für die Trinkwasserwärmung
                                .Q_N = 0.42 * Math.Pow(((q_w_b / 365 * Fläche) / 0.036), 0.7)
                        End Select

                    Case 125 To 149 ' Wärmepumpe

                        ' A monovalent heat pump spreads the daily demand over 24 - 4 = 20 hours;
                        ' 3.15 per day gives about 0.16.
                        Dim Temperaturdifferenz_Verdampfer_Wasser As Single = 4


                        Select Case Me.DLL_Zone.Warmwasser(CInt(Me.DLL_Anlagennummer)).Erzeuger_WP_Betriebsmodus

                            Case 0 'monovalent
                                .Q_N = q_w_b / 365 * Fläche / (24 - Temperaturdifferenz_Verdampfer_Wasser)

                            ' Bivalent: 110 % of the heating load, with a lower bound of 1, so a
                            ' 0.5 kW heating load still gives 1.
                            Case 1 'bivalent
                                '3.1.2.1
                                'geändert 06.04.2012
                                .Q_N = Math.Max(1.1 * q_h_max, 1)

                            ' Mode 2 assigns nothing, so Q_N keeps its earlier value; the same
                            ' holds for generator types outside the listed ranges.
                            Case 2 'monoenergetisch
                        End Select 'Wärmepumpe
                End Select 'Erzeugung

            End With
        Catch ex As Exception
            ' As in Berechnung_Waermebedarf, a failure is shown and then swallowed.
            MsgBox(ex.Message & "-" & ex.StackTrace)

        End Try
    End Sub


End Class
