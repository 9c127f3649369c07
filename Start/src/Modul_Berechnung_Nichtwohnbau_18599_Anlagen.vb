Imports DLL_Structure.Class_Structure

Partial Module Modul_Berechnung_Nichtwohnbau_18599

#Region "Teil 8 und Teil 5 im Mehrzonenmodell"

    ' Each routine runs over every active, named zone, like Berechnen_NWB_18599_5_2014 and
    ' Berechnen_NWB_18599_7_2025, and calculates the five system groups of the zone in turn on
    ' the same DLL_Zone. The single-zone siblings (_Einzonengebaeude) pass the same values for
    ' slot (1, 0). The reference building works on VB_Zonen_Referenzgebaeude and its result
    ' arrays, with the usage profiles and shares of the actual zone.

    Public Sub Berechnen_NWB_18599_8_2025()
        ' Each public entry point only fixes the standard year and the building variant; all work
        ' happens in Berechnen_NWB_18599_8_Zonen or Berechnen_NWB_18599_5_Zonen, so a change to
        ' the calculation belongs there and holds for all six hot-water and four heating variants.
        Berechnen_NWB_18599_8_Zonen(2025, False)
    End Sub

    Public Sub Berechnen_NWB_18599_8_2025_Referenzgebaeude()
        ' Referenz = True switches every array the routine reads and writes to the
        ' reference-building set, while the zone list, usage profiles and shares still come from
        ' VB_Zonen.
        Berechnen_NWB_18599_8_Zonen(2025, True)
    End Sub

    Public Sub Berechnen_NWB_18599_8_2018()
        Berechnen_NWB_18599_8_Zonen(2018, False)
    End Sub

    Public Sub Berechnen_NWB_18599_8_2018_Referenzgebaeude()
        Berechnen_NWB_18599_8_Zonen(2018, True)
    End Sub

    Public Sub Berechnen_NWB_18599_8_2014()
        ' 2014 is also the fallback: Berechnen_NWB_18599_8_Zonen builds the 2014 class for any
        ' year that is neither 2025 nor 2018.
        Berechnen_NWB_18599_8_Zonen(2014, False)
    End Sub

    Public Sub Berechnen_NWB_18599_8_2014_Referenzgebaeude()
        Berechnen_NWB_18599_8_Zonen(2014, True)
    End Sub

    Public Sub Berechnen_NWB_18599_5_2025()
        Berechnen_NWB_18599_5_Zonen(2025, False)
    End Sub

    Public Sub Berechnen_NWB_18599_5_2025_Referenzgebaeude()
        Berechnen_NWB_18599_5_Zonen(2025, True)
    End Sub

    Public Sub Berechnen_NWB_18599_5_2018()
        ' Part 5 has no 2014 entry point; Berechnen_NWB_18599_5_Zonen uses the 2018 class for
        ' every year other than 2025.
        Berechnen_NWB_18599_5_Zonen(2018, False)
    End Sub

    Public Sub Berechnen_NWB_18599_5_2018_Referenzgebaeude()
        Berechnen_NWB_18599_5_Zonen(2018, True)
    End Sub

    ''' <summary>
    ''' Hot water (part 8). Storage and generator take the heating balance temperature of the zone
    ''' they stand in; the heating results of the same group give the transfer and output values.
    ''' </summary>
    Private Sub Berechnen_NWB_18599_8_Zonen(ByVal Jahr As Integer, ByVal Referenz As Boolean)
        ' If returns the module array itself, not a copy, so Zonen, Eingaben and Ergebnisse alias
        ' the global arrays and every write below lands in them directly.
        Dim Zonen() As VarZonen = If(Referenz, VB_Zonen_Referenzgebaeude, VB_Zonen)
        Dim Eingaben(,) As VarWarmwasser = If(Referenz, VB_Zonen_Referenzgebaeude_Eingaben_Warmwasser, VB_Zonen_Eingaben_Warmwasser)
        Dim Ergebnisse(,) As VarWarmwasserErgebnisse = If(Referenz, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser, VB_Zonen_Ergebnisse_Warmwasser)
        ' Heizung holds the part 5 results, and part 5 in turn reads the hot-water results written
        ' here, so whichever of the two runs first works with what the other stored on its
        ' previous run.
        Dim Heizung(,) As VarHeizungErgebnisse = If(Referenz, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung, VB_Zonen_Ergebnisse_Heizung)
        Dim Anlass As Integer = CInt(If(Referenz, VB_Allgemein.Nichtwohnbau_Referenzgebaeude, VB_Allgemein.Nichtwohnbau).Anlass_der_Berechnung)

        For Zone As Integer = 1 To CInt(VB_Anzahl_Zonen)
            ' Whether a zone is calculated is decided from VB_Zonen even in the reference run, so
            ' both variants cover the same zones, and the slots of skipped zones keep their old
            ' contents.
            If Not (VB_Zonen(Zone).Aktiv And VB_Zonen(Zone).Bezeichnung <> "") Then Continue For

            ' DLL is typed Object, so every member access below is late-bound and resolved at run
            ' time; a misspelled member only fails when its line executes. A new instance is
            ' created for each zone.
            Dim DLL As Object
            Select Case Jahr
                Case 2025 : DLL = New DLL_18599.Class_18599_8_2025
                Case 2018 : DLL = New DLL_18599.Class_18599_8_2018
                Case Else : DLL = New DLL_18599.Class_18599_8_2014
            End Select

            With DLL
                .Konstante = VB_Konstante
                ' Konstante is handed over before Clear and all other inputs after it, so each
                ' zone starts from a cleared object that holds the shared constants.
                .Clear()
                .DLL_Ein_Zonen_Modell = False
                .DLL_Anlass_Berechnung = Anlass
                If Jahr = 2025 Then .DLL_Gesetz = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                ' The reference flag is set only when Referenz is True and the actual building's
                ' Anbau_P9_A4 is False; otherwise the DLL keeps whatever Clear left.
                If Referenz And VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then .DLL_Referenzgebaeude = True
                .DLL_Nutzungsrandbedingung_Normal = VB_Zonen(Zone).Nutzungsprofil_Normal_Nr
                .DLL_Nutzungsrandbedingung_WE = VB_Zonen(Zone).Nutzungsprofil_WE_Nr
                ' DLL_Zone is set once per zone; the five group calculations all work on this same
                ' zone inside the DLL, so each group sees what the earlier groups changed, and the
                ' final state is written back after the loop.
                .DLL_Zone = Zonen(Zone)

                For Gruppe As Integer = 0 To 4
                    ' Anlage is read from Zonen(Zone), the zone as it stood before this run, not
                    ' from .DLL_Zone. Its Speicher_Zone and Erzeuger_Zone index Zonen and must be
                    ' valid zone numbers; a storage or generator standing in another zone takes
                    ' that zone's heating balance temperatures.
                    Dim Anlage As VarWarmwasser = Zonen(Zone).Warmwasser(Gruppe)
                    .DLL_Anlagennummer = Gruppe
                    .DLL_Anteil = VB_Zonen(Zone).Warmwasser_Anteil(Gruppe)
                    .DLL_v_i_Speicher_Normal = Zonen(CInt(Anlage.Speicher_Zone)).Bilanzinnentemperatur_Heiz_Normal
                    .DLL_v_i_Speicher_WE = Zonen(CInt(Anlage.Speicher_Zone)).Bilanzinnentemperatur_Heiz_WE
                    .DLL_v_i_Erzeuger_Normal = Zonen(CInt(Anlage.Erzeuger_Zone)).Bilanzinnentemperatur_Heiz_Normal
                    .DLL_v_i_Erzeuger_WE = Zonen(CInt(Anlage.Erzeuger_Zone)).Bilanzinnentemperatur_Heiz_WE
                    .DLL_V_HK_m_g_Normal = Heizung(Zone, Gruppe).V_HK_m_g_Normal
                    .DLL_V_HK_m_g_WE = Heizung(Zone, Gruppe).V_HK_m_g_WE

                    ' Only 2025 and 2018 pass the heating output without solar deduction; the 2014
                    ' class gets no such input and is called with the plain integers 1 and 2. Each
                    ' year calculates normal use first, then the residential part.
                    Select Case Jahr
                        Case 2025
                            .DLL_Q_h_outg_Normal = Heizung(Zone, Gruppe).Q_h_outg_ohne_Solarabzug_Normal
                            .DLL_Q_h_outg_WE = Heizung(Zone, Gruppe).Q_h_outg_ohne_Solarabzug_WE
                            .Berechnung(DLL_18599.Class_18599_8_2025.VarNutzung.Normal)
                            .Berechnung(DLL_18599.Class_18599_8_2025.VarNutzung.Wohneinheit)
                        Case 2018
                            .DLL_Q_h_outg_Normal = Heizung(Zone, Gruppe).Q_h_outg_ohne_Solarabzug_Normal
                            .DLL_Q_h_outg_WE = Heizung(Zone, Gruppe).Q_h_outg_ohne_Solarabzug_WE
                            .Berechnung(DLL_18599.Class_18599_8_2018.VarNutzung.Normalnutzung)
                            .Berechnung(DLL_18599.Class_18599_8_2018.VarNutzung.Wohnungsnutzung)
                        Case Else
                            .Berechnung(1)
                            .Berechnung(2)
                    End Select

                    ' Once both uses of a group are done, the group's possibly changed input and
                    ' the DLL's current result object are copied into slot (Zone, Gruppe); read
                    ' after the next group, they would hold that group's values instead.
                    Eingaben(Zone, Gruppe) = .DLL_Zone.Warmwasser(Gruppe)
                    Ergebnisse(Zone, Gruppe) = .DLL_Zone_Ergebnisse
                Next

                ' The zone with all five groups applied replaces the array entry, which changes
                ' VB_Zonen or VB_Zonen_Referenzgebaeude through the alias.
                Zonen(Zone) = .DLL_Zone
            End With
        Next
    End Sub

    ''' <summary>
    ''' Heating (part 5). The hot-water values of all five groups are passed first, then each
    ''' heating group is calculated with the generator temperature of the zone it stands in.
    ''' </summary>
    Private Sub Berechnen_NWB_18599_5_Zonen(ByVal Jahr As Integer, ByVal Referenz As Boolean)
        Dim Zonen() As VarZonen = If(Referenz, VB_Zonen_Referenzgebaeude, VB_Zonen)
        Dim Eingaben(,) As VarHeizung = If(Referenz, VB_Zonen_Referenzgebaeude_Eingaben_Heizung, VB_Zonen_Eingaben_Heizung)
        Dim Ergebnisse(,) As VarHeizungErgebnisse = If(Referenz, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung, VB_Zonen_Ergebnisse_Heizung)
        ' Part 5 reads the part 8 results; the note on the heating results in the hot-water
        ' routine explains how the order of the two matters.
        Dim Warmwasser(,) As VarWarmwasserErgebnisse = If(Referenz, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser, VB_Zonen_Ergebnisse_Warmwasser)
        Dim Anlass As Integer = CInt(If(Referenz, VB_Allgemein.Nichtwohnbau_Referenzgebaeude, VB_Allgemein.Nichtwohnbau).Anlass_der_Berechnung)

        For Zone As Integer = 1 To CInt(VB_Anzahl_Zonen)
            If Not (VB_Zonen(Zone).Aktiv And VB_Zonen(Zone).Bezeichnung <> "") Then Continue For

            Dim DLL As Object
            ' Every year other than 2025 uses the 2018 class.
            If Jahr = 2025 Then DLL = New DLL_18599.Class_18599_5_2025 Else DLL = New DLL_18599.Class_18599_5_2018

            With DLL
                .Konstante = VB_Konstante
                .Clear()
                .DLL_Anlass_Berechnung = Anlass
                If Referenz And VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = False Then .DLL_Referenzgebaeude = True
                .DLL_Nutzungsrandbedingung_Normal = VB_Zonen(Zone).Nutzungsprofil_Normal_Nr
                .DLL_Nutzungsrandbedingung_WE = VB_Zonen(Zone).Nutzungsprofil_WE_Nr

                ' Hot-water demand and the solar contributions are taken from group 0 only, while
                ' the operating times below are passed for all five groups.
                .DLL_Q_w_b = Warmwasser(Zone, 0).q_w_b
                .DLL_Q_h_sol_Nutz = Warmwasser(Zone, 0).Q_h_sol_Normal
                .DLL_Q_h_sol_WE = Warmwasser(Zone, 0).Q_h_sol_WE
                .DLL_Q_h_sol_aux_Nutz = Warmwasser(Zone, 0).Q_h_sol_aux_Normal
                .DLL_Q_h_sol_aux_WE = Warmwasser(Zone, 0).Q_h_sol_aux_WE
                ' The DLL's array inputs are indexed 0 to 4 like the groups; each slot gets that
                ' group's daily and single or combined generator operating times for both uses.
                For Gruppe As Integer = 0 To 4
                    .DLL_t_w_100_Nutz(Gruppe) = Warmwasser(Zone, Gruppe).t_w_Pn_day_Normal
                    .DLL_t_w_100_WE(Gruppe) = Warmwasser(Zone, Gruppe).t_w_Pn_day_WE
                    .DLL_t_w_gen_op_sng_Nutz(Gruppe) = Warmwasser(Zone, Gruppe).t_w_gen_op_sng_Normal
                    .DLL_t_w_gen_op_combi_Nutz(Gruppe) = Warmwasser(Zone, Gruppe).t_w_gen_op_combi_Normal
                    .DLL_t_w_gen_op_sng_WE(Gruppe) = Warmwasser(Zone, Gruppe).t_w_gen_op_sng_WE
                    .DLL_t_w_gen_op_combi_WE(Gruppe) = Warmwasser(Zone, Gruppe).t_w_gen_op_combi_WE
                Next
                ' Only the 2025 class receives the legislation, the January outdoor temperature
                ' from the constants and the January hot-water output of group 0 after solar
                ' deduction for both uses.
                If Jahr = 2025 Then
                    .DLL_Gesetz = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                    .DLL_theta_e_min = VB_Konstante.Strahlungsintensitaet.Temperatur.Januar
                    .DLL_Q_w_outg_max_Nutz = Warmwasser(Zone, 0).Q_w_outg_mit_Solarabzug_Normal.Januar
                    .DLL_Q_w_outg_max_WE = Warmwasser(Zone, 0).Q_w_outg_mit_Solarabzug_WE.Januar
                End If

                ' The zone is handed over after all hot-water inputs and is then shared by the
                ' five group calculations, as in part 8.
                .DLL_Zone = Zonen(Zone)

                For Gruppe As Integer = 0 To 4
                    ' The generator zone is read from Zonen(Zone), the state before this run, and
                    ' indexes Zonen; each group's generator takes that zone's heating balance
                    ' temperatures.
                    Dim Erzeuger_Zone As Integer = CInt(Zonen(Zone).Heizung(Gruppe).Erzeuger_Zone)
                    .DLL_Anlagennummer = Gruppe
                    .DLL_Anteil = VB_Zonen(Zone).Heizung_Anteil(Gruppe)
                    .DLL_v_i_Erzeuger_Normal = Zonen(Erzeuger_Zone).Bilanzinnentemperatur_Heiz_Normal
                    .DLL_v_i_Erzeuger_WE = Zonen(Erzeuger_Zone).Bilanzinnentemperatur_Heiz_WE

                    If Jahr = 2025 Then
                        .Berechnung(DLL_18599.Class_18599_5_2025.VarNutzung.Normal_Wohnen)
                        .Berechnung(DLL_18599.Class_18599_5_2025.VarNutzung.Wohnen)
                    Else
                        .Berechnung(DLL_18599.Class_18599_5_2018.VarNutzung.Normal)
                        .Berechnung(DLL_18599.Class_18599_5_2018.VarNutzung.WE)
                    End If

                    ' Stored for each group right after its calculation, before the next group
                    ' changes the DLL's state.
                    Eingaben(Zone, Gruppe) = .DLL_Zone.Heizung(Gruppe)
                    Ergebnisse(Zone, Gruppe) = .DLL_Zone_Ergebnisse
                Next

                ' Writes the zone back through the alias into VB_Zonen or
                ' VB_Zonen_Referenzgebaeude.
                Zonen(Zone) = .DLL_Zone
            End With
        Next
    End Sub

