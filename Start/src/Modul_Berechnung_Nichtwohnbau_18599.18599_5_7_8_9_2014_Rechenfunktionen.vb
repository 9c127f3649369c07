' Runs the part 5, 7 and 8 calculations for the single-zone building, the zoned building and their
' reference variants. It also selects multipliers and does month-by-month arithmetic on
' VarErgebnisse records. Each calculation sub builds a fresh calculation object with VB_Konstante,
' clears it, sets inputs from module-level data, runs Berechnung(1) then Berechnung(2), and copies
' DLL_Zone and DLL_Zone_Ergebnisse back into the shared arrays. Part 8 reads heating results
' stored at slot (1, 0), and the part 5 reference sub reads hot-water results that part 8 stores
' there, so the values each sees depend on call order.
Imports DLL_18599
Imports DLL_Structure
Imports DevComponents.DotNetBar
Partial Module Modul_Berechnung_Nichtwohnbau_18599
#Region "Berechnung Einzonengebäude bzw. Referenzgebäude"
    ''' <summary>
    ''' Heating step for the reference single-zone building. It feeds the reference hot-water
    ''' results from slot (1, 0) into the calculation, so the part 8 reference sub must have run
    ''' first for those inputs to be current.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_5_2014_Einzonengebaeude_Referenzgebaeude()
        Dim DLL_5 As New DLL_18599.Class_18599_5_2014 With {.Konstante = VB_Konstante}
        With DLL_5
            ' Clear runs before any input is set, so nothing set afterwards is wiped.
            .Clear()
            .DLL_Anlass_Berechnung = VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Anlass_der_Berechnung
            ' The reference flag is only set when Anbau_P9_A4 is False; otherwise it keeps
            ' whatever value Clear left, and the zone is calculated without it.
            If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then
                .DLL_Referenzgebaeude = True
            End If
            .DLL_v_i_Erzeuger_Normal = VB_Einzonengebaeude_Referenzgebaeude.Bilanzinnentemperatur_Heiz_Normal
            .DLL_v_i_Erzeuger_WE = VB_Einzonengebaeude_Referenzgebaeude.Bilanzinnentemperatur_Heiz_WE
            ' The usage profile numbers come from the actual single-zone building, not from the
            ' reference record, so both share one profile pair.
            .DLL_Nutzungsrandbedingung_Normal = VB_Einzonengebaeude.Nutzungsprofil_Normal_Nr
            .DLL_Nutzungsrandbedingung_WE = VB_Einzonengebaeude.Nutzungsprofil_WE_Nr

            '' Variable Übergabe
            ''==================================================================================
            .DLL_Q_w_b = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).q_w_b
            ' Hot-water fields are renamed on the way in: t_w_Pn_day_* feeds the t_w_100 arrays,
            ' and q_B_S feeds DLL_Q_s_PO_day_TWW. Only index 0 of each array is filled.
            .DLL_t_w_100_Nutz(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_Pn_day_Normal
            .DLL_t_w_100_WE(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_Pn_day_WE
            .DLL_Q_w_s_a_Nutz(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_s_a_Normal
            .DLL_Q_w_s_a_WE(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_s_a_WE
            .DLL_Q_s_PO_day_TWW(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).q_B_S
            .DLL_V_s_aux(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).V_s_aux

            .DLL_Q_w_outg_Nutz(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_outg_Normal
            .DLL_Q_w_outg_WE(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_outg_WE
            .DLL_Q_w_sol_a_Nutz(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_sol_a_Normal
            .DLL_Q_w_sol_a_WE(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_sol_a_WE
            ' The zone is assigned after the scalar inputs. DLL_Zone is read back after the run,
            ' so whatever the calculation stores on it reaches the global record.
            .DLL_Zone = VB_Einzonengebaeude_Referenzgebaeude
            '===================================================================================

            .Berechnung(1)
            .Berechnung(2)

            ' The heating input of system 0 is saved to slot (1, 0), which the part 8 reference
            ' sub later reads for V_HK_m_g.
            VB_Zonen_Referenzgebaeude_Eingaben_Heizung(1, 0) = .DLL_Zone.Heizung(0)
            VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0) = .DLL_Zone_Ergebnisse
            ' The whole zone record is written back, replacing the reference single-zone building
            ' with the calculated one.
            VB_Einzonengebaeude_Referenzgebaeude = .DLL_Zone
        End With
    End Sub

    ''' <summary>
    ''' Part 7 for each zone of the zoned building, indices 1 to VB_Anzahl_Zonen.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_7_2014()
        For i = 1 To VB_Anzahl_Zonen
            ' Zones that are inactive or have an empty Bezeichnung are skipped, and their climate
            ' slots keep earlier values.
            If VB_Zonen(i).Aktiv Then
                If VB_Zonen(i).Bezeichnung <> "" Then
                    ' A new calculation object per zone keeps state from one zone out of the next.
                    Dim DLL_7_2014 As New DLL_18599.Class_18599_7_2014 With {.Konstante = VB_Konstante}
                    With DLL_7_2014
                        .Clear()
                        .DLL_Zone = VB_Zonen(i)
                        .DLL_Nutzungsrandbedingung_Normal = VB_Zonen(i).Nutzungsprofil_Normal_Nr
                        .DLL_Nutzungsrandbedingung_WE = VB_Zonen(i).Nutzungsprofil_WE_Nr
                        .Berechnung(1)
                        .Berechnung(2)

                        ' The climate inputs, the results and the updated zone are stored at the
                        ' same index i, so the three arrays stay aligned per zone.
                        VB_Zonen_Eingaben_Klima(i) = .DLL_Zone.Klima
                        VB_Zonen_Ergebnisse_Klima(i) = .DLL_Zone_Ergebnisse
                        VB_Zonen(i) = .DLL_Zone
                    End With
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Reference variant of the zone loop: activity and Bezeichnung are checked on the actual zone
    ''' VB_Zonen(i), but the reference record at the same index is calculated.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_7_2014_Referenzgebaeude()
        For i = 1 To VB_Anzahl_Zonen
            If VB_Zonen(i).Aktiv Then

                If VB_Zonen(i).Bezeichnung <> "" Then
                    Dim DLL_7_2014 As New DLL_18599.Class_18599_7_2014 With {.Konstante = VB_Konstante}
                    With DLL_7_2014
                        .Clear()
                        ' As in the other reference subs, the reference flag depends only on
                        ' Anbau_P9_A4 being False.
                        If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then
                            .DLL_Referenzgebaeude = True
                        End If
                        .DLL_Zone = VB_Zonen_Referenzgebaeude(i)
                        ' The usage profiles are taken from the actual zone i, so the reference
                        ' zone is calculated with the actual zone's profile numbers.
                        .DLL_Nutzungsrandbedingung_Normal = VB_Zonen(i).Nutzungsprofil_Normal_Nr
                        .DLL_Nutzungsrandbedingung_WE = VB_Zonen(i).Nutzungsprofil_WE_Nr
                        .Berechnung(1)
                        .Berechnung(2)

                        VB_Zonen_Referenzgebaeude_Eingaben_Klima(i) = .DLL_Zone.Klima
                        VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(i) = .DLL_Zone_Ergebnisse
                        ' Writing back to VB_Zonen_Referenzgebaeude(i) keeps the changed reference
                        ' zone for later steps.
                        VB_Zonen_Referenzgebaeude(i) = .DLL_Zone
                    End With
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Single-zone part 7 uses the EZM calculation class and stores its climate data in slot 1 of
    ''' the same arrays the zone loop fills, so whichever runs last owns slot 1.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_7_2014_Einzonengebaeude()
        Dim DLL_7_EZM As New Class_18599_7_2014_EZM With {.Konstante = VB_Konstante}

        With DLL_7_EZM
            .Clear()
            ' No usage profile numbers are passed here, unlike the zone loop; only the zone record
            ' is handed over.
            .DLL_Zone = VB_Einzonengebaeude
            .Berechnung(1)
            .Berechnung(2)
            VB_Zonen_Eingaben_Klima(1) = .DLL_Zone.Klima
            VB_Zonen_Ergebnisse_Klima(1) = .DLL_Zone_Ergebnisse
            VB_Einzonengebaeude = .DLL_Zone
        End With
    End Sub
    ''' <summary>
    ''' Reference counterpart of the single-zone part 7 step, writing to slot 1 of the reference
    ''' climate arrays.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_7_2014_Einzonengebaeude_Referenzgebaeude()
        Dim EZM_Berechnung As New Class_18599_7_2014_EZM With {.Konstante = VB_Konstante}

        With EZM_Berechnung
            .Clear()
            ' The reference flag is only set when Anbau_P9_A4 is False.
            If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then
                .DLL_Referenzgebaeude = True
            End If
            .DLL_Zone = VB_Einzonengebaeude_Referenzgebaeude
            .Berechnung(1)
            .Berechnung(2)
            VB_Zonen_Referenzgebaeude_Eingaben_Klima(1) = .DLL_Zone.Klima
            VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1) = .DLL_Zone_Ergebnisse
            VB_Einzonengebaeude_Referenzgebaeude = .DLL_Zone
        End With
    End Sub

    ''' <summary>
    ''' Part 8 (hot water) for the single-zone building. The heating volume flows come from the
    ''' heating results at slot (1, 0), so that slot must be filled before this runs.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_8_2014_Einzonengebaeude()
        Dim DLL_8_2014 As New Class_18599_8_2014 With {.Konstante = VB_Konstante}
        With DLL_8_2014
            .Clear()
            ' The storage and generator balance temperatures are both taken from the zone's
            ' heating balance inside temperatures, for normal days and for WE days.
            .DLL_v_i_Speicher_Normal = VB_Einzonengebaeude.Bilanzinnentemperatur_Heiz_Normal
            .DLL_v_i_Speicher_WE = VB_Einzonengebaeude.Bilanzinnentemperatur_Heiz_WE
            .DLL_v_i_Erzeuger_Normal = VB_Einzonengebaeude.Bilanzinnentemperatur_Heiz_Normal
            .DLL_v_i_Erzeuger_WE = VB_Einzonengebaeude.Bilanzinnentemperatur_Heiz_WE

            .DLL_V_HK_m_g_Normal = VB_Zonen_Ergebnisse_Heizung(1, 0).V_HK_m_g_Normal  '[m³]
            .DLL_V_HK_m_g_WE = VB_Zonen_Ergebnisse_Heizung(1, 0).V_HK_m_g_WE '[m³]

            ' The single-zone flag is set here for the part 8 class, which has no separate EZM
            ' variant in this file.
            .DLL_Ein_Zonen_Modell = True

            .DLL_Anlass_Berechnung = VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Anlass_der_Berechnung

            .DLL_Zone = VB_Einzonengebaeude
            .DLL_Nutzungsrandbedingung_Normal = VB_Einzonengebaeude.Nutzungsprofil_Normal_Nr
            .DLL_Nutzungsrandbedingung_WE = VB_Einzonengebaeude.Nutzungsprofil_WE_Nr
            '-------------------------------------------------------
            .Berechnung(1)
            .Berechnung(2)
            ' Hot-water input 0 and the results go to slot (1, 0), where the part 5 single-zone
            ' steps can read them.
            VB_Zonen_Eingaben_Warmwasser(1, 0) = .DLL_Zone.Warmwasser(0)
            VB_Zonen_Ergebnisse_Warmwasser(1, 0) = .DLL_Zone_Ergebnisse
            VB_Einzonengebaeude = .DLL_Zone
        End With

    End Sub
    ''' <summary>
    ''' Reference part 8, mirroring the single-zone sub. It reads heating results at reference slot
    ''' (1, 0), which the part 5 reference sub writes, and it writes hot-water results that sub
    ''' reads.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_8_2014_Einzonengebaeude_Referenzgebaeude()
        Dim EZM_Berechnung As New Class_18599_8_2014 With {.Konstante = VB_Konstante}
        With EZM_Berechnung
            .Clear()
            .DLL_v_i_Speicher_Normal = VB_Einzonengebaeude_Referenzgebaeude.Bilanzinnentemperatur_Heiz_Normal
            .DLL_v_i_Speicher_WE = VB_Einzonengebaeude_Referenzgebaeude.Bilanzinnentemperatur_Heiz_WE
            .DLL_v_i_Erzeuger_Normal = VB_Einzonengebaeude_Referenzgebaeude.Bilanzinnentemperatur_Heiz_Normal
            .DLL_v_i_Erzeuger_WE = VB_Einzonengebaeude_Referenzgebaeude.Bilanzinnentemperatur_Heiz_WE

            .DLL_V_HK_m_g_Normal = VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).V_HK_m_g_Normal  '[m³]
            .DLL_V_HK_m_g_WE = VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).V_HK_m_g_WE '[m³]
            .DLL_Ein_Zonen_Modell = True
            .DLL_Anlass_Berechnung = VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Anlass_der_Berechnung
            ' The reference flag is set only when Anbau_P9_A4 is False; the rest of the input is
            ' the same either way.
            If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then
                .DLL_Referenzgebaeude = True
            End If
            .DLL_Zone = VB_Einzonengebaeude_Referenzgebaeude
            ' The usage profile numbers are read from the actual single-zone building, not from
            ' the reference record.
            .DLL_Nutzungsrandbedingung_Normal = VB_Einzonengebaeude.Nutzungsprofil_Normal_Nr
            .DLL_Nutzungsrandbedingung_WE = VB_Einzonengebaeude.Nutzungsprofil_WE_Nr
            '-------------------------------------------------------
            .Berechnung(1)
            .Berechnung(2)

            ' This stores what the part 5 reference sub picks up as q_w_b, t_w_Pn_day, Q_w_s_a and
            ' related inputs.
            VB_Zonen_Referenzgebaeude_Eingaben_Warmwasser(1, 0) = .DLL_Zone.Warmwasser(0)
            VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0) = .DLL_Zone_Ergebnisse
            VB_Einzonengebaeude_Referenzgebaeude = .DLL_Zone
        End With
    End Sub

    Public Sub Berechnen_NWB_18599_9_2014()
    End Sub
    Public Sub Berechnen_NWB_18599_9_2014_Referenzgebaeude()
    End Sub

    ''' <summary>
    ''' Without an As clause the function returns Object, boxing either an Integer (1) or a Double.
    ''' For example, EnEV 10, Anlass 0, Raumsolltemperatur 1 and Berechnungsart 1 give 0.55 × 0.9 =
    ''' 0.495.
    ''' </summary>
    Public Function Auswahl_Multiplikator(EnEV As Integer, Anlass As Integer, Berechnungsart As Integer, Raumsolltemperatur As Integer)
        Select Case EnEV
            Case 5
                Auswahl_Multiplikator = 1
            ' For EnEV 6 or 8 with Anlass 0, Raumsolltemperatur 0 or 1 gives 0.75 and 2 gives 1;
            ' Anlass 1 gives 1 whatever the temperature.
            Case 6, 8
                Select Case Anlass
                    Case 0
                        Select Case Raumsolltemperatur
                            Case 0
                                Auswahl_Multiplikator = 0.75
                            Case 1
                                Auswahl_Multiplikator = 0.75
                            Case 2
                                Auswahl_Multiplikator = 1
                        End Select
                    Case 1
                        Auswahl_Multiplikator = 1
                End Select
            Case 10
                Select Case Anlass
                    Case 0
                        Select Case Raumsolltemperatur
                            Case 0
                                Auswahl_Multiplikator = 0.55
                            Case 1
                                Auswahl_Multiplikator = 0.55
                            Case 2
                                Auswahl_Multiplikator = 1
                        End Select
                    Case 1
                        Auswahl_Multiplikator = 1
                    Case 3
                    Case 4
                End Select
            ' Unlike EnEV 10, EnEV 12 and 14 give 0.55 for all three Raumsolltemperatur values
            ' when Anlass is 0.
            Case 12, 14
                Select Case Anlass
                    Case 0
                        Select Case Raumsolltemperatur
                            Case 0
                                Auswahl_Multiplikator = 0.55
                            Case 1
                                Auswahl_Multiplikator = 0.55
                            Case 2
                                Auswahl_Multiplikator = 0.55
                        End Select
                    Case 1
                        Auswahl_Multiplikator = 1
                    Case 3
                    Case 4
                End Select
        End Select

        ' The second step scales whatever the first step chose. Only Berechnungsart 1 changes it,
        ' by a factor of 0.9; 1 becomes 0.9 and 0.75 becomes 0.675.
        Select Case Berechnungsart
            Case 0
            Case 1
                Auswahl_Multiplikator = Auswahl_Multiplikator * 0.9
            Case 3
            Case 4
        End Select
    End Function

    ''' <summary>
    ''' Every EnEV value, including unlisted ones through Case Else, starts at 1. The result is
    ''' therefore 0.9 for Berechnungsart 1 and 1 otherwise; Anlass and Raumsolltemperatur are not
    ''' read.
    ''' </summary>
    Public Function Auswahl_Multiplikator_KfW(EnEV As Integer, Anlass As Integer, Berechnungsart As Integer, Raumsolltemperatur As Integer)
        Select Case EnEV
            Case 5
                Auswahl_Multiplikator_KfW = 1
            Case 6, 8
                Auswahl_Multiplikator_KfW = 1
            Case 10, 12, 14
                Auswahl_Multiplikator_KfW = 1
            Case Else
                Auswahl_Multiplikator_KfW = 1
        End Select

        Select Case Berechnungsart
            Case 0

            Case 1
                Auswahl_Multiplikator_KfW = Auswahl_Multiplikator_KfW * 0.9
        End Select
    End Function
#End Region
#Region "alte Lüftungsberechnung"


#End Region
#Region "Rechenfunktionen"
    ''' <summary>
    ''' Fills all twelve months and Jahr with the same value, 0 by default, giving a blank or
    ''' constant result record to start sums from.
    ''' </summary>
    Public Function Nullnummer(Optional Wert As Single = 0) As Class_Structure.VarErgebnisse
        Nullnummer.Januar = Wert
        Nullnummer.Februar = Wert
        Nullnummer.Maerz = Wert
        Nullnummer.April = Wert
        Nullnummer.Mai = Wert
        Nullnummer.Juni = Wert
        Nullnummer.Juli = Wert
        Nullnummer.August = Wert
        Nullnummer.September = Wert
        Nullnummer.Oktober = Wert
        Nullnummer.November = Wert
        Nullnummer.Dezember = Wert
        Nullnummer.Jahr = Wert
    End Function
    ''' <summary>
    ''' Month-by-month sum that ignores negative entries of the second record field by field. For
    ''' example, Januar 10 + 5 gives 15, but 10 + (−3) gives 10. Wert_1 is always taken as is, even
    ''' when negative.
    ''' </summary>
    Public Function Addition(Wert_1 As Class_Structure.VarErgebnisse, Wert_2 As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        If Wert_2.Januar >= 0 Then
            Addition.Januar = Wert_1.Januar + Wert_2.Januar
        Else
            Addition.Januar = Wert_1.Januar
        End If
        If Wert_2.Februar >= 0 Then
            Addition.Februar = Wert_1.Februar + Wert_2.Februar
        Else
            Addition.Februar = Wert_1.Februar
        End If
        If Wert_2.Maerz >= 0 Then
            Addition.Maerz = Wert_1.Maerz + Wert_2.Maerz
        Else
            Addition.Maerz = Wert_1.Maerz
        End If
        If Wert_2.April >= 0 Then
            Addition.April = Wert_1.April + Wert_2.April
        Else
            Addition.April = Wert_1.April
        End If
        If Wert_2.Mai >= 0 Then
            Addition.Mai = Wert_1.Mai + Wert_2.Mai
        Else
            Addition.Mai = Wert_1.Mai
        End If
        If Wert_2.Juni >= 0 Then
            Addition.Juni = Wert_1.Juni + Wert_2.Juni
        Else
            Addition.Juni = Wert_1.Juni
        End If
        If Wert_2.Juli >= 0 Then
            Addition.Juli = Wert_1.Juli + Wert_2.Juli
        Else
            Addition.Juli = Wert_1.Juli
        End If
        If Wert_2.August >= 0 Then
            Addition.August = Wert_1.August + Wert_2.August
        Else
            Addition.August = Wert_1.August
        End If
        If Wert_2.September >= 0 Then
            Addition.September = Wert_1.September + Wert_2.September
        Else
            Addition.September = Wert_1.September
        End If
        If Wert_2.Oktober >= 0 Then
            Addition.Oktober = Wert_1.Oktober + Wert_2.Oktober
        Else
            Addition.Oktober = Wert_1.Oktober
        End If
        If Wert_2.November >= 0 Then
            Addition.November = Wert_1.November + Wert_2.November
        Else
            Addition.November = Wert_1.November
        End If
        If Wert_2.Dezember >= 0 Then
            Addition.Dezember = Wert_1.Dezember + Wert_2.Dezember
        Else
            Addition.Dezember = Wert_1.Dezember
        End If
        ' Jahr is added on its own terms, not recomputed from the months, so it can differ from
        ' the sum of the months.
        If Wert_2.Jahr >= 0 Then
            Addition.Jahr = Wert_1.Jahr + Wert_2.Jahr
        Else
            Addition.Jahr = Wert_1.Jahr
        End If
    End Function
    ''' <summary>
    ''' The three-record overload adds every field, including Jahr, with no check for negative
    ''' values, unlike the two-record overload.
    ''' </summary>
    Public Function Addition(Wert_1 As Class_Structure.VarErgebnisse, Wert_2 As Class_Structure.VarErgebnisse, Wert_3 As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        Addition.Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar
        Addition.Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar
        Addition.Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz
        Addition.April = Wert_1.April + Wert_2.April + Wert_3.April
        Addition.Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai
        Addition.Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni
        Addition.Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli
        Addition.August = Wert_1.August + Wert_2.August + Wert_3.August
        Addition.September = Wert_1.September + Wert_2.September + Wert_3.September
        Addition.Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober
        Addition.November = Wert_1.November + Wert_2.November + Wert_3.November
        Addition.Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember
        Addition.Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr
    End Function
    ''' <summary>
    ''' Adds the second record scaled by Multiplikator. The sign test is made on the unscaled value,
    ''' so a negative multiplier is still applied to non-negative entries. For example, Januar 10 +
    ''' 4 × 0.5 gives 12, while 10 + (−4) × 0.5 gives 10.
    ''' </summary>
    Public Function Addition(Wert_1 As Class_Structure.VarErgebnisse, Wert_2 As Class_Structure.VarErgebnisse, Multiplikator As Single) As Class_Structure.VarErgebnisse
        If Wert_2.Januar >= 0 Then
            Addition.Januar = Wert_1.Januar + (Wert_2.Januar * Multiplikator)
        Else
            Addition.Januar = Wert_1.Januar
        End If
        If Wert_2.Februar >= 0 Then
            Addition.Februar = Wert_1.Februar + (Wert_2.Februar * Multiplikator)
        Else
            Addition.Februar = Wert_1.Februar
        End If
        If Wert_2.Maerz >= 0 Then
            Addition.Maerz = Wert_1.Maerz + (Wert_2.Maerz * Multiplikator)
        Else
            Addition.Maerz = Wert_1.Maerz
        End If
        If Wert_2.April >= 0 Then
            Addition.April = Wert_1.April + (Wert_2.April * Multiplikator)
        Else
            Addition.April = Wert_1.April
        End If
        If Wert_2.Mai >= 0 Then
            Addition.Mai = Wert_1.Mai + (Wert_2.Mai * Multiplikator)
        Else
            Addition.Mai = Wert_1.Mai
        End If
        If Wert_2.Juni >= 0 Then
            Addition.Juni = Wert_1.Juni + (Wert_2.Juni * Multiplikator)
        Else
            Addition.Juni = Wert_1.Juni
        End If
        If Wert_2.Juli >= 0 Then
            Addition.Juli = Wert_1.Juli + (Wert_2.Juli * Multiplikator)
        Else
            Addition.Juli = Wert_1.Juli
        End If
        If Wert_2.August >= 0 Then
            Addition.August = Wert_1.August + (Wert_2.August * Multiplikator)
        Else
            Addition.August = Wert_1.August
        End If
        If Wert_2.September >= 0 Then
            Addition.September = Wert_1.September + (Wert_2.September * Multiplikator)
        Else
            Addition.September = Wert_1.September
        End If
        If Wert_2.Oktober >= 0 Then
            Addition.Oktober = Wert_1.Oktober + (Wert_2.Oktober * Multiplikator)
        Else
            Addition.Oktober = Wert_1.Oktober
        End If
        If Wert_2.November >= 0 Then
            Addition.November = Wert_1.November + (Wert_2.November * Multiplikator)
        Else
            Addition.November = Wert_1.November
        End If
        If Wert_2.Dezember >= 0 Then
            Addition.Dezember = Wert_1.Dezember + (Wert_2.Dezember * Multiplikator)
        Else
            Addition.Dezember = Wert_1.Dezember
        End If
        If Wert_2.Jahr >= 0 Then
            Addition.Jahr = Wert_1.Jahr + (Wert_2.Jahr * Multiplikator)
        Else
            Addition.Jahr = Wert_1.Jahr
        End If
    End Function
    ''' <summary>
    ''' Scales all thirteen fields, Jahr included, by the same factor, with no sign check.
    ''' </summary>
    Public Function Multiplikation(Wert_1 As Class_Structure.VarErgebnisse, Multiplikator As Single) As Class_Structure.VarErgebnisse
        Multiplikation.Januar = Wert_1.Januar * Multiplikator
        Multiplikation.Februar = Wert_1.Februar * Multiplikator
        Multiplikation.Maerz = Wert_1.Maerz * Multiplikator
        Multiplikation.April = Wert_1.April * Multiplikator
        Multiplikation.Mai = Wert_1.Mai * Multiplikator
        Multiplikation.Juni = Wert_1.Juni * Multiplikator
        Multiplikation.Juli = Wert_1.Juli * Multiplikator
        Multiplikation.August = Wert_1.August * Multiplikator
        Multiplikation.September = Wert_1.September * Multiplikator
        Multiplikation.Oktober = Wert_1.Oktober * Multiplikator
        Multiplikation.November = Wert_1.November * Multiplikator
        Multiplikation.Dezember = Wert_1.Dezember * Multiplikator
        Multiplikation.Jahr = Wert_1.Jahr * Multiplikator
    End Function
    ''' <summary>
    ''' Adds the twelve monthly fields and leaves out Jahr, so the total is rebuilt from the months
    ''' whatever value Jahr holds.
    ''' </summary>
    Public Function Jahressumme(Wert As Class_Structure.VarErgebnisse) As Single
        Jahressumme = Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember
    End Function
#End Region
End Module