#End Region

#Region "Ungeregelte Wärmeeinträge im Mehrzonenmodell"

    ''' <summary>
    ''' Sums for each zone the distribution, storage and generation losses of its five hot-water
    ''' and heating groups, as the single-zone routine does for slot (1, 0).
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Ungeregelte_Waermeeintraege()
        Ungeregelte_Waermeeintraege_Zonen(VB_Zonen, VB_Zonen_Ergebnisse_Warmwasser, VB_Zonen_Ergebnisse_Heizung)
    End Sub

    Public Sub Berechnen_NWB_18599_Ungeregelte_Waermeeintraege_Referenzgebaeude()
        Ungeregelte_Waermeeintraege_Zonen(VB_Zonen_Referenzgebaeude, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung)
    End Sub

    ''' <summary>
    ''' Zonen and the result arrays are passed ByVal, but arrays are references, so the sums written
    ''' into Zonen(Zone) reach the caller's array. Every zone from 1 to VB_Anzahl_Zonen is summed,
    ''' with no active or name check.
    ''' </summary>
    Private Sub Ungeregelte_Waermeeintraege_Zonen(ByVal Zonen() As VarZonen, ByVal Warmwasser(,) As VarWarmwasserErgebnisse, ByVal Heizung(,) As VarHeizungErgebnisse)
        For Zone As Integer = 1 To CInt(VB_Anzahl_Zonen)
            With Zonen(Zone)
                ' Both sums are reset before accumulating; without this a second call would add
                ' onto the previous totals.
                .Summe_ungeregelte_Waermeertraege_Source_Normal = Nullnummer(0)
                .Summe_ungeregelte_Waermeertraege_Source_WE = Nullnummer(0)
                For Gruppe As Integer = 0 To 4
                    ' For each group, the distribution, storage and generation losses of hot water
                    ' and then of heating are added month by month. Example: hot-water losses 10,
                    ' 5, 3 and heating losses 20, 8, 4 in one month for group 0, with zeros
                    ' elsewhere, give a normal sum of 50 for that month.
                    .Summe_ungeregelte_Waermeertraege_Source_Normal = Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, Addition(Warmwasser(Zone, Gruppe).Q_w_d_l_Normal, Warmwasser(Zone, Gruppe).Q_w_s_l_Normal, Warmwasser(Zone, Gruppe).Q_w_g_l_Normal))
                    .Summe_ungeregelte_Waermeertraege_Source_WE = Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, Addition(Warmwasser(Zone, Gruppe).Q_w_d_l_WE, Warmwasser(Zone, Gruppe).Q_w_s_l_WE, Warmwasser(Zone, Gruppe).Q_w_g_l_WE))
                    .Summe_ungeregelte_Waermeertraege_Source_Normal = Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, Addition(Heizung(Zone, Gruppe).Q_h_d_l_Normal, Heizung(Zone, Gruppe).Q_h_s_l_Normal, Heizung(Zone, Gruppe).Q_h_g_l_Normal))
                    .Summe_ungeregelte_Waermeertraege_Source_WE = Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, Addition(Heizung(Zone, Gruppe).Q_h_d_l_WE, Heizung(Zone, Gruppe).Q_h_s_l_WE, Heizung(Zone, Gruppe).Q_h_g_l_WE))
                Next
                ' The yearly value is recomputed from the monthly sums once all groups are in,
                ' instead of being taken from the additions.
                .Summe_ungeregelte_Waermeertraege_Source_Normal.Jahr = Jahressumme(.Summe_ungeregelte_Waermeertraege_Source_Normal)
                .Summe_ungeregelte_Waermeertraege_Source_WE.Jahr = Jahressumme(.Summe_ungeregelte_Waermeertraege_Source_WE)
            End With
        Next
    End Sub

#End Region

End Module
