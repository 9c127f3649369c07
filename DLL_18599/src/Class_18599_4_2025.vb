' Computes the monthly and annual lighting energy of one building zone for either its normal-use
' or its weekend profile. Inputs are installed lighting power, window daylight geometry, presence
' detection and daylight control. Berechnung is the entry point: it can swap in a fixed reference
' lighting setup, then runs Berechnung_Teil_4 for the use demand and Berechnung_Endenergie for
' final and primary energy, and clears the results when the zone has no lighting. All state sits
' in public fields: the caller fills DLL_Zone, DLL_Bauteil_Fenster and Konstante, and results land
' both in DLL_Zone_Ergebnisse and back in the Q_l_b fields of DLL_Zone. The helpers below are
' lookup tables, piecewise linear interpolations and month-by-month arithmetic on VarErgebnisse
' records.
Imports DLL_Structure.Class_Structure

''' <summary>
''' An instance holds one zone at a time. The usual order is Clear, then fill the window array and
''' the zone, then call Berechnung once per usage kind. Each call writes into DLL_Zone, so the zone
''' record should be reloaded before a fresh run.
''' </summary>
Public Class Class_18599_4_2025
    ''' <summary>
    ''' Supplies the day count of each month for the monthly split in Berechnung_Teil_4, and the
    ''' Primaerenergiefaktor table read at entry 10 in Berechnung_Endenergie. It must be filled
    ''' before Berechnung runs.
    ''' </summary>
    Public Konstante As VarKonstante
    ''' <summary>
    ''' Upper index used both by ReDim in Clear and by the window loops. The array therefore has
    ''' indices 0 through 500, which is 501 slots, and each loop visits all of them.
    ''' </summary>
    Private Anzahl_Bauteil_Fenster As Single = 500
    ''' <summary>
    ''' Zone input record, which the calculation also mutates. Berechnung_Teil_4 writes
    ''' Bilanzanteil_Normal, Bilanzanteil_WE and the monthly Q_l_b values into it.
    ''' Einstellung_Referenzanlage overwrites its Beleuchtung settings, and Berechnung_Endenergie
    ''' replaces Q_l_b with the reduced final values.
    ''' </summary>
    Public DLL_Zone As VarZonen
    ''' <summary>
    ''' Output record that collects the monthly final, calorific and primary energy together with
    ''' the intermediate factors of the last run for each usage kind.
    ''' </summary>
    Public DLL_Zone_Ergebnisse As VarBeleuchtungErgebnisse
    ''' <summary>
    ''' Use-profile code for normal use. In reference mode it is matched against fixed code lists:
    ''' one picks the 1.12 or 0.84 power scaling, the other decides whether a presence detector is
    ''' assumed.
    ''' </summary>
    Public DLL_Nutzungsrandbedingung_Normal As Single
    ''' <summary>
    ''' Same as DLL_Nutzungsrandbedingung_Normal, but consulted when the weekend usage kind is
    ''' calculated.
    ''' </summary>
    Public DLL_Nutzungsrandbedingung_WE As Single
    ''' <summary>
    ''' Window records of the building. Only entries with Zone_Bauteillage = 1 take part in the zone
    ''' calculation, and the per-window results I_Tr, I_Rt, I_V, D_Rb, C_TL_Vers_SNA, C_TL_Vers and
    ''' C_TL_kon are written back into these entries.
    ''' </summary>
    Public DLL_Bauteil_Fenster() As VarBTFenster
    ''' <summary>
    ''' When True, Berechnung first installs the reference lighting. Berechnung_Teil_4 then scales
    ''' the table power and reads the window's _Referenz daylight fields, and Berechnung_Endenergie
    ''' ignores imported demand values.
    ''' </summary>
    Public DLL_Referenzgebaeude As Boolean = False
    ''' <summary>
    ''' Selects which profile, result fields and profile code a run uses. Nutz and Normal share the
    ''' value 1, so either name picks the normal-use branches. Any other value matches no Case, and
    ''' the branches that depend on the usage kind are skipped.
    ''' </summary>
    Enum VarNutzung As Long
        Nutz = 1
        Normal = Nutz
        WE = 2
    End Enum

    ''' <summary>
    ''' Must run before the first Berechnung: the window loops read indices 0 to 500
    ''' unconditionally, so the array has to exist with at least that many slots. ReDim without
    ''' Preserve also discards all earlier window entries.
    ''' </summary>
    Public Sub Clear()
        ReDim DLL_Bauteil_Fenster(Anzahl_Bauteil_Fenster)
    End Sub
    ''' <summary>
    ''' Order matters here. The reference setup has to be in place before Berechnung_Teil_4 reads
    ''' the lighting settings. Berechnung_Endenergie works on the Q_l_b values that
    ''' Berechnung_Teil_4 has just stored. The final zero-out runs last, so it overrides anything
    ''' computed for a zone without lighting.
    ''' </summary>
    Public Sub Berechnung(Nutzung As VarNutzung)
        ' Copies the zone's monthly values as they stand before this run. No later step in the
        ' class writes these two result fields again, so they reflect the input state, not the
        ' newly computed demand.
        DLL_Zone_Ergebnisse.Q_l_b_Normal = DLL_Zone.Q_l_b_Normal
        DLL_Zone_Ergebnisse.Q_l_b_WE = DLL_Zone.Q_l_b_WE
        ' Overwrites the lighting settings of DLL_Zone in place, so after a reference run the zone
        ' no longer holds the user's own lighting data.
        If DLL_Referenzgebaeude = True Then
            Einstellung_Referenzanlage(Nutzung)

        End If

        ' Produces the monthly use demand in DLL_Zone.Q_l_b_Normal or Q_l_b_WE, which the next
        ' step consumes.
        Berechnung_Teil_4(Nutzung)

        ' Turns the demand from the previous step into final, calorific and primary energy.
        Berechnung_Endenergie(Nutzung)

        Berechnung_EE_Klassen(Nutzung)

        With DLL_Zone
            Select Case Nutzung
                Case VarNutzung.Nutz
                    ' A zone with Beleuchtung_Nr 0 has no lighting assigned. Every monthly field
                    ' and every stored factor for normal use is reset to zero after the
                    ' calculation, including the zone's own Q_l_b_Normal.
                    If .Beleuchtung_Nr = 0 Then
                        .Q_l_b_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_l_f_BW_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_l_f_HW_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_p_j = 0
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_C_TL_Vers = 0
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_C_TL_kon = 0
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_F_Prae = 0
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_F_TL = 0
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_t_eff_Tag_TL = 0
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_t_eff_Tag_KTL = 0
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_t_eff_Nacht = 0
                    End If

                Case VarNutzung.WE
                    ' The weekend results are also cleared when weekend lighting is switched off,
                    ' even if a lighting system is assigned. Either condition alone is enough.
                    If .Beleuchtung_WE_eingeschaltet = False Or .Beleuchtung_Nr = 0 Then
                        .Q_l_b_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_l_f_BW_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_l_f_HW_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_l_p_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_l_b_WE_p_j = 0
                        DLL_Zone_Ergebnisse.Q_l_b_WE_C_TL_Vers = 0
                        DLL_Zone_Ergebnisse.Q_l_b_WE_C_TL_kon = 0
                        DLL_Zone_Ergebnisse.Q_l_b_WE_F_Prae = 0
                        DLL_Zone_Ergebnisse.Q_l_b_WE_F_TL = 0
                        DLL_Zone_Ergebnisse.Q_l_b_WE_t_eff_Tag_TL = 0
                        DLL_Zone_Ergebnisse.Q_l_b_WE_t_eff_Tag_KTL = 0
                        DLL_Zone_Ergebnisse.Q_l_b_WE_t_eff_Nacht = 0
                    End If
            End Select

        End With


    End Sub

    ''' <summary>
    ''' Builds the annual use demand from three parts: the installed power P_L_Ges, a zone area
    ''' split into a daylit part A_TL_Ber and a remainder A_Nf, and effective hours reduced by
    ''' presence and daylight factors. That annual value is then split into months. Any exception is
    ''' caught and shown in a message box, leaving whatever fields were written so far.
    ''' </summary>
    Public Sub Berechnung_Teil_4(Nutzung As VarNutzung)
        Try


            Dim i As Single

            Dim A_Nf As Single
            Dim A_TL_Ber As Single
            Dim h_n As Single
            Dim h_n_eff As Single
            Dim A_F As Single

            ' Monthly weighting applied to the annual value. Its fields are set only for
            ' Monatsverteilung codes 0 and 1 below.
            Dim Monatsverteilung As VarErgebnisse

            Dim P_L_Ges As Single

            Dim E_NG_Ber_Summe_j As Single
            Dim t_Nutz_Tag As Single
            Dim t_Nutz_Nacht As Single
            Dim Anwesenheit As Single
            Dim Praesenzmelder As Single
            Dim F_Prae As Single
            Dim F_TL As Single


            ' In VB.NET the As Single at the end of the line types all three variables.
            Dim t_TL_j_Tag, t_TL_j_NA, t_KTL_j_Tag As Single

            With DLL_Zone
                ' The normal-use share of the year is always taken from the normal profile's day
                ' count, and the weekend share is its complement. For example, 250 use days give
                ' 250/365 = 0.6849 for normal use and 0.3151 for the weekend.
                .Bilanzanteil_Normal = .Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365
                .Bilanzanteil_WE = 1 - .Bilanzanteil_Normal


                'Tabelle 9
                'Berechnung der Tageslichtversorgung 

                A_TL_Ber = 0
                ' Total window area of the zone, used later to give each window a share of the
                ' daylit area that is proportional to its own area.
                Dim A_TL_Ber_alle As Single = 0
                Dim A_TL_Ber_je_Bauteil As Single


                ' First pass over the windows: it only sums the total window area and the daylit
                ' floor area. The second loop below repeats the same h_n and h_n_eff rules, so a
                ' change to those rules must be made in both places.
                For i = 0 To Anzahl_Bauteil_Fenster
                    If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then
                        A_TL_Ber_alle = A_TL_Ber_alle + DLL_Bauteil_Fenster(i).Flaeche

                        ' Height of the window head above the floor, from sill height plus window
                        ' height. Windows with Berechnungsart 2 use a fixed 2.5 instead.
                        h_n = DLL_Bauteil_Fenster(i).Bruestungshoehe + DLL_Bauteil_Fenster(i).Fensterhoehe
                        If DLL_Bauteil_Fenster(i).Berechnungsart = 2 Then
                            h_n = 2.5
                        End If
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                ' The daylit depth is 2.5 times the head height above the working
                                ' plane of the active profile. For example, sill 0.9 plus window
                                ' 1.5 gives h_n 2.4, and a working plane at 0.8 gives 2.5 × 1.6 =
                                ' 4.0.
                                h_n_eff = 2.5 * (h_n - .Nutzungsprofil_Normal.Hoehe_der_Nutzebene)
                            Case VarNutzung.WE
                                h_n_eff = 2.5 * (h_n - .Nutzungsprofil_WE.Hoehe_der_Nutzebene)
                        End Select


                        ' Limits the depth to the daylight zone depth entered for the window. With
                        ' a depth of 3.0, the 4.0 from the example becomes 3.0.
                        If h_n_eff > DLL_Bauteil_Fenster(i).Tageslichtbereich_Tiefe Then
                            h_n_eff = DLL_Bauteil_Fenster(i).Tageslichtbereich_Tiefe
                        End If

                        ' Daylit area of this window is its daylight width times the limited
                        ' depth. A 6.0 wide area at depth 4.0 adds 24.0 to A_TL_Ber.
                        A_TL_Ber = A_TL_Ber + DLL_Bauteil_Fenster(i).Tageslichtbereich_Breite * h_n_eff

                    End If

                Next i


                ' An explicitly entered daylit area replaces the geometric sum entirely. The
                ' per-window shares below are then scaled from this value.
                If .Beleuchtung_Detailwerte.Tageslichtbereich_Aktiv = True Then
                    A_TL_Ber = .Beleuchtung_Detailwerte.Tageslichtbereich_ATL

                End If

                ' The daylit area can never exceed the zone's net floor area, so in a small room
                ' the sum of window strips is cut back to the room size.
                If A_TL_Ber > .Nettoflaeche Then
                    A_TL_Ber = .Nettoflaeche

                End If


                ' The remaining area is lit without daylight credit. The clamp keeps it at zero
                ' when the daylit area fills the room.
                A_Nf = .Nettoflaeche - A_TL_Ber
                If A_Nf < 0 Then
                    A_Nf = 0

                End If

                ' Selects how the specific lighting power is found. Code 0 derives it from three
                ' weighted lighting systems through Tabelle_1 to Tabelle_3, and code 2 takes the
                ' rating value directly.
                Select Case .Beleuchtung.Berechnungsart
                    Case 0

                        Dim P_L_1 As Single
                        ' Tabelle_1 returns a base value per lighting type and Tabelle_2 a lamp
                        ' factor per lamp type. Codes outside those tables give 0, which makes
                        ' this system's contribution 0.
                        P_L_1 = Tabelle_1(.Beleuchtung.Beleuchtungsart_1)
                        Dim P_B_1 As Single
                        P_B_1 = Tabelle_2(.Beleuchtung.Lampenart_1)
                        Dim k_A_1 As Single
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                k_A_1 = Tabelle_3(.Beleuchtung.Beleuchtungsart_1, .Nutzungsprofil_Normal.Raumindex)

                                ' Power of system 1 is the base value times the required
                                ' maintained illuminance times the reduction factor, lamp factor
                                ' and room-index factor. For example, type 1 (0.06) at 500,
                                ' reduction 1, lamp factor 1 and k_A 0.9 gives 0.06 × 500 × 0.9 =
                                ' 27.
                                P_L_Ges = P_L_1 * .Nutzungsprofil_Normal.Wartungswert_der_Beleuchtung_erforderlich * .Nutzungsprofil_Normal.Minderungsfaktor * P_B_1 * k_A_1
                            Case VarNutzung.WE
                                k_A_1 = Tabelle_3(.Beleuchtung.Beleuchtungsart_1, .Nutzungsprofil_WE.Raumindex)

                                P_L_Ges = P_L_1 * .Nutzungsprofil_WE.Wartungswert_der_Beleuchtung_erforderlich * .Nutzungsprofil_WE.Minderungsfaktor * P_B_1 * k_A_1
                        End Select

                        ' Systems 2 and 3 repeat the same product with their own type and lamp
                        ' codes. Their result only matters through the percentage shares applied
                        ' below.
                        Dim P_L_2 As Single
                        P_L_2 = Tabelle_1(.Beleuchtung.Beleuchtungsart_2)
                        Dim P_B_2 As Single
                        P_B_2 = Tabelle_2(.Beleuchtung.Lampenart_2)
                        Dim k_A_2 As Single
                        Dim P_L_Ges_2 As Single
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                k_A_2 = Tabelle_3(.Beleuchtung.Beleuchtungsart_2, .Nutzungsprofil_Normal.Raumindex)
                                P_L_Ges_2 = P_L_2 * .Nutzungsprofil_Normal.Wartungswert_der_Beleuchtung_erforderlich * .Nutzungsprofil_Normal.Minderungsfaktor * P_B_2 * k_A_2

                            Case VarNutzung.WE
                                k_A_2 = Tabelle_3(.Beleuchtung.Beleuchtungsart_2, .Nutzungsprofil_WE.Raumindex)
                                P_L_Ges_2 = P_L_2 * .Nutzungsprofil_WE.Wartungswert_der_Beleuchtung_erforderlich * .Nutzungsprofil_WE.Minderungsfaktor * P_B_2 * k_A_2

                        End Select

                        Dim P_L_3 As Single
                        P_L_3 = Tabelle_1(.Beleuchtung.Beleuchtungsart_3)
                        Dim P_B_3 As Single
                        P_B_3 = Tabelle_2(.Beleuchtung.Lampenart_3)
                        Dim k_A_3 As Single
                        Dim P_L_Ges_3 As Single
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                k_A_3 = Tabelle_3(.Beleuchtung.Beleuchtungsart_3, .Nutzungsprofil_Normal.Raumindex)
                                P_L_Ges_3 = P_L_3 * .Nutzungsprofil_Normal.Wartungswert_der_Beleuchtung_erforderlich * .Nutzungsprofil_Normal.Minderungsfaktor * P_B_3 * k_A_3
                            Case VarNutzung.WE
                                k_A_3 = Tabelle_3(.Beleuchtung.Beleuchtungsart_3, .Nutzungsprofil_WE.Raumindex)
                                P_L_Ges_3 = P_L_3 * .Nutzungsprofil_WE.Wartungswert_der_Beleuchtung_erforderlich * .Nutzungsprofil_WE.Minderungsfaktor * P_B_3 * k_A_3

                        End Select

                        ' Weights the three systems by their percentage shares. With 100 / 0 / 0
                        ' only system 1 counts, so 27 stays 27. The shares are not normalised, so
                        ' shares that do not add to 100 scale the total accordingly.
                        P_L_Ges = (P_L_Ges * .Beleuchtung.Anteil_1 / 100 + P_L_Ges_2 * .Beleuchtung.Anteil_2 / 100 + P_L_Ges_3 * .Beleuchtung.Anteil_3 / 100)

                        ' In reference mode the table power is scaled by profile code: codes 14,
                        ' 15 and 22 get 1.12, all others 0.84. The 27 from the example becomes
                        ' 22.68 for a code outside that list.
                        If DLL_Referenzgebaeude = True Then

                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    Select Case DLL_Nutzungsrandbedingung_Normal
                                        Case 14, 15, 22
                                            P_L_Ges = P_L_Ges * 1.12


                                        Case Else

                                            P_L_Ges = P_L_Ges * 0.84
                                    End Select


                                Case VarNutzung.WE
                                    Select Case DLL_Nutzungsrandbedingung_WE
                                        Case 14, 15, 22
                                            P_L_Ges = P_L_Ges * 1.12


                                        Case Else

                                            P_L_Ges = P_L_Ges * 0.84
                                    End Select
                            End Select

                        End If

                    Case 1

                    Case 2
                        'Übernahme des Bewertungswertes
                        P_L_Ges = .Beleuchtung.Bewertungsleistung

                End Select

                ' Annual day and night operating hours come from the profile that matches the
                ' usage kind.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        t_Nutz_Tag = .Nutzungsprofil_Normal.Jaehrliche_Nutzungsstunden_Tag
                        t_Nutz_Nacht = .Nutzungsprofil_Normal.Jaehrliche_Nutzungsstunden_Nacht
                    Case VarNutzung.WE
                        t_Nutz_Tag = .Nutzungsprofil_WE.Jaehrliche_Nutzungsstunden_Tag
                        t_Nutz_Nacht = .Nutzungsprofil_WE.Jaehrliche_Nutzungsstunden_Nacht
                End Select


                F_Prae = 1


                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' The variable named Anwesenheit receives the profile's
                        ' relative_Abwesenheit value. F_Prae is built from it below.
                        Anwesenheit = .Nutzungsprofil_Normal.relative_Abwesenheit
                    Case VarNutzung.WE
                        Anwesenheit = .Nutzungsprofil_WE.relative_Abwesenheit
                End Select

                ' Factor applied to that relative value: 0.5 without a presence detector and 0.95
                ' with one.
                Select Case .Beleuchtung.Praesenzmelder
                    Case False
                        Praesenzmelder = 0.5
                    Case True
                        Praesenzmelder = 0.95
                End Select

                ' At a relative value of 0.9 or more the 0.95 factor applies whether or not a
                ' detector is fitted.
                If Anwesenheit >= 0.9 Then
                    Praesenzmelder = 0.95

                End If


                ' For example, 0.3 without a detector gives 1 − 0.3 × 0.5 = 0.85, and 0.3 with a
                ' detector gives 1 − 0.285 = 0.715. F_Prae reduces day and night hours alike.
                F_Prae = 1 - Anwesenheit * Praesenzmelder

                Dim C_TL_Vers As Single
                Dim C_KTL As Single

                ' Zone-level daylight supply and control factors, built up below as area-weighted
                ' averages over the windows.
                C_TL_Vers = 0
                C_KTL = 0

                ' Second pass over the windows: it computes each window's daylight indices and
                ' factors and adds them into the zone averages. Windows that receive no daylit
                ' share are left out of both averages.
                For i = 0 To Anzahl_Bauteil_Fenster
                    If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then
                        h_n = DLL_Bauteil_Fenster(i).Bruestungshoehe + DLL_Bauteil_Fenster(i).Fensterhoehe
                        If DLL_Bauteil_Fenster(i).Berechnungsart = 2 Then
                            h_n = 2.5
                        End If
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                h_n_eff = 2.5 * (h_n - .Nutzungsprofil_Normal.Hoehe_der_Nutzebene)
                                ' Glazed area seen from the working plane: width times count times
                                ' the window height above that plane. For example, 1.2 × 2 × 1.3 =
                                ' 3.12.
                                A_F = (DLL_Bauteil_Fenster(i).Fensterbreite * DLL_Bauteil_Fenster(i).Fensteranzahl * (Fensterhoehe_eff(DLL_Bauteil_Fenster(i).Fensterhoehe, DLL_Bauteil_Fenster(i).Bruestungshoehe, .Nutzungsprofil_Normal.Hoehe_der_Nutzebene)))

                                ' For Berechnungsart 2 the geometry is ignored and 80 % of the
                                ' entered window area is used, so 5.0 gives 4.0.
                                If DLL_Bauteil_Fenster(i).Berechnungsart = 2 Then
                                    A_F = 0.8 * DLL_Bauteil_Fenster(i).Flaeche
                                End If
                            Case VarNutzung.WE
                                h_n_eff = 2.5 * (h_n - .Nutzungsprofil_WE.Hoehe_der_Nutzebene)
                                A_F = (DLL_Bauteil_Fenster(i).Fensterbreite * DLL_Bauteil_Fenster(i).Fensteranzahl * (Fensterhoehe_eff(DLL_Bauteil_Fenster(i).Fensterhoehe, DLL_Bauteil_Fenster(i).Bruestungshoehe, .Nutzungsprofil_WE.Hoehe_der_Nutzebene)))

                                If DLL_Bauteil_Fenster(i).Berechnungsart = 2 Then
                                    A_F = 0.8 * DLL_Bauteil_Fenster(i).Flaeche
                                End If
                        End Select

                        If h_n_eff > DLL_Bauteil_Fenster(i).Tageslichtbereich_Tiefe Then
                            h_n_eff = DLL_Bauteil_Fenster(i).Tageslichtbereich_Tiefe
                        End If

                        ' Splits the zone's daylit area among the windows by their share of total
                        ' window area. With A_TL_Ber 30 and windows of 6 and 4 (total 10), the
                        ' shares are 18 and 12.
                        A_TL_Ber_je_Bauteil = A_TL_Ber * (DLL_Bauteil_Fenster(i).Flaeche / A_TL_Ber_alle)
                        If A_TL_Ber_je_Bauteil > 0 Then
                            ' Transparency index: glazed area per unit of daylit floor area. For
                            ' example, 3.12 / 18 = 0.173.
                            DLL_Bauteil_Fenster(i).I_Tr = (A_F) / A_TL_Ber_je_Bauteil
                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    ' Depth index: the limited depth divided by the head height
                                    ' above the working plane. It is 2.5 when no limit applied
                                    ' (4.0 / 1.6) and less when the depth was cut, for example 3.0
                                    ' / 1.6 = 1.875. A head at or below the plane gives 0.
                                    If h_n - .Nutzungsprofil_Normal.Hoehe_der_Nutzebene > 0 Then
                                        DLL_Bauteil_Fenster(i).I_Rt = (h_n_eff) / (h_n - .Nutzungsprofil_Normal.Hoehe_der_Nutzebene)
                                    Else
                                        DLL_Bauteil_Fenster(i).I_Rt = 0
                                    End If

                                Case VarNutzung.WE
                                    If h_n - .Nutzungsprofil_WE.Hoehe_der_Nutzebene > 0 Then
                                        DLL_Bauteil_Fenster(i).I_Rt = (h_n_eff) / (h_n - .Nutzungsprofil_WE.Hoehe_der_Nutzebene)
                                    Else
                                        DLL_Bauteil_Fenster(i).I_Rt = 0
                                    End If

                            End Select
                            ' Obstruction index is the product of the horizon, overhang and
                            ' side-fin factors. Each factor is 1 when its code is 0, so an
                            ' unobstructed window keeps I_V = 1.
                            DLL_Bauteil_Fenster(i).I_V = I_V_IV(DLL_Bauteil_Fenster(i).Faktor_F_h) * I_V_hA(DLL_Bauteil_Fenster(i).Faktor_F_o) * I_V_vA(DLL_Bauteil_Fenster(i).Faktor_F_f)
                            ' Daylight factor estimate for the window. With I_Tr 0.173, I_Rt 2.5
                            ' and I_V 1 this is (4.13 + 3.47 − 3.40) × 1 = 4.20. That value falls
                            ' into control class 2 in Funktion_C_TL_kon.
                            DLL_Bauteil_Fenster(i).D_Rb = (4.13 + 20 * DLL_Bauteil_Fenster(i).I_Tr - 1.36 * DLL_Bauteil_Fenster(i).I_Rt) * DLL_Bauteil_Fenster(i).I_V

                            ' The actual building uses the window's own teta_eff_SNA, hour and SA
                            ' fields. The reference building uses their _Referenz counterparts.
                            If DLL_Referenzgebaeude = False Then
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        DLL_Bauteil_Fenster(i).C_TL_Vers_SNA = Funktion_C_TL_Vers_SNA(DLL_Bauteil_Fenster(i).Himmelsrichtung_Berechnung, DLL_Bauteil_Fenster(i).D_Rb, .Nutzungsprofil_Normal.Wartungswert_der_Beleuchtung_erforderlich, DLL_Bauteil_Fenster(i).teta_eff_SNA)
                                    Case VarNutzung.WE
                                        DLL_Bauteil_Fenster(i).C_TL_Vers_SNA = Funktion_C_TL_Vers_SNA(DLL_Bauteil_Fenster(i).Himmelsrichtung_Berechnung, DLL_Bauteil_Fenster(i).D_Rb, .Nutzungsprofil_WE.Wartungswert_der_Beleuchtung_erforderlich, DLL_Bauteil_Fenster(i).teta_eff_SNA)

                                End Select


                                ' Blends two daylight supply factors by their daily hours out of
                                ' 24. For example, 8 h at 0.88 plus 4 h at 0.5 gives 0.293 + 0.083
                                ' = 0.377. The SA factor and both hour counts come from the window
                                ' record as filled by the caller.
                                DLL_Bauteil_Fenster(i).C_TL_Vers = (DLL_Bauteil_Fenster(i).t_TL_SNA / 24 * DLL_Bauteil_Fenster(i).C_TL_Vers_SNA + DLL_Bauteil_Fenster(i).t_TL_SA / 24 * DLL_Bauteil_Fenster(i).C_TL_Vers_SA)

                            Else
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        DLL_Bauteil_Fenster(i).C_TL_Vers_SNA = Funktion_C_TL_Vers_SNA(DLL_Bauteil_Fenster(i).Himmelsrichtung_Berechnung, DLL_Bauteil_Fenster(i).D_Rb, .Nutzungsprofil_Normal.Wartungswert_der_Beleuchtung_erforderlich, DLL_Bauteil_Fenster(i).teta_eff_SNA_Referenz)
                                    Case VarNutzung.WE
                                        DLL_Bauteil_Fenster(i).C_TL_Vers_SNA = Funktion_C_TL_Vers_SNA(DLL_Bauteil_Fenster(i).Himmelsrichtung_Berechnung, DLL_Bauteil_Fenster(i).D_Rb, .Nutzungsprofil_WE.Wartungswert_der_Beleuchtung_erforderlich, DLL_Bauteil_Fenster(i).teta_eff_SNA_Referenz)
                                End Select

                                DLL_Bauteil_Fenster(i).C_TL_Vers = (DLL_Bauteil_Fenster(i).t_TL_SNA_Referenz / 24 * DLL_Bauteil_Fenster(i).C_TL_Vers_SNA + DLL_Bauteil_Fenster(i).t_TL_SA_Referenz / 24 * DLL_Bauteil_Fenster(i).C_TL_Vers_SA_Referenz)

                            End If

                            If A_TL_Ber > 0 Then
                                ' The weight A_TL_Ber_je_Bauteil / A_TL_Ber reduces to the
                                ' window's share of total window area. The zone value is therefore
                                ' an area-weighted mean of the window values.
                                C_TL_Vers = C_TL_Vers + DLL_Bauteil_Fenster(i).C_TL_Vers * (A_TL_Ber_je_Bauteil / A_TL_Ber)
                            End If

                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    ' Control factor for the window from the zone's control system
                                    ' code, the window's daylight factor class and the required
                                    ' illuminance.
                                    DLL_Bauteil_Fenster(i).C_TL_kon = Funktion_C_TL_kon(.Beleuchtung.Kontrollsystem, DLL_Bauteil_Fenster(i).D_Rb, .Nutzungsprofil_Normal.Wartungswert_der_Beleuchtung_erforderlich)
                                Case VarNutzung.WE
                                    DLL_Bauteil_Fenster(i).C_TL_kon = Funktion_C_TL_kon(.Beleuchtung.Kontrollsystem, DLL_Bauteil_Fenster(i).D_Rb, .Nutzungsprofil_WE.Wartungswert_der_Beleuchtung_erforderlich)

                            End Select

                            If A_TL_Ber > 0 Then
                                ' Same area weighting as the supply factor, so both zone factors
                                ' use identical weights.
                                C_KTL = C_KTL + DLL_Bauteil_Fenster(i).C_TL_kon * (A_TL_Ber_je_Bauteil / A_TL_Ber)


                            End If


                        End If
                    End If


                Next

                ' Entered detail values replace both computed zone factors at once, including the
                ' per-window sums.
                If .Beleuchtung_Detailwerte.Tageslichtversorgungsfaktor_Aktiv = True Then
                    C_TL_Vers = .Beleuchtung_Detailwerte.Tageslichtversorgungsfaktor
                    C_KTL = .Beleuchtung_Detailwerte.Beleuchtungskontrollsystemfaktor

                End If

                ' Share of daytime hours still lit artificially in the daylit area. For example,
                ' 0.6 × 0.7 = 0.42 leaves 0.58.
                F_TL = 1 - C_TL_Vers * C_KTL

                ' Only the daylit area's day hours get the daylight reduction. The remaining area
                ' uses the full day hours, and night hours get only the presence factor.
                t_TL_j_Tag = t_Nutz_Tag * F_TL * F_Prae
                t_KTL_j_Tag = t_Nutz_Tag * F_Prae
                t_TL_j_NA = t_Nutz_Nacht * F_Prae

                ' For example, P_L_Ges 10, A_TL 24, A_Nf 76, day 2500 h, night 150 h, F_Prae 0.85
                ' and F_TL 0.58 give t_TL_j_Tag 1232.5, t_KTL_j_Tag 2125 and t_TL_j_NA 127.5. The
                ' energy is then 10 × (24 × 1360 + 76 × 2252.5) = 2,038,300.
                E_NG_Ber_Summe_j = P_L_Ges * (A_TL_Ber * (t_TL_j_Tag + t_TL_j_NA) + A_Nf * (t_KTL_j_Tag + t_TL_j_NA))

                ' Energiebedarf
                DLL_Zone_Ergebnisse.A_TL = A_TL_Ber
                ' The split areas are stored for both usage kinds in the same two fields, so a
                ' later run overwrites them.
                DLL_Zone_Ergebnisse.A_KTL = A_Nf

                ' Code 0 gives every month the weight 1, so each month's share follows only its
                ' day count. Code 1 applies fixed weights that are larger in winter than in
                ' summer.
                Select Case .Beleuchtung.Monatsverteilung
                    Case 0
                        Monatsverteilung = Nullnummer(1)

                    Case 1
                        ' Fixed monthly weights for code 1, ranging from about 0.855 in June to
                        ' about 1.515 in December.
                        Monatsverteilung.Januar = 1176.4706 / 1000
                        Monatsverteilung.Februar = 1030.9278 / 1000
                        Monatsverteilung.Maerz = 943.3962 / 1000
                        Monatsverteilung.April = 892.85713 / 1000
                        Monatsverteilung.Mai = 862.06895 / 1000
                        Monatsverteilung.Juni = 854.70087 / 1000
                        Monatsverteilung.Juli = 869.5652 / 1000
                        Monatsverteilung.August = 900.9009 / 1000
                        Monatsverteilung.September = 961.53845 / 1000
                        Monatsverteilung.Oktober = 1063.8298 / 1000
                        Monatsverteilung.November = 1234.5679 / 1000
                        Monatsverteilung.Dezember = 1515.1515 / 1000

                End Select

                ' Each month gets the annual value times its weight, times days/365, divided by
                ' 1000, times the profile's share of the year. For January with weight 1:
                ' 2,038,300 × 31/365 / 1000 × 0.6849 ≈ 118.6.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        'Formel 6; Energieeinsparung aufgrund Nutzung
                        ' Nutzung des Tageslichts
                        .Q_l_b_Normal.Januar = E_NG_Ber_Summe_j * Monatsverteilung.Januar * (Konstante.Anzahl_Tage.Januar / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.Februar = E_NG_Ber_Summe_j * Monatsverteilung.Februar * (Konstante.Anzahl_Tage.Februar / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.Maerz = E_NG_Ber_Summe_j * Monatsverteilung.Maerz * (Konstante.Anzahl_Tage.Maerz / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.April = E_NG_Ber_Summe_j * Monatsverteilung.April * (Konstante.Anzahl_Tage.April / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.Mai = E_NG_Ber_Summe_j * Monatsverteilung.Mai * (Konstante.Anzahl_Tage.Mai / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.Juni = E_NG_Ber_Summe_j * Monatsverteilung.Juni * (Konstante.Anzahl_Tage.Juni / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.Juli = E_NG_Ber_Summe_j * Monatsverteilung.Juli * (Konstante.Anzahl_Tage.Juli / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.August = E_NG_Ber_Summe_j * Monatsverteilung.August * (Konstante.Anzahl_Tage.August / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.September = E_NG_Ber_Summe_j * Monatsverteilung.September * (Konstante.Anzahl_Tage.September / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.Oktober = E_NG_Ber_Summe_j * Monatsverteilung.Oktober * (Konstante.Anzahl_Tage.Oktober / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.November = E_NG_Ber_Summe_j * Monatsverteilung.November * (Konstante.Anzahl_Tage.November / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.Dezember = E_NG_Ber_Summe_j * Monatsverteilung.Dezember * (Konstante.Anzahl_Tage.Dezember / 365) / 1000 * .Bilanzanteil_Normal
                        ' The year total is the sum of the twelve computed months, not an
                        ' independent value. Weights that are not 1 therefore change the total
                        ' too.
                        .Q_l_b_Normal.Jahr = .Q_l_b_Normal.Januar + .Q_l_b_Normal.Februar + .Q_l_b_Normal.Maerz + .Q_l_b_Normal.April + .Q_l_b_Normal.Mai + .Q_l_b_Normal.Juni + .Q_l_b_Normal.Juli + .Q_l_b_Normal.August + .Q_l_b_Normal.September + .Q_l_b_Normal.Oktober + .Q_l_b_Normal.November + .Q_l_b_Normal.Dezember


                        ' Provisional copy. Berechnung_Endenergie overwrites these result months
                        ' with the reduced final values.
                        DLL_Zone_Ergebnisse.Q_l_f_BW_Normal = .Q_l_b_Normal

                        ' Intermediate factors are kept per usage kind so the power, presence,
                        ' daylight and hour values behind the result can be traced.
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_p_j = P_L_Ges
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_F_Prae = F_Prae

                        DLL_Zone_Ergebnisse.Q_l_b_Normal_C_TL_Vers = C_TL_Vers
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_C_TL_kon = C_KTL
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_F_TL = F_TL
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_t_eff_Tag_TL = t_TL_j_Tag
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_t_eff_Tag_KTL = t_KTL_j_Tag
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_t_eff_Nacht = t_TL_j_NA


                    Case VarNutzung.WE
                        'Formel 6; Energieeinsparung aufgrund Nutzung
                        ' Nutzung des Tageslichts
                        .Q_l_b_WE.Januar = E_NG_Ber_Summe_j * Monatsverteilung.Januar * (Konstante.Anzahl_Tage.Januar / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.Februar = E_NG_Ber_Summe_j * Monatsverteilung.Februar * (Konstante.Anzahl_Tage.Februar / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.Maerz = E_NG_Ber_Summe_j * Monatsverteilung.Maerz * (Konstante.Anzahl_Tage.Maerz / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.April = E_NG_Ber_Summe_j * Monatsverteilung.April * (Konstante.Anzahl_Tage.April / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.Mai = E_NG_Ber_Summe_j * Monatsverteilung.Mai * (Konstante.Anzahl_Tage.Mai / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.Juni = E_NG_Ber_Summe_j * Monatsverteilung.Juni * (Konstante.Anzahl_Tage.Juni / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.Juli = E_NG_Ber_Summe_j * Monatsverteilung.Juli * (Konstante.Anzahl_Tage.Juli / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.August = E_NG_Ber_Summe_j * Monatsverteilung.August * (Konstante.Anzahl_Tage.August / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.September = E_NG_Ber_Summe_j * Monatsverteilung.September * (Konstante.Anzahl_Tage.September / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.Oktober = E_NG_Ber_Summe_j * Monatsverteilung.Oktober * (Konstante.Anzahl_Tage.Oktober / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.November = E_NG_Ber_Summe_j * Monatsverteilung.November * (Konstante.Anzahl_Tage.November / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.Dezember = E_NG_Ber_Summe_j * Monatsverteilung.Dezember * (Konstante.Anzahl_Tage.Dezember / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.Jahr = .Q_l_b_WE.Januar + .Q_l_b_WE.Februar + .Q_l_b_WE.Maerz + .Q_l_b_WE.April + .Q_l_b_WE.Mai + .Q_l_b_WE.Juni + .Q_l_b_WE.Juli + .Q_l_b_WE.August + .Q_l_b_WE.September + .Q_l_b_WE.Oktober + .Q_l_b_WE.November + .Q_l_b_WE.Dezember


                        ' Provisional weekend copy, overwritten in the same way by
                        ' Berechnung_Endenergie.
                        DLL_Zone_Ergebnisse.Q_l_f_BW_WE = .Q_l_b_WE

                        DLL_Zone_Ergebnisse.Q_l_b_WE_p_j = P_L_Ges
                        DLL_Zone_Ergebnisse.Q_l_b_WE_F_Prae = F_Prae

                        DLL_Zone_Ergebnisse.Q_l_b_WE_C_TL_Vers = C_TL_Vers
                        DLL_Zone_Ergebnisse.Q_l_b_WE_C_TL_kon = C_KTL
                        DLL_Zone_Ergebnisse.Q_l_b_WE_F_TL = F_TL
                        DLL_Zone_Ergebnisse.Q_l_b_WE_t_eff_Tag_TL = t_TL_j_Tag
                        DLL_Zone_Ergebnisse.Q_l_b_WE_t_eff_Tag_KTL = t_KTL_j_Tag
                        DLL_Zone_Ergebnisse.Q_l_b_WE_t_eff_Nacht = t_TL_j_NA
                End Select

            End With
        Catch ex As Exception
            ' Errors are reported to the user interactively and not passed to the caller.
            ' Berechnung then goes on with whatever partial values exist.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub


    ''' <summary>
    ''' Replaces the zone's lighting with a fixed reference configuration before the demand is
    ''' computed. Every field that Berechnung_Teil_4 reads for the table route is set here, so the
    ''' user's entries have no influence.
    ''' </summary>
    Public Sub Einstellung_Referenzanlage(Nutzung As VarNutzung)
        With DLL_Zone
            'Beleuchtung des Raumes
            .Beleuchtung.Aktiv = True
            .Beleuchtung.Bezeichnung = "Referenzanlage"
            ' Forces the table route (code 0) and discards any directly entered rating value.
            .Beleuchtung.Berechnungsart = 0
            .Beleuchtung.Bewertungsleistung = 0

            Select Case Nutzung
                Case VarNutzung.Nutz
                    'Steuerung
                    Select Case DLL_Nutzungsrandbedingung_Normal
                        ' Profile codes in this list get a presence detector, which raises the
                        ' presence factor from 0.5 to 0.95 in Berechnung_Teil_4.
                        Case 4, 15, 16, 17, 18, 19, 21, 31
                            .Beleuchtung.Praesenzmelder = True
                        Case Else
                            .Beleuchtung.Praesenzmelder = False
                    End Select
                Case VarNutzung.WE
                    Select Case DLL_Nutzungsrandbedingung_WE
                        Case 4, 15, 16, 17, 18, 19, 21, 31
                            .Beleuchtung.Praesenzmelder = True
                        Case Else
                            .Beleuchtung.Praesenzmelder = False
                    End Select
            End Select



            ' A single system with a 100 % share. Systems 2 and 3 are zero-weighted, so the power
            ' is set by type 1 and lamp code 2 alone.
            .Beleuchtung.Anteil_1 = 100
            .Beleuchtung.Beleuchtungsart_1 = 1
            .Beleuchtung.Lampenart_1 = 2 'Leuchtstofflampe
            .Beleuchtung.Anteil_2 = 0
            .Beleuchtung.Beleuchtungsart_2 = 0
            .Beleuchtung.Lampenart_2 = 0
            .Beleuchtung.Anteil_3 = 0
            .Beleuchtung.Beleuchtungsart_3 = 0
            .Beleuchtung.Lampenart_3 = 0
            ' Control code 0 selects the "without" column in Funktion_C_TL_kon, and monthly
            ' distribution 0 makes every month weight 1.
            .Beleuchtung.Kontrollsystem = 0
            'Monatsverteilung
            .Beleuchtung.Monatsverteilung = 0

        End With


    End Sub

    Public Sub Korrektur_Referenzanlage(Nutzung As VarNutzung)
        With DLL_Zone

        End With
    End Sub

    ''' <summary>
    ''' Converts the use demand of the selected usage kind into final energy, then into
    ''' calorific-value based and primary energy. It reads and rewrites the Q_l_b fields of
    ''' DLL_Zone, so running it twice would apply the reduction factor twice.
    ''' </summary>
    Public Sub Berechnung_Endenergie(Nutzung As VarNutzung)
        Try
            With DLL_Zone

                Dim Faktor_fHS_HI, PE_Faktor_Erneuerbarer_Anteil As Single
                ' Imported demand values only apply to the actual building. A reference run always
                ' keeps the demand from Berechnung_Teil_4.
                If DLL_Referenzgebaeude = False Then

                    'Exportereinlesen
                    If .Beleuchtung_Detailwerte.Nutzenergiebedarf_Aktiv = True Then
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                ' Replaces all computed months with the entered ones. The year
                                ' total is recomputed from the twelve months rather than taken
                                ' from the import.
                                .Q_l_b_Normal = .Beleuchtung_Detailwerte.Nutzenergiebedarf
                                .Q_l_b_Normal.Jahr = Jahressumme(.Q_l_b_Normal)

                            Case VarNutzung.WE
                                .Q_l_b_WE = .Beleuchtung_Detailwerte.Nutzenergiebedarf
                                .Q_l_b_WE.Jahr = Jahressumme(.Q_l_b_WE)

                        End Select


                    End If


                End If
                ' Formel 7: Der Endenergiebedarf für Beleuchtung (Normalnutzung)
                ' Formel 8: Der Endenergiebedarf für Beleuchtung (Wochenendnutzung)

                Select Case Nutzung
                    ' Final energy per month is the use demand times the profile's operating-time
                    ' reduction factor. For example, 118.6 × 0.9 = 106.7.
                    Case VarNutzung.Nutz
                        DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Januar = .Q_l_b_Normal.Januar * .Nutzungsprofil_Normal.Minderungsfaktor_Betriebszeit
                        DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Februar = .Q_l_b_Normal.Februar * .Nutzungsprofil_Normal.Minderungsfaktor_Betriebszeit
                        DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Maerz = .Q_l_b_Normal.Maerz * .Nutzungsprofil_Normal.Minderungsfaktor_Betriebszeit
                        DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.April = .Q_l_b_Normal.April * .Nutzungsprofil_Normal.Minderungsfaktor_Betriebszeit
                        DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Mai = .Q_l_b_Normal.Mai * .Nutzungsprofil_Normal.Minderungsfaktor_Betriebszeit
                        DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Juni = .Q_l_b_Normal.Juni * .Nutzungsprofil_Normal.Minderungsfaktor_Betriebszeit
                        DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Juli = .Q_l_b_Normal.Juli * .Nutzungsprofil_Normal.Minderungsfaktor_Betriebszeit
                        DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.August = .Q_l_b_Normal.August * .Nutzungsprofil_Normal.Minderungsfaktor_Betriebszeit
                        DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.September = .Q_l_b_Normal.September * .Nutzungsprofil_Normal.Minderungsfaktor_Betriebszeit
                        DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Oktober = .Q_l_b_Normal.Oktober * .Nutzungsprofil_Normal.Minderungsfaktor_Betriebszeit
                        DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.November = .Q_l_b_Normal.November * .Nutzungsprofil_Normal.Minderungsfaktor_Betriebszeit
                        DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Dezember = .Q_l_b_Normal.Dezember * .Nutzungsprofil_Normal.Minderungsfaktor_Betriebszeit
                        DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_l_f_BW_Normal)
                        ' Writes the reduced values back into the zone, so after this call Q_l_b
                        ' holds final energy, not use demand.
                        .Q_l_b_Normal = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal

                    Case VarNutzung.WE

                        DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Januar = .Q_l_b_WE.Januar * .Nutzungsprofil_WE.Minderungsfaktor_Betriebszeit
                        DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Februar = .Q_l_b_WE.Februar * .Nutzungsprofil_WE.Minderungsfaktor_Betriebszeit
                        DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Maerz = .Q_l_b_WE.Maerz * .Nutzungsprofil_WE.Minderungsfaktor_Betriebszeit
                        DLL_Zone_Ergebnisse.Q_l_f_BW_WE.April = .Q_l_b_WE.April * .Nutzungsprofil_WE.Minderungsfaktor_Betriebszeit
                        DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Mai = .Q_l_b_WE.Mai * .Nutzungsprofil_WE.Minderungsfaktor_Betriebszeit
                        DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Juni = .Q_l_b_WE.Juni * .Nutzungsprofil_WE.Minderungsfaktor_Betriebszeit
                        DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Juli = .Q_l_b_WE.Juli * .Nutzungsprofil_WE.Minderungsfaktor_Betriebszeit
                        DLL_Zone_Ergebnisse.Q_l_f_BW_WE.August = .Q_l_b_WE.August * .Nutzungsprofil_WE.Minderungsfaktor_Betriebszeit
                        DLL_Zone_Ergebnisse.Q_l_f_BW_WE.September = .Q_l_b_WE.September * .Nutzungsprofil_WE.Minderungsfaktor_Betriebszeit
                        DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Oktober = .Q_l_b_WE.Oktober * .Nutzungsprofil_WE.Minderungsfaktor_Betriebszeit
                        DLL_Zone_Ergebnisse.Q_l_f_BW_WE.November = .Q_l_b_WE.November * .Nutzungsprofil_WE.Minderungsfaktor_Betriebszeit
                        DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Dezember = .Q_l_b_WE.Dezember * .Nutzungsprofil_WE.Minderungsfaktor_Betriebszeit
                        DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_l_f_BW_WE)

                        .Q_l_b_WE = DLL_Zone_Ergebnisse.Q_l_f_BW_WE
                End Select


                'Formel 11; Aus Endenergie Heizwert
                Faktor_fHS_HI = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                ' Both factors are read from entry 10 of the primary energy factor table supplied
                ' in Konstante.
                PE_Faktor_Erneuerbarer_Anteil = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                ' Divides each month's final energy by Faktor_fHS_HI. For example, 100 with a
                ' factor of 1.1 gives 90.9.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        DLL_Zone_Ergebnisse.Q_l_f_HW_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_l_f_BW_Normal, Faktor_fHS_HI)
                    Case VarNutzung.WE
                        DLL_Zone_Ergebnisse.Q_l_f_HW_WE = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_l_f_BW_WE, Faktor_fHS_HI)
                End Select

                'Formel 12; Primärenergie aus Endenergie
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Primary energy applies PE_Faktor_Erneuerbarer_Anteil to the
                        ' calorific-value based energy, written here as final energy × PE /
                        ' fHS_HI. For example, 100 × 2.2 / 1.1 = 200.
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Januar = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Januar * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Februar = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Februar * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Maerz = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Maerz * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.April = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.April * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Mai = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Mai * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Juni = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Juni * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Juli = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Juli * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.August = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.August * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.September = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.September * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Oktober = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Oktober * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.November = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.November * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Dezember = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Dezember * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        ' The year totals of the primary energy records are month sums, matching
                        ' the other result records.
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_l_p_Normal)


                    Case VarNutzung.WE
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Januar = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Januar * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Februar = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Februar * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Maerz = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Maerz * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.April = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.April * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Mai = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Mai * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Juni = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Juni * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Juli = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Juli * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.August = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.August * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.September = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.September * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Oktober = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Oktober * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.November = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.November * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Dezember = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Dezember * (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_l_p_WE)

                End Select



            End With

        Catch ex As Exception
            ' Same interactive reporting as in Berechnung_Teil_4. Partially filled result records
            ' stay as they are.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
    Public Sub Berechnung_EE_Klassen(Nutzung As VarNutzung)

    End Sub

    ''' <summary>
    ''' Returns a record with all twelve months and the year set to the same value. It is called
    ''' with 0 to clear results and with 1 for the uniform monthly distribution.
    ''' </summary>
    Public Function Nullnummer(Wert As Single) As VarErgebnisse
        Dim Ergebnis As VarErgebnisse
        With Ergebnis

            .Januar = Wert
            .Februar = Wert
            .Maerz = Wert
            .April = Wert
            .Mai = Wert
            .Juni = Wert
            .Juli = Wert
            .August = Wert
            .September = Wert
            .Oktober = Wert
            .November = Wert
            .Dezember = Wert
            .Jahr = Wert

        End With

        Return Ergebnis

    End Function


    ''' <summary>
    ''' Base power value per lighting type code 0, 1 or 2. Any other code leaves the local at its
    ''' default 0.
    ''' </summary>
    Public Function Tabelle_1(Nr As Single) As Single
        Dim P_L_Nutzeingabe As Single
        Try
            Select Case Nr
                Case 0
                    P_L_Nutzeingabe = 0.05
                Case 1
                    P_L_Nutzeingabe = 0.06
                Case 2
                    P_L_Nutzeingabe = 0.1
            End Select

        Catch ex As Exception

        End Try
        Return P_L_Nutzeingabe
    End Function

    ''' <summary>
    ''' Lamp factor per lamp type code 0 to 14. Any other code returns 0, which removes that
    ''' system's power from the weighted sum.
    ''' </summary>
    Public Function Tabelle_2(Nr As Single) As Single
        Dim P_B_Nutzeingabe As Single
        Try
            Select Case Nr
                Case 0
                    P_B_Nutzeingabe = 6
                Case 1
                    P_B_Nutzeingabe = 5
                Case 2
                    P_B_Nutzeingabe = 1
                Case 3
                    P_B_Nutzeingabe = 1.14
                Case 4
                    P_B_Nutzeingabe = 1.24
                Case 5
                    P_B_Nutzeingabe = 1.2
                Case 6
                    P_B_Nutzeingabe = 1.4
                Case 7
                    P_B_Nutzeingabe = 1.5
                Case 8
                    P_B_Nutzeingabe = 1.6
                Case 9
                    P_B_Nutzeingabe = 0.86
                Case 10
                    P_B_Nutzeingabe = 1
                Case 11
                    P_B_Nutzeingabe = 0.8
                Case 12
                    P_B_Nutzeingabe = 1.7
                Case 13
                    P_B_Nutzeingabe = 1.5
                Case 14
                    P_B_Nutzeingabe = 1.1

            End Select

        Catch ex As Exception

        End Try
        Return P_B_Nutzeingabe
    End Function

    ''' <summary>
    ''' Looks up the room-index factor for lighting type 0, 1 or 2. Support points lie at room index
    ''' 0.6, 0.7, 0.8, 0.9, 1, 1.25, 1.5, 2, 2.5, 3, 4 and 5, with linear interpolation between the
    ''' two neighbours.
    ''' </summary>
    Public Function Tabelle_3(Nr As Single, Raumindex As Single) As Single

        '' Tabelle3:
        'Berechnung des Faktors k_A für indirekte, direkt-indirekte 
        'und direkte Beleuchtung in Abhängigkeit von dem Wert des
        'Raumindex k. Die Werte dienen der Abschätzung der Wirkung 
        'von direkter und indirekter Beleuchtung bei senkrechter Anstrahlung 
        'von horizontalen und vertikalen Flächen durch die jeweilige 
        'Beleuchtungsart. 

        Dim Beleuchtungsfaktor As Single

        Dim k_A_0_6, k_A_0_7, k_A_0_8, k_A_0_9 As Single
        Dim k_A_1, k_A_1_25, k_A_1_5, k_A_2, k_A_2_5, k_A_3, k_A_4, k_A_5 As Single
        Dim k_A_oben, k_A_unten, Delta_k As Single


        Try
            ' Loads one row of support values per lighting type. For any other type code all
            ' support values stay 0, so the result is 0.
            Select Case Nr
                Case 0
                    k_A_0_6 = 1.08
                    k_A_0_7 = 0.97
                    k_A_0_8 = 0.89
                    k_A_0_9 = 0.82
                    k_A_1 = 0.77
                    k_A_1_25 = 0.68
                    k_A_1_5 = 0.63
                    k_A_2 = 0.58
                    k_A_2_5 = 0.55
                    k_A_3 = 0.53
                    k_A_4 = 0.51
                    k_A_5 = 0.48
                Case 1
                    k_A_0_6 = 1.3
                    k_A_0_7 = 1.17
                    k_A_0_8 = 1.06
                    k_A_0_9 = 0.97
                    k_A_1 = 0.9
                    k_A_1_25 = 0.79
                    k_A_1_5 = 0.72
                    k_A_2 = 0.64
                    k_A_2_5 = 0.58
                    k_A_3 = 0.56
                    k_A_4 = 0.53
                    k_A_5 = 0.53

                Case 2
                    k_A_0_6 = 1.46
                    k_A_0_7 = 1.25
                    k_A_0_8 = 1.08
                    k_A_0_9 = 0.95
                    k_A_1 = 0.85
                    k_A_1_25 = 0.69
                    k_A_1_5 = 0.6
                    k_A_2 = 0.52
                    k_A_2_5 = 0.47
                    k_A_3 = 0.44
                    k_A_4 = 0.42
                    k_A_5 = 0.39
            End Select
            ' Cleared before the band checks. Only the one band whose range contains the room
            ' index sets Beleuchtungsfaktor.
            k_A_oben = 0
            k_A_unten = 0
            Delta_k = 0

            ' Each band interpolates from its lower support point. For example, type 1 at index
            ' 1.1 falls in the 1.0 to 1.25 band: 0.9 − (0.9 − 0.79) / 0.25 × 0.1 = 0.856.
            If Raumindex >= 0.6 And Raumindex < 0.7 Then
                k_A_oben = k_A_0_6
                k_A_unten = k_A_0_7
                Delta_k = 0.1
                Beleuchtungsfaktor = k_A_oben - (k_A_oben - k_A_unten) / Delta_k * (Raumindex - 0.6)
            End If

            If Raumindex >= 0.7 And Raumindex < 0.8 Then
                k_A_oben = k_A_0_7
                k_A_unten = k_A_0_8
                Delta_k = 0.1
                Beleuchtungsfaktor = k_A_oben - (k_A_oben - k_A_unten) / Delta_k * (Raumindex - 0.7)
            End If
            If Raumindex >= 0.8 And Raumindex < 0.9 Then
                k_A_oben = k_A_0_8
                k_A_unten = k_A_0_9
                Delta_k = 0.1
                Beleuchtungsfaktor = k_A_oben - (k_A_oben - k_A_unten) / Delta_k * (Raumindex - 0.8)
            End If
            If Raumindex >= 0.9 And Raumindex < 1.0 Then
                k_A_oben = k_A_0_9
                k_A_unten = k_A_1
                Delta_k = 0.1
                Beleuchtungsfaktor = k_A_oben - (k_A_oben - k_A_unten) / Delta_k * (Raumindex - 0.9)
            End If
            If Raumindex >= 1.0 And Raumindex < 1.25 Then
                k_A_oben = k_A_1
                k_A_unten = k_A_1_25
                Delta_k = 0.25
                Beleuchtungsfaktor = k_A_oben - (k_A_oben - k_A_unten) / Delta_k * (Raumindex - 1)
            End If
            If Raumindex >= 1.25 And Raumindex < 1.5 Then
                k_A_oben = k_A_1_25
                k_A_unten = k_A_1_5
                Delta_k = 0.25
                Beleuchtungsfaktor = k_A_oben - (k_A_oben - k_A_unten) / Delta_k * (Raumindex - 1.25)
            End If
            If Raumindex >= 1.5 And Raumindex < 2.0 Then
                k_A_oben = k_A_1_5
                k_A_unten = k_A_2
                Delta_k = 0.5
                Beleuchtungsfaktor = k_A_oben - (k_A_oben - k_A_unten) / Delta_k * (Raumindex - 1.5)
            End If
            If Raumindex >= 2.0 And Raumindex < 2.5 Then
                k_A_oben = k_A_2
                k_A_unten = k_A_2_5
                Delta_k = 0.5
                Beleuchtungsfaktor = k_A_oben - (k_A_oben - k_A_unten) / Delta_k * (Raumindex - 2)
            End If
            If Raumindex >= 2.5 And Raumindex < 3.0 Then
                k_A_oben = k_A_2_5
                k_A_unten = k_A_3
                Delta_k = 0.5
                Beleuchtungsfaktor = k_A_oben - (k_A_oben - k_A_unten) / Delta_k * (Raumindex - 2.5)
            End If
            If Raumindex >= 3.0 And Raumindex < 4.0 Then
                k_A_oben = k_A_3
                k_A_unten = k_A_4
                Delta_k = 1
                Beleuchtungsfaktor = k_A_oben - (k_A_oben - k_A_unten) / Delta_k * (Raumindex - 3)
            End If
            ' The last band includes 5.0 itself. All other bands exclude their upper end, so a
            ' boundary value belongs to the band above.
            If Raumindex >= 4.0 And Raumindex <= 5.0 Then
                k_A_oben = k_A_4
                k_A_unten = k_A_5
                Delta_k = 1
                Beleuchtungsfaktor = k_A_oben - (k_A_oben - k_A_unten) / Delta_k * (Raumindex - 4)
            End If


        Catch ex As Exception

        End Try
        ' A room index below 0.6 or above 5 matches no band and returns 0. Through the product in
        ' Berechnung_Teil_4 that makes the system's power 0.
        Return Beleuchtungsfaktor
    End Function

    ' Berechnung der Jahressumme!
    Public Function Jahressumme(Wert As VarErgebnisse) As Single
        ' Adds the twelve monthly fields. The incoming Jahr field is ignored, so a stale year
        ' total cannot leak into the result.
        Dim Ergebnis As Single

        Ergebnis = Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember

        Return Ergebnis

    End Function
    ''' <summary>
    ''' Divides every month by the given factor and rebuilds the year total from the divided months.
    ''' </summary>
    Public Function Berechnung_Heizwert(Wert As VarErgebnisse, Faktor As Single) As VarErgebnisse
        Dim Q_l_f As VarErgebnisse
        With Q_l_f

            .Januar = Wert.Januar / Faktor
            .Februar = Wert.Februar / Faktor
            .Maerz = Wert.Maerz / Faktor
            .April = Wert.April / Faktor
            .Mai = Wert.Mai / Faktor
            .Juni = Wert.Juni / Faktor
            .Juli = Wert.Juli / Faktor
            .August = Wert.August / Faktor
            .September = Wert.September / Faktor
            .Oktober = Wert.Oktober / Faktor
            .November = Wert.November / Faktor
            .Dezember = Wert.Dezember / Faktor
            ' Inside the With block Q_l_f already holds the twelve divided months, so the year sum
            ' is consistent with them.
            .Jahr = Jahressumme(Q_l_f)

        End With
        Return Q_l_f
    End Function
#Region "Formulaeck 13;Energiebedarf"

    ''' <summary>
    ''' Window height above the working plane. A sill above the plane counts the whole window.
    ''' Otherwise the part below the plane is dropped: height 1.5 with sill 0.6 and plane 0.8 gives
    ''' 1.3.
    ''' </summary>
    Public Function Fensterhoehe_eff(Fensterhoehe As Single, Bruestungshoehe As Single, Hoehe_der_Nutzebene As Single) As Single
        Dim Ergebnis As Single
        If Bruestungshoehe > Hoehe_der_Nutzebene Then
            Ergebnis = Fensterhoehe
        Else
            Ergebnis = Fensterhoehe + Bruestungshoehe - Hoehe_der_Nutzebene

        End If

        Return Ergebnis
    End Function

    ''' <summary>
    ''' Horizon obstruction factor. Codes 0 to 4 map to 0 to 40 degrees and the factor is cos(1.5 ×
    ''' angle); code 2 gives cos(30°) ≈ 0.866. Unknown codes leave the angle at 0, giving 1.
    ''' </summary>
    Public Function I_V_IV(Horizontwinkel As Single) As Single
        Dim Ergebnis As Single
        Dim Beta As Double
        Select Case Horizontwinkel
            Case 0
                Beta = 0
            Case 1
                Beta = 10
            Case 2
                Beta = 20
            Case 3
                Beta = 30
            Case 4
                Beta = 40


        End Select

        ' Angles of 60 degrees or more, where 1.5 × angle reaches 90°, are set to 0 instead of
        ' using the cosine.
        If Beta < 60 Then
            Ergebnis = Math.Cos(1.5 * Beta * Math.PI / 180)

        Else
            Ergebnis = 0
        End If

        Return Ergebnis
    End Function
    ''' <summary>
    ''' Overhang factor. Codes 0 to 3 map to 0, 30, 45 and 60 degrees and the factor is cos(1.33 ×
    ''' angle). Code 1 gives about 0.767 and code 3 about 0.177.
    ''' </summary>
    Public Function I_V_hA(Ueberhangwinkel As Single) As Single
        Dim Ergebnis As Single
        Dim Beta As Double
        Select Case Ueberhangwinkel
            Case 0
                Beta = 0
            Case 1
                Beta = 30
            Case 2
                Beta = 45
            Case 3
                Beta = 60


        End Select

        If Beta < 67.5 Then
            Ergebnis = Math.Cos(1.33 * Beta * Math.PI / 180)

        Else
            Ergebnis = 0
        End If

        Return Ergebnis
    End Function
    ''' <summary>
    ''' Side-fin factor, linear in the coded value: codes 0 to 3 give 1, 0.9967, 0.9933 and 0.99.
    ''' Unknown codes give 1.
    ''' </summary>
    Public Function I_V_vA(Seitenwinkel As Single) As Single
        Dim Ergebnis As Single
        Dim Beta As Double
        Select Case Seitenwinkel
            Case 0
                Beta = 0
            Case 1
                Beta = 1
            Case 2
                Beta = 2
            Case 3
                Beta = 3


        End Select

        Ergebnis = 1 - Beta / 300

        Return Ergebnis
    End Function

    ''' <summary>
    ''' Returns the control factor for one window. D_Rb first picks a class. Within that class a
    ''' support row is chosen for the required illuminance, and the value is interpolated in the
    ''' column of the given control system (0 without, 1 single-step, 2 continuous).
    ''' </summary>
    Public Function Funktion_C_TL_kon(Kontrollsystem As Single, D_Rb As Single, E_m As Single) As Single

        '' 3. Berechnung des Beleuchtungskontrollsystemfaktors 
        ' In Abhängigkeit von Tageslichtversorgungsklasse
        ' und durchschnittliche mittlere Beleuchtungsstärke im Raum E_m sowie dem System der Steuerung und Regelung

        Dim C_TL_kon As Single
        Dim C_TL_kon_Ohne_unten, C_TL_kon_Einstufig_unten, C_TL_kon_Stetig_unten As Single
        Dim C_TL_kon_Ohne_oben, C_TL_kon_Einstufig_oben, C_TL_kon_Stetig_oben As Single
        Dim E_m_unten, Delta_E_m As Single
        Dim Kontrollsystem_gueltig As Single
        Dim Wert_unten, Wert_oben, Intervall As Single


        ' Class boundaries are D_Rb 2, 4 and 6. Below 2 the class is 0, and the function later
        ' returns 0 regardless of the control system.
        If D_Rb < 2 Then
            Kontrollsystem_gueltig = 0
        End If

        If D_Rb >= 2 And D_Rb < 4 Then
            Kontrollsystem_gueltig = 1
        End If

        If D_Rb >= 4 And D_Rb < 6 Then
            Kontrollsystem_gueltig = 2
        End If

        If D_Rb >= 6 Then
            Kontrollsystem_gueltig = 3
        End If


        ' Each class holds supports at 300, 500 and 750. Below 300 and above 750 the end value is
        ' held constant.
        Select Case Kontrollsystem_gueltig
            Case 1 'mangelhaft
                If E_m < 300 Then
                    C_TL_kon_Ohne_unten = 0.5
                    C_TL_kon_Ohne_oben = 0.5
                    C_TL_kon_Einstufig_unten = 0.65
                    C_TL_kon_Einstufig_oben = 0.65
                    C_TL_kon_Stetig_unten = 0.71
                    C_TL_kon_Stetig_oben = 0.71
                    ' Clamping E_m to 300 lets the following 300 to 500 block match as well. It
                    ' loads the same lower values with E_m_unten 300, so the result equals the 300
                    ' column.
                    E_m = 300
                    E_m_unten = 300
                    Delta_E_m = 0
                End If

                If E_m >= 300 And E_m <= 500 Then
                    C_TL_kon_Ohne_unten = 0.5
                    C_TL_kon_Einstufig_unten = 0.65
                    C_TL_kon_Stetig_unten = 0.71

                    C_TL_kon_Ohne_oben = 0.47
                    C_TL_kon_Einstufig_oben = 0.7
                    C_TL_kon_Stetig_oben = 0.74
                    E_m_unten = 300
                    Delta_E_m = 200 '500-300
                End If

                ' An E_m of exactly 500 matches both middle blocks. The later one wins and starts
                ' its interpolation at 500, which gives the same value the earlier block would end
                ' with.
                If E_m >= 500 And E_m <= 750 Then
                    C_TL_kon_Ohne_unten = 0.47
                    C_TL_kon_Einstufig_unten = 0.7
                    C_TL_kon_Stetig_unten = 0.74

                    C_TL_kon_Ohne_oben = 0.44
                    C_TL_kon_Einstufig_oben = 0.73
                    C_TL_kon_Stetig_oben = 0.76
                    E_m_unten = 500
                    Delta_E_m = 250 '750-500
                End If

                If E_m > 750 Then
                    C_TL_kon_Ohne_unten = 0.44
                    C_TL_kon_Ohne_oben = 0.44
                    C_TL_kon_Einstufig_unten = 0.73
                    C_TL_kon_Einstufig_oben = 0.73
                    C_TL_kon_Stetig_unten = 0.76
                    C_TL_kon_Stetig_oben = 0.76
                    E_m = 750
                    E_m_unten = 750
                    Delta_E_m = 0
                End If

            Case 2 'gut

                If E_m < 300 Then
                    C_TL_kon_Ohne_unten = 0.55
                    C_TL_kon_Ohne_oben = 0.55
                    C_TL_kon_Einstufig_unten = 0.7
                    C_TL_kon_Einstufig_oben = 0.7
                    C_TL_kon_Stetig_unten = 0.77
                    C_TL_kon_Stetig_oben = 0.77
                    E_m = 300
                    E_m_unten = 300
                    Delta_E_m = 0

                End If

                If E_m >= 300 And E_m <= 500 Then
                    C_TL_kon_Ohne_unten = 0.55
                    C_TL_kon_Einstufig_unten = 0.7
                    C_TL_kon_Stetig_unten = 0.77

                    C_TL_kon_Ohne_oben = 0.52
                    C_TL_kon_Einstufig_oben = 0.73
                    C_TL_kon_Stetig_oben = 0.78
                    E_m_unten = 300
                    Delta_E_m = 200
                End If

                If E_m >= 500 And E_m <= 750 Then
                    C_TL_kon_Ohne_unten = 0.52
                    C_TL_kon_Einstufig_unten = 0.73
                    C_TL_kon_Stetig_unten = 0.78

                    C_TL_kon_Ohne_oben = 0.49
                    C_TL_kon_Einstufig_oben = 0.75
                    C_TL_kon_Stetig_oben = 0.79
                    E_m_unten = 500
                    Delta_E_m = 250
                End If

                If E_m > 750 Then
                    C_TL_kon_Ohne_unten = 0.49
                    C_TL_kon_Ohne_oben = 0.49
                    C_TL_kon_Einstufig_unten = 0.75
                    C_TL_kon_Einstufig_oben = 0.75
                    C_TL_kon_Stetig_unten = 0.79
                    C_TL_kon_Stetig_oben = 0.79
                    E_m = 750
                    E_m_unten = 750
                    Delta_E_m = 0
                End If


            Case 3 'sehr gut

                If E_m < 300 Then
                    C_TL_kon_Ohne_unten = 0.6
                    C_TL_kon_Ohne_oben = 0.6
                    C_TL_kon_Einstufig_unten = 0.73
                    C_TL_kon_Einstufig_oben = 0.73
                    C_TL_kon_Stetig_unten = 0.81
                    C_TL_kon_Stetig_oben = 0.81
                    E_m = 300
                    E_m_unten = 300
                    Delta_E_m = 0

                End If

                If E_m >= 300 And E_m <= 500 Then
                    C_TL_kon_Ohne_unten = 0.6
                    C_TL_kon_Einstufig_unten = 0.73
                    C_TL_kon_Stetig_unten = 0.81

                    C_TL_kon_Ohne_oben = 0.57
                    C_TL_kon_Einstufig_oben = 0.75
                    C_TL_kon_Stetig_oben = 0.81
                    E_m_unten = 300
                    Delta_E_m = 200

                End If

                If E_m >= 500 And E_m <= 750 Then
                    C_TL_kon_Ohne_unten = 0.57
                    C_TL_kon_Einstufig_unten = 0.75
                    C_TL_kon_Stetig_unten = 0.81

                    C_TL_kon_Ohne_oben = 0.54
                    C_TL_kon_Einstufig_oben = 0.76
                    C_TL_kon_Stetig_oben = 0.81
                    E_m_unten = 500
                    Delta_E_m = 250

                End If

                If E_m > 750 Then
                    C_TL_kon_Ohne_unten = 0.54
                    C_TL_kon_Ohne_oben = 0.54
                    C_TL_kon_Einstufig_unten = 0.76
                    C_TL_kon_Einstufig_oben = 0.76
                    C_TL_kon_Stetig_unten = 0.81
                    C_TL_kon_Stetig_oben = 0.81

                    E_m = 750
                    E_m_unten = 750
                    Delta_E_m = 0

                End If


        End Select

        ' Control codes other than 0, 1 and 2 match no Case and leave C_TL_kon at 0.
        Select Case Kontrollsystem

            Case 0 'keine tageslichtabhängige Kontrolle

                Wert_unten = C_TL_kon_Ohne_unten
                Wert_oben = C_TL_kon_Ohne_oben
                Intervall = Delta_E_m
                ' For example, class 2, single-step control at E_m 400: 0.7 − (0.7 − 0.73) / 200 ×
                ' 100 = 0.715.
                C_TL_kon = Wert_unten - (Wert_unten - Wert_oben) / Intervall * (E_m - E_m_unten)
                If C_TL_kon < 0 Then
                    C_TL_kon = C_TL_kon * (-1)

                End If

                ' The held-constant bands set Delta_E_m to 0. The interpolated value is then
                ' replaced by the lower support value, so the division result is discarded.
                If Delta_E_m = 0 Then
                    C_TL_kon = Wert_unten

                End If

            Case 1 'einstufige tageslichtabhängige Kontrolle

                Wert_unten = C_TL_kon_Einstufig_unten
                Wert_oben = C_TL_kon_Einstufig_oben
                Intervall = Delta_E_m
                C_TL_kon = Wert_unten - (Wert_unten - Wert_oben) / Intervall * (E_m - E_m_unten)
                If C_TL_kon < 0 Then
                    C_TL_kon = C_TL_kon * (-1)

                End If

                If Delta_E_m = 0 Then
                    C_TL_kon = Wert_unten

                End If

            Case 2 ' Stetigregler

                Wert_unten = C_TL_kon_Stetig_unten
                Wert_oben = C_TL_kon_Stetig_oben
                Intervall = Delta_E_m
                C_TL_kon = Wert_unten - (Wert_unten - Wert_oben) / Intervall * (E_m - E_m_unten)
                If C_TL_kon < 0 Then
                    C_TL_kon = C_TL_kon * (-1)

                End If

                If Delta_E_m = 0 Then
                    C_TL_kon = Wert_unten

                End If

        End Select


        ' A daylight factor below 2 gives no control benefit, so F_TL in Berechnung_Teil_4 becomes
        ' 1 for that window's contribution.
        If Kontrollsystem_gueltig = 0 Then
            C_TL_kon = 0
        End If

        Return C_TL_kon

    End Function
    ''' <summary>
    ''' Daylight supply factor for one window. It is the sum of two saturating terms in x = D_Rb ×
    ''' teta_eff_SNA × orientation factor, each weighted by a coefficient that depends on the
    ''' required illuminance.
    ''' </summary>
    Public Function Funktion_C_TL_Vers_SNA(Himmelsrichtung As Single, D_Rb As Single, E_m As Single, teta_eff_SNA As Single) As Single

        '' zur Abbildung Gleichung 4;Gleichung 5: Ermittlung des Tageslichtversorgungsfaktors für CTL_ND(nicht dimmbar) 
        '' Am 21.09.2018 Zusätzlich Abhängigkeit der mittleren Beleuchtungsstärke eingebaut!

        Dim C_TL_Vers As Single
        Dim C_TL_Vers_ND1_Korrektur, C_TL_Vers_ND2_Korrektur As Single 'ND= nicht dimmbar
        Dim E_m_Interaktion As Single
        Dim Const_1 As Single

        'Bestimmung der mittleren Beleuchtungsstärke
        If E_m < 300 Then
            ' Below 300 the weights are held at their 300 values.
            C_TL_Vers_ND1_Korrektur = 0.89
            C_TL_Vers_ND2_Korrektur = 0.1
        End If

        Dim x1, x2 As Single
        Dim C_TL_Vers_ND2_Verg_500_750 As Single
        Dim C_TL_Vers_ND2_300_500, C_TL_Vers_ND2_Verg_300_500 As Single

        ' Between 300 and 500 the first weight falls from 0.89 to 0.58 and the second rises from
        ' 0.1 to 0.4. At 400 that gives 0.735 and 0.25.
        If E_m >= 300 And E_m <= 500 Then
            x1 = 0.89
            x2 = 0.58
            C_TL_Vers_ND2_300_500 = 0.1
            C_TL_Vers_ND2_Verg_300_500 = 0.4
            E_m_Interaktion = 200
            C_TL_Vers_ND1_Korrektur = x1 - (x1 - x2) / E_m_Interaktion * (E_m - 300)
            C_TL_Vers_ND2_Korrektur = C_TL_Vers_ND2_300_500 - (C_TL_Vers_ND2_300_500 - C_TL_Vers_ND2_Verg_300_500) / E_m_Interaktion * (E_m - 300)
            If C_TL_Vers_ND1_Korrektur < 0 Then
                C_TL_Vers_ND1_Korrektur = C_TL_Vers_ND1_Korrektur * (-1)
            End If
            If C_TL_Vers_ND2_Korrektur < 0 Then
                C_TL_Vers_ND2_Korrektur = C_TL_Vers_ND2_Korrektur * (-1)
            End If

        End If

        ' Between 500 and 750 the weights move from 0.58 to 0.26 and from 0.4 to 0.7. At exactly
        ' 500 this block overrides the previous one with the same endpoint values.
        If E_m >= 500 And E_m <= 750 Then
            x1 = 0.58
            x2 = 0.26
            C_TL_Vers_ND2_Verg_300_500 = 0.4
            C_TL_Vers_ND2_Verg_500_750 = 0.7
            E_m_Interaktion = 250
            C_TL_Vers_ND1_Korrektur = x1 - (x1 - x2) / E_m_Interaktion * (E_m - 500)
            C_TL_Vers_ND2_Korrektur = C_TL_Vers_ND2_Verg_300_500 - (C_TL_Vers_ND2_Verg_300_500 - C_TL_Vers_ND2_Verg_500_750) / E_m_Interaktion * (E_m - 500)
            If C_TL_Vers_ND1_Korrektur < 0 Then
                C_TL_Vers_ND1_Korrektur = C_TL_Vers_ND1_Korrektur * (-1)
            End If
            If C_TL_Vers_ND2_Korrektur < 0 Then
                C_TL_Vers_ND2_Korrektur = C_TL_Vers_ND2_Korrektur * (-1)
            End If
        End If

        ' Above 750 the weights are held at 0.26 and 0.7.
        If E_m > 750 Then
            C_TL_Vers_ND1_Korrektur = 0.26
            C_TL_Vers_ND2_Korrektur = 0.7

        End If


        'Orientierungsfaktor in Abhängigkeit der geografischen Ausrichtung
        Select Case Himmelsrichtung
            ' Orientation factor by direction code. Codes outside the three lists leave it at 0,
            ' which makes x zero and the whole result 0.
            Case -7, -3, -1
                Const_1 = 0.75
            Case -6, -4
                Const_1 = 0.85
            Case -5, -2, 0
                Const_1 = 1
        End Select

        ' Each bracket equals tanh(a/2), rising from 0 towards 1. For example, E_m 500, D_Rb 6.73,
        ' teta 0.6 and factor 1 give x 4.04, so 0.58 × 0.995 + 0.4 × 0.766 ≈ 0.884. The upper
        ' limit is the sum of the two weights.
        C_TL_Vers = C_TL_Vers_ND1_Korrektur *
                    (2 / (1 + Math.Exp(-1.5 * D_Rb * teta_eff_SNA * Const_1)) - 1) +
                    C_TL_Vers_ND2_Korrektur *
                    (2 / (1 + Math.Exp(-0.5 * D_Rb * teta_eff_SNA * Const_1)) - 1)

        Return C_TL_Vers
    End Function


    ''' <summary>
    ''' Table-based supply factor for one orientation. For classification 1 to 3 it loads support
    ''' values at teta steps of 10 to 80 for the lower and upper illuminance support of the band
    ''' containing E_m. It then interpolates first in illuminance and then in teta.
    ''' </summary>
    Public Function Tabelle_9_Sued(Klassifizierung As Single, E_m As Single, teta_eff_SNA As Single) As Single

        ' Berechnung des Tageslichtversorgungsfaktors
        Dim Stuetzwert_E_unten_10, Stuetzwert_E_unten_20, Stuetzwert_E_unten_30, Stuetzwert_E_unten_40 As Single
        Dim Stuetzwert_E_unten_50, Stuetzwert_E_unten_60, Stuetzwert_E_unten_70, Stuetzwert_E_unten_80 As Single
        Dim Stuetzwert_E_oben_10, Stuetzwert_E_oben_20, Stuetzwert_E_oben_30, Stuetzwert_E_oben_40 As Single
        Dim Stuetzwert_E_oben_50, Stuetzwert_E_oben_60, Stuetzwert_E_oben_70, Stuetzwert_E_oben_80 As Single
        Dim E_m_unten, Delta_E_m As Single
        Dim Stuetzstelle_unten, Stuetzstelle_oben As Single
        Dim Stuetzstelle_unten_senkr, Stuetzstelle_oben_senkr As Single
        Dim Delta_teta_SNA As Single
        Dim Delta_y As Single
        Dim C_TL_Vers_Sued As Single

        ' Classification codes 1 to 3 each carry three illuminance supports (300, 500, 750).
        ' Unknown codes load no values.
        Select Case Klassifizierung
            Case 0
                Stuetzwert_E_unten_10 = Stuetzwert_E_oben_10 = 0
                Stuetzwert_E_unten_20 = Stuetzwert_E_oben_20 = 0
                Stuetzwert_E_unten_30 = Stuetzwert_E_oben_30 = 0
                Stuetzwert_E_unten_40 = Stuetzwert_E_oben_40 = 0
                Stuetzwert_E_unten_50 = Stuetzwert_E_oben_50 = 0
                Stuetzwert_E_unten_60 = Stuetzwert_E_oben_60 = 0
                Stuetzwert_E_unten_70 = Stuetzwert_E_oben_70 = 0
                Stuetzwert_E_unten_80 = Stuetzwert_E_oben_80 = 0
                E_m = 0
                E_m_unten = 0
                Delta_E_m = 0

            Case 1
                If E_m < 300 Then
                    Stuetzwert_E_unten_10 = Stuetzwert_E_oben_10 = 0.2
                    Stuetzwert_E_unten_20 = Stuetzwert_E_oben_20 = 0.39
                    Stuetzwert_E_unten_30 = Stuetzwert_E_oben_30 = 0.55
                    Stuetzwert_E_unten_40 = Stuetzwert_E_oben_40 = 0.67
                    Stuetzwert_E_unten_50 = Stuetzwert_E_oben_50 = 0.76
                    Stuetzwert_E_unten_60 = Stuetzwert_E_oben_60 = 0.82
                    Stuetzwert_E_unten_70 = Stuetzwert_E_oben_70 = 0.87
                    Stuetzwert_E_unten_80 = Stuetzwert_E_oben_80 = 0.9
                    E_m = 300
                    E_m_unten = 300
                    Delta_E_m = 0
                End If

                ' Inside a band, the _unten values belong to the lower illuminance support and the
                ' _oben values to the upper one. For every teta step the _oben values are the
                ' smaller ones.
                If E_m >= 300 And E_m <= 500 Then
                    Stuetzwert_E_unten_10 = 0.2
                    Stuetzwert_E_unten_20 = 0.39
                    Stuetzwert_E_unten_30 = 0.55
                    Stuetzwert_E_unten_40 = 0.67
                    Stuetzwert_E_unten_50 = 0.76
                    Stuetzwert_E_unten_60 = 0.82
                    Stuetzwert_E_unten_70 = 0.87
                    Stuetzwert_E_unten_80 = 0.9
                    Stuetzwert_E_oben_10 = 0.16
                    Stuetzwert_E_oben_20 = 0.3
                    Stuetzwert_E_oben_30 = 0.43
                    Stuetzwert_E_oben_40 = 0.53
                    Stuetzwert_E_oben_50 = 0.61
                    Stuetzwert_E_oben_60 = 0.68
                    Stuetzwert_E_oben_70 = 0.72
                    Stuetzwert_E_oben_80 = 0.76
                    E_m_unten = 300
                    Delta_E_m = 200
                End If

                If E_m >= 500 And E_m <= 750 Then
                    Stuetzwert_E_unten_10 = 0.16
                    Stuetzwert_E_unten_20 = 0.3
                    Stuetzwert_E_unten_30 = 0.43
                    Stuetzwert_E_unten_40 = 0.53
                    Stuetzwert_E_unten_50 = 0.61
                    Stuetzwert_E_unten_60 = 0.68
                    Stuetzwert_E_unten_70 = 0.72
                    Stuetzwert_E_unten_80 = 0.76
                    Stuetzwert_E_oben_10 = 0.11
                    Stuetzwert_E_oben_20 = 0.21
                    Stuetzwert_E_oben_30 = 0.31
                    Stuetzwert_E_oben_40 = 0.39
                    Stuetzwert_E_oben_50 = 0.46
                    Stuetzwert_E_oben_60 = 0.52
                    Stuetzwert_E_oben_70 = 0.58
                    Stuetzwert_E_oben_80 = 0.62
                    E_m_unten = 500
                    Delta_E_m = 250
                End If

                If E_m > 750 Then
                    Stuetzwert_E_unten_10 = Stuetzwert_E_oben_10 = 0.11
                    Stuetzwert_E_unten_20 = Stuetzwert_E_oben_20 = 0.21
                    Stuetzwert_E_unten_30 = Stuetzwert_E_oben_30 = 0.31
                    Stuetzwert_E_unten_40 = Stuetzwert_E_oben_40 = 0.39
                    Stuetzwert_E_unten_50 = Stuetzwert_E_oben_50 = 0.46
                    Stuetzwert_E_unten_60 = Stuetzwert_E_oben_60 = 0.52
                    Stuetzwert_E_unten_70 = Stuetzwert_E_oben_70 = 0.58
                    Stuetzwert_E_unten_80 = Stuetzwert_E_oben_80 = 0.62
                    E_m = 750
                    E_m_unten = 750
                    Delta_E_m = 0
                End If
            Case 2
                If E_m < 300 Then
                    Stuetzwert_E_unten_10 = Stuetzwert_E_oben_10 = 0.33
                    Stuetzwert_E_unten_20 = Stuetzwert_E_oben_20 = 0.59
                    Stuetzwert_E_unten_30 = Stuetzwert_E_oben_30 = 0.76
                    Stuetzwert_E_unten_40 = Stuetzwert_E_oben_40 = 0.85
                    Stuetzwert_E_unten_50 = Stuetzwert_E_oben_50 = 0.9
                    Stuetzwert_E_unten_60 = Stuetzwert_E_oben_60 = 0.93
                    Stuetzwert_E_unten_70 = Stuetzwert_E_oben_70 = 0.95
                    Stuetzwert_E_unten_80 = Stuetzwert_E_oben_80 = 0.96
                    E_m = 300
                    E_m_unten = 300
                    Delta_E_m = 0
                End If

                If E_m >= 300 And E_m <= 500 Then
                    Stuetzwert_E_unten_10 = 0.33
                    Stuetzwert_E_unten_20 = 0.59
                    Stuetzwert_E_unten_30 = 0.76
                    Stuetzwert_E_unten_40 = 0.85
                    Stuetzwert_E_unten_50 = 0.9
                    Stuetzwert_E_unten_60 = 0.93
                    Stuetzwert_E_unten_70 = 0.95
                    Stuetzwert_E_unten_80 = 0.96
                    Stuetzwert_E_oben_10 = 0.26
                    Stuetzwert_E_oben_20 = 0.47
                    Stuetzwert_E_oben_30 = 0.61
                    Stuetzwert_E_oben_40 = 0.71
                    Stuetzwert_E_oben_50 = 0.78
                    Stuetzwert_E_oben_60 = 0.82
                    Stuetzwert_E_oben_70 = 0.86
                    Stuetzwert_E_oben_80 = 0.88
                    E_m_unten = 300
                    Delta_E_m = 200
                End If

                If E_m >= 500 And E_m <= 750 Then
                    Stuetzwert_E_unten_10 = 0.26
                    Stuetzwert_E_unten_20 = 0.47
                    Stuetzwert_E_unten_30 = 0.61
                    Stuetzwert_E_unten_40 = 0.71
                    Stuetzwert_E_unten_50 = 0.78
                    Stuetzwert_E_unten_60 = 0.82
                    Stuetzwert_E_unten_70 = 0.86
                    Stuetzwert_E_unten_80 = 0.88
                    Stuetzwert_E_oben_10 = 0.18
                    Stuetzwert_E_oben_20 = 0.34
                    Stuetzwert_E_oben_30 = 0.46
                    Stuetzwert_E_oben_40 = 0.56
                    Stuetzwert_E_oben_50 = 0.64
                    Stuetzwert_E_oben_60 = 0.7
                    Stuetzwert_E_oben_70 = 0.75
                    Stuetzwert_E_oben_80 = 0.79
                    E_m_unten = 500
                    Delta_E_m = 250
                End If


                If E_m > 750 Then
                    Stuetzwert_E_unten_10 = Stuetzwert_E_oben_10 = 0.18
                    Stuetzwert_E_unten_20 = Stuetzwert_E_oben_20 = 0.34
                    Stuetzwert_E_unten_30 = Stuetzwert_E_oben_30 = 0.46
                    Stuetzwert_E_unten_40 = Stuetzwert_E_oben_40 = 0.56
                    Stuetzwert_E_unten_50 = Stuetzwert_E_oben_50 = 0.64
                    Stuetzwert_E_unten_60 = Stuetzwert_E_oben_60 = 0.7
                    Stuetzwert_E_unten_70 = Stuetzwert_E_oben_70 = 0.75
                    Stuetzwert_E_unten_80 = Stuetzwert_E_oben_80 = 0.79
                    E_m = 750
                    E_m_unten = 750
                    Delta_E_m = 0
                End If

            Case 3

                If E_m < 300 Then
                    Stuetzwert_E_unten_10 = Stuetzwert_E_oben_10 = 0.5
                    Stuetzwert_E_unten_20 = Stuetzwert_E_oben_20 = 0.78
                    Stuetzwert_E_unten_30 = Stuetzwert_E_oben_30 = 0.9
                    Stuetzwert_E_unten_40 = Stuetzwert_E_oben_40 = 0.94
                    Stuetzwert_E_unten_50 = Stuetzwert_E_oben_50 = 0.96
                    Stuetzwert_E_unten_60 = Stuetzwert_E_oben_60 = 0.97
                    Stuetzwert_E_unten_70 = Stuetzwert_E_oben_70 = 0.98
                    Stuetzwert_E_unten_80 = Stuetzwert_E_oben_80 = 0.98
                    E_m = 300
                    E_m_unten = 300
                    Delta_E_m = 0
                End If

                If E_m >= 300 And E_m <= 500 Then
                    Stuetzwert_E_unten_10 = 0.5
                    Stuetzwert_E_unten_20 = 0.78
                    Stuetzwert_E_unten_30 = 0.9
                    Stuetzwert_E_unten_40 = 0.94
                    Stuetzwert_E_unten_50 = 0.96
                    Stuetzwert_E_unten_60 = 0.97
                    Stuetzwert_E_unten_70 = 0.98
                    Stuetzwert_E_unten_80 = 0.98
                    Stuetzwert_E_oben_10 = 0.39
                    Stuetzwert_E_oben_20 = 0.64
                    Stuetzwert_E_oben_30 = 0.76
                    Stuetzwert_E_oben_40 = 0.84
                    Stuetzwert_E_oben_50 = 0.88
                    Stuetzwert_E_oben_60 = 0.91
                    Stuetzwert_E_oben_70 = 0.93
                    Stuetzwert_E_oben_80 = 0.95
                    E_m_unten = 300
                    Delta_E_m = 200
                End If

                If E_m >= 500 And E_m <= 750 Then
                    Stuetzwert_E_unten_10 = 0.39
                    Stuetzwert_E_unten_20 = 0.64
                    Stuetzwert_E_unten_30 = 0.76
                    Stuetzwert_E_unten_40 = 0.84
                    Stuetzwert_E_unten_50 = 0.88
                    Stuetzwert_E_unten_60 = 0.91
                    Stuetzwert_E_unten_70 = 0.93
                    Stuetzwert_E_unten_80 = 0.95
                    Stuetzwert_E_oben_10 = 0.28
                    Stuetzwert_E_oben_20 = 0.48
                    Stuetzwert_E_oben_30 = 0.62
                    Stuetzwert_E_oben_40 = 0.72
                    Stuetzwert_E_oben_50 = 0.79
                    Stuetzwert_E_oben_60 = 0.84
                    Stuetzwert_E_oben_70 = 0.88
                    Stuetzwert_E_oben_80 = 0.91
                    E_m_unten = 500
                    Delta_E_m = 250
                End If


                If E_m > 750 Then
                    Stuetzwert_E_unten_10 = Stuetzwert_E_oben_10 = 0.28
                    Stuetzwert_E_unten_20 = Stuetzwert_E_oben_20 = 0.48
                    Stuetzwert_E_unten_30 = Stuetzwert_E_oben_30 = 0.62
                    Stuetzwert_E_unten_40 = Stuetzwert_E_oben_40 = 0.72
                    Stuetzwert_E_unten_50 = Stuetzwert_E_oben_50 = 0.79
                    Stuetzwert_E_unten_60 = Stuetzwert_E_oben_60 = 0.84
                    Stuetzwert_E_unten_70 = Stuetzwert_E_oben_70 = 0.88
                    Stuetzwert_E_unten_80 = Stuetzwert_E_oben_80 = 0.91
                    E_m = 750
                    E_m_unten = 750
                    Delta_E_m = 0
                End If

        End Select

        ' teta_eff_SNA arrives as a fraction and is turned into a percentage, so 0.35 becomes 35
        ' and selects the 30 to 40 band.
        teta_eff_SNA = teta_eff_SNA * 100


        ' Values below 10 give 0, and values above 80 match no band and also return 0. Because
        ' Select Case takes the first matching Case, a boundary such as exactly 20 falls into the
        ' 10 to 20 band.
        Select Case teta_eff_SNA
            Case Is < 10
                C_TL_Vers_Sued = 0
            Case 10 To 20
                'Verhältnis ermitteln

                Stuetzstelle_oben = Stuetzwert_E_unten_10
                Stuetzstelle_unten = Stuetzwert_E_oben_10
                Stuetzstelle_oben_senkr = Stuetzwert_E_unten_20
                Stuetzstelle_unten_senkr = Stuetzwert_E_oben_20

                Delta_y = Delta_E_m
                Delta_teta_SNA = 10
                Dim Wert As Single
                Dim Wert_senkr As Single
                ' Wert is the illuminance interpolation at the lower teta column and Wert_senkr
                ' the one at the upper teta column. For example, with supports 0.2 and 0.16 at E_m
                ' 400: 0.2 − 0.04 / 200 × 100 = 0.18.
                Wert = Stuetzstelle_oben - (Stuetzstelle_oben - Stuetzstelle_unten) / Delta_y * (E_m - E_m_unten)
                Wert_senkr = Stuetzstelle_oben_senkr - (Stuetzstelle_oben_senkr - Stuetzstelle_unten_senkr) / Delta_y * (E_m - E_m_unten)


                ' Combines the two column values linearly over the 10-point teta step, using the
                ' distance above the band's lower teta.
                C_TL_Vers_Sued = Wert_senkr - (Wert_senkr - Wert) / Delta_teta_SNA * (teta_eff_SNA - 10)
                If C_TL_Vers_Sued < 0 Then
                    C_TL_Vers_Sued = C_TL_Vers_Sued * (-1)
                End If


            Case 20 To 30
                'Verhältnis ermitteln

                Stuetzstelle_oben = Stuetzwert_E_unten_20
                Stuetzstelle_unten = Stuetzwert_E_oben_20
                Stuetzstelle_oben_senkr = Stuetzwert_E_unten_30
                Stuetzstelle_unten_senkr = Stuetzwert_E_oben_30

                Delta_y = Delta_E_m
                Delta_teta_SNA = 10
                Dim Wert As Single
                Dim Wert_senkr As Single
                Wert = Stuetzstelle_oben - (Stuetzstelle_oben - Stuetzstelle_unten) / Delta_y * (E_m - E_m_unten)
                Wert_senkr = Stuetzstelle_oben_senkr - (Stuetzstelle_oben_senkr - Stuetzstelle_unten_senkr) / Delta_y * (E_m - E_m_unten)


                C_TL_Vers_Sued = Wert_senkr - (Wert_senkr - Wert) / Delta_teta_SNA * (teta_eff_SNA - 20)
                If C_TL_Vers_Sued < 0 Then
                    C_TL_Vers_Sued = C_TL_Vers_Sued * (-1)
                End If

            Case 30 To 40
                'Verhältnis ermitteln

                Stuetzstelle_oben = Stuetzwert_E_unten_30
                Stuetzstelle_unten = Stuetzwert_E_oben_30
                Stuetzstelle_oben_senkr = Stuetzwert_E_unten_40
                Stuetzstelle_unten_senkr = Stuetzwert_E_oben_40

                Delta_y = Delta_E_m
                Delta_teta_SNA = 10

                Dim Wert As Single
                Dim Wert_senkr As Single
                Wert = Stuetzstelle_oben - (Stuetzstelle_oben - Stuetzstelle_unten) / Delta_y * (E_m - E_m_unten)
                Wert_senkr = Stuetzstelle_oben_senkr - (Stuetzstelle_oben_senkr - Stuetzstelle_unten_senkr) / Delta_y * (E_m - E_m_unten)


                C_TL_Vers_Sued = Wert_senkr - (Wert_senkr - Wert) / Delta_teta_SNA * (teta_eff_SNA - 30)
                If C_TL_Vers_Sued < 0 Then
                    C_TL_Vers_Sued = C_TL_Vers_Sued * (-1)
                End If

            Case 40 To 50
                'Verhältnis ermitteln

                Stuetzstelle_oben = Stuetzwert_E_unten_40
                Stuetzstelle_unten = Stuetzwert_E_oben_40
                Stuetzstelle_oben_senkr = Stuetzwert_E_unten_50
                Stuetzstelle_unten_senkr = Stuetzwert_E_oben_50

                Delta_y = Delta_E_m
                Delta_teta_SNA = 10
                Dim Wert As Single
                Dim Wert_senkr As Single
                Wert = Stuetzstelle_oben - (Stuetzstelle_oben - Stuetzstelle_unten) / Delta_y * (E_m - E_m_unten)
                Wert_senkr = Stuetzstelle_oben_senkr - (Stuetzstelle_oben_senkr - Stuetzstelle_unten_senkr) / Delta_y * (E_m - E_m_unten)


                C_TL_Vers_Sued = Wert_senkr - (Wert_senkr - Wert) / Delta_teta_SNA * (teta_eff_SNA - 40)
                If C_TL_Vers_Sued < 0 Then
                    C_TL_Vers_Sued = C_TL_Vers_Sued * (-1)
                End If
            Case 50 To 60
                'Verhältnis ermitteln

                Stuetzstelle_oben = Stuetzwert_E_unten_50
                Stuetzstelle_unten = Stuetzwert_E_oben_50
                Stuetzstelle_oben_senkr = Stuetzwert_E_unten_60
                Stuetzstelle_unten_senkr = Stuetzwert_E_oben_60

                Delta_y = Delta_E_m
                Delta_teta_SNA = 10

                Dim Wert As Single
                Dim Wert_senkr As Single
                Wert = Stuetzstelle_oben - (Stuetzstelle_oben - Stuetzstelle_unten) / Delta_y * (E_m - E_m_unten)
                Wert_senkr = Stuetzstelle_oben_senkr - (Stuetzstelle_oben_senkr - Stuetzstelle_unten_senkr) / Delta_y * (E_m - E_m_unten)


                C_TL_Vers_Sued = Wert_senkr - (Wert_senkr - Wert) / Delta_teta_SNA * (teta_eff_SNA - 50)

                If C_TL_Vers_Sued < 0 Then
                    C_TL_Vers_Sued = C_TL_Vers_Sued * (-1)
                End If
            Case 60 To 70
                'Verhältnis ermitteln

                Stuetzstelle_oben = Stuetzwert_E_unten_60
                Stuetzstelle_unten = Stuetzwert_E_oben_60
                Stuetzstelle_oben_senkr = Stuetzwert_E_unten_70
                Stuetzstelle_unten_senkr = Stuetzwert_E_oben_70

                Delta_y = Delta_E_m
                Delta_teta_SNA = 10

                Dim Wert As Single
                Dim Wert_senkr As Single
                Wert = Stuetzstelle_oben - (Stuetzstelle_oben - Stuetzstelle_unten) / Delta_y * (E_m - E_m_unten)
                Wert_senkr = Stuetzstelle_oben_senkr - (Stuetzstelle_oben_senkr - Stuetzstelle_unten_senkr) / Delta_y * (E_m - E_m_unten)


                C_TL_Vers_Sued = Wert_senkr - (Wert_senkr - Wert) / Delta_teta_SNA * (teta_eff_SNA - 60)
                If C_TL_Vers_Sued < 0 Then
                    C_TL_Vers_Sued = C_TL_Vers_Sued * (-1)
                End If

            Case 70 To 80

                'Verhältnis ermitteln

                Stuetzstelle_oben = Stuetzwert_E_unten_70
                Stuetzstelle_unten = Stuetzwert_E_oben_70
                Stuetzstelle_oben_senkr = Stuetzwert_E_unten_80
                Stuetzstelle_unten_senkr = Stuetzwert_E_oben_80

                Delta_y = Delta_E_m
                Delta_teta_SNA = 10

                Dim Wert As Single
                Dim Wert_senkr As Single
                Wert = Stuetzstelle_oben - (Stuetzstelle_oben - Stuetzstelle_unten) / Delta_y * (E_m - E_m_unten)
                Wert_senkr = Stuetzstelle_oben_senkr - (Stuetzstelle_oben_senkr - Stuetzstelle_unten_senkr) / Delta_y * (E_m - E_m_unten)


                C_TL_Vers_Sued = Wert_senkr - (Wert_senkr - Wert) / Delta_teta_SNA * (teta_eff_SNA - 70)
                If C_TL_Vers_Sued < 0 Then
                    C_TL_Vers_Sued = C_TL_Vers_Sued * (-1)
                End If
        End Select

        Return C_TL_Vers_Sued

    End Function


    ''' <summary>
    ''' Same two-stage interpolation as Tabelle_9_Sued, with support values for the east/west
    ''' orientation. For every class and teta step these are at or below the south values.
    ''' </summary>
    Public Function Tabelle_9_OstWest(Klassifizierung As Single, E_m As Single, teta_eff_SNA As Single) As Single


        Dim Stuetzwert_E_unten_10, Stuetzwert_E_unten_20, Stuetzwert_E_unten_30, Stuetzwert_E_unten_40 As Single
        Dim Stuetzwert_E_unten_50, Stuetzwert_E_unten_60, Stuetzwert_E_unten_70, Stuetzwert_E_unten_80 As Single
        Dim Stuetzwert_E_oben_10, Stuetzwert_E_oben_20, Stuetzwert_E_oben_30, Stuetzwert_E_oben_40 As Single
        Dim Stuetzwert_E_oben_50, Stuetzwert_E_oben_60, Stuetzwert_E_oben_70, Stuetzwert_E_oben_80 As Single
        Dim E_m_unten, Delta_E_m As Single
        Dim Stuetzstelle_unten, Stuetzstelle_oben As Single
        Dim Stuetzstelle_unten_senkr, Stuetzstelle_oben_senkr As Single
        Dim Delta_teta_SNA As Single
        Dim Delta_y As Single
        Dim C_TL_Vers_Ost_West As Single


        ' Class codes 1 to 3 select the support rows; unknown codes load no values.
        Select Case Klassifizierung
            Case 0
                Stuetzwert_E_unten_10 = Stuetzwert_E_oben_10 = 0
                Stuetzwert_E_unten_20 = Stuetzwert_E_oben_20 = 0
                Stuetzwert_E_unten_30 = Stuetzwert_E_oben_30 = 0
                Stuetzwert_E_unten_40 = Stuetzwert_E_oben_40 = 0
                Stuetzwert_E_unten_50 = Stuetzwert_E_oben_50 = 0
                Stuetzwert_E_unten_60 = Stuetzwert_E_oben_60 = 0
                Stuetzwert_E_unten_70 = Stuetzwert_E_oben_70 = 0
                Stuetzwert_E_unten_80 = Stuetzwert_E_oben_80 = 0
                E_m = 0
                E_m_unten = 0
                Delta_E_m = 0

            Case 1

                If E_m < 300 Then
                    Stuetzwert_E_unten_10 = Stuetzwert_E_oben_10 = 0.17
                    Stuetzwert_E_unten_20 = Stuetzwert_E_oben_20 = 0.34
                    Stuetzwert_E_unten_30 = Stuetzwert_E_oben_30 = 0.48
                    Stuetzwert_E_unten_40 = Stuetzwert_E_oben_40 = 0.6
                    Stuetzwert_E_unten_50 = Stuetzwert_E_oben_50 = 0.69
                    Stuetzwert_E_unten_60 = Stuetzwert_E_oben_60 = 0.76
                    Stuetzwert_E_unten_70 = Stuetzwert_E_oben_70 = 0.82
                    Stuetzwert_E_unten_80 = Stuetzwert_E_oben_80 = 0.86
                    E_m = 300
                    E_m_unten = 300
                    Delta_E_m = 0
                End If

                If E_m >= 300 And E_m <= 500 Then
                    Stuetzwert_E_unten_10 = 0.17
                    Stuetzwert_E_unten_20 = 0.34
                    Stuetzwert_E_unten_30 = 0.48
                    Stuetzwert_E_unten_40 = 0.6
                    Stuetzwert_E_unten_50 = 0.69
                    Stuetzwert_E_unten_60 = 0.76
                    Stuetzwert_E_unten_70 = 0.82
                    Stuetzwert_E_unten_80 = 0.86
                    Stuetzwert_E_oben_10 = 0.14
                    Stuetzwert_E_oben_20 = 0.26
                    Stuetzwert_E_oben_30 = 0.38
                    Stuetzwert_E_oben_40 = 0.47
                    Stuetzwert_E_oben_50 = 0.55
                    Stuetzwert_E_oben_60 = 0.62
                    Stuetzwert_E_oben_70 = 0.67
                    Stuetzwert_E_oben_80 = 0.72
                    E_m_unten = 300
                    Delta_E_m = 200
                End If

                If E_m >= 500 And E_m <= 750 Then
                    Stuetzwert_E_unten_10 = 0.14
                    Stuetzwert_E_unten_20 = 0.26
                    Stuetzwert_E_unten_30 = 0.38
                    Stuetzwert_E_unten_40 = 0.47
                    Stuetzwert_E_unten_50 = 0.55
                    Stuetzwert_E_unten_60 = 0.62
                    Stuetzwert_E_unten_70 = 0.67
                    Stuetzwert_E_unten_80 = 0.72
                    Stuetzwert_E_oben_10 = 0.09
                    Stuetzwert_E_oben_20 = 0.18
                    Stuetzwert_E_oben_30 = 0.27
                    Stuetzwert_E_oben_40 = 0.34
                    Stuetzwert_E_oben_50 = 0.41
                    Stuetzwert_E_oben_60 = 0.47
                    Stuetzwert_E_oben_70 = 0.52
                    Stuetzwert_E_oben_80 = 0.57
                    E_m_unten = 500
                    Delta_E_m = 250
                End If


                If E_m > 750 Then
                    Stuetzwert_E_unten_10 = Stuetzwert_E_oben_10 = 0.09
                    Stuetzwert_E_unten_20 = Stuetzwert_E_oben_20 = 0.18
                    Stuetzwert_E_unten_30 = Stuetzwert_E_oben_30 = 0.27
                    Stuetzwert_E_unten_40 = Stuetzwert_E_oben_40 = 0.34
                    Stuetzwert_E_unten_50 = Stuetzwert_E_oben_50 = 0.41
                    Stuetzwert_E_unten_60 = Stuetzwert_E_oben_60 = 0.47
                    Stuetzwert_E_unten_70 = Stuetzwert_E_oben_70 = 0.52
                    Stuetzwert_E_unten_80 = Stuetzwert_E_oben_80 = 0.57
                    E_m = 750
                    E_m_unten = 750
                    Delta_E_m = 0
                End If

            Case 2

                If E_m < 300 Then
                    Stuetzwert_E_unten_10 = Stuetzwert_E_oben_10 = 0.29
                    Stuetzwert_E_unten_20 = Stuetzwert_E_oben_20 = 0.52
                    Stuetzwert_E_unten_30 = Stuetzwert_E_oben_30 = 0.69
                    Stuetzwert_E_unten_40 = Stuetzwert_E_oben_40 = 0.8
                    Stuetzwert_E_unten_50 = Stuetzwert_E_oben_50 = 0.87
                    Stuetzwert_E_unten_60 = Stuetzwert_E_oben_60 = 0.91
                    Stuetzwert_E_unten_70 = Stuetzwert_E_oben_70 = 0.93
                    Stuetzwert_E_unten_80 = Stuetzwert_E_oben_80 = 0.95
                    E_m = 300
                    E_m_unten = 300
                    Delta_E_m = 0
                End If

                If E_m >= 300 And E_m <= 500 Then
                    Stuetzwert_E_unten_10 = 0.29
                    Stuetzwert_E_unten_20 = 0.52
                    Stuetzwert_E_unten_30 = 0.69
                    Stuetzwert_E_unten_40 = 0.8
                    Stuetzwert_E_unten_50 = 0.87
                    Stuetzwert_E_unten_60 = 0.91
                    Stuetzwert_E_unten_70 = 0.93
                    Stuetzwert_E_unten_80 = 0.95
                    Stuetzwert_E_oben_10 = 0.22
                    Stuetzwert_E_oben_20 = 0.41
                    Stuetzwert_E_oben_30 = 0.55
                    Stuetzwert_E_oben_40 = 0.66
                    Stuetzwert_E_oben_50 = 0.73
                    Stuetzwert_E_oben_60 = 0.78
                    Stuetzwert_E_oben_70 = 0.82
                    Stuetzwert_E_oben_80 = 0.85
                    E_m_unten = 300
                    Delta_E_m = 200
                End If

                If E_m >= 500 And E_m <= 750 Then
                    Stuetzwert_E_unten_10 = 0.22
                    Stuetzwert_E_unten_20 = 0.41
                    Stuetzwert_E_unten_30 = 0.55
                    Stuetzwert_E_unten_40 = 0.66
                    Stuetzwert_E_unten_50 = 0.73
                    Stuetzwert_E_unten_60 = 0.78
                    Stuetzwert_E_unten_70 = 0.82
                    Stuetzwert_E_unten_80 = 0.85
                    Stuetzwert_E_oben_10 = 0.15
                    Stuetzwert_E_oben_20 = 0.29
                    Stuetzwert_E_oben_30 = 0.41
                    Stuetzwert_E_oben_40 = 0.5
                    Stuetzwert_E_oben_50 = 0.58
                    Stuetzwert_E_oben_60 = 0.64
                    Stuetzwert_E_oben_70 = 0.7
                    Stuetzwert_E_oben_80 = 0.74
                    E_m_unten = 500
                    Delta_E_m = 250
                End If


                If E_m > 750 Then
                    Stuetzwert_E_unten_10 = Stuetzwert_E_oben_10 = 0.15
                    Stuetzwert_E_unten_20 = Stuetzwert_E_oben_20 = 0.29
                    Stuetzwert_E_unten_30 = Stuetzwert_E_oben_30 = 0.41
                    Stuetzwert_E_unten_40 = Stuetzwert_E_oben_40 = 0.5
                    Stuetzwert_E_unten_50 = Stuetzwert_E_oben_50 = 0.58
                    Stuetzwert_E_unten_60 = Stuetzwert_E_oben_60 = 0.64
                    Stuetzwert_E_unten_70 = Stuetzwert_E_oben_70 = 0.7
                    Stuetzwert_E_unten_80 = Stuetzwert_E_oben_80 = 0.74
                    E_m = 750
                    E_m_unten = 750
                    Delta_E_m = 0
                End If

            Case 3

                If E_m < 300 Then
                    Stuetzwert_E_unten_10 = Stuetzwert_E_oben_10 = 0.44
                    Stuetzwert_E_unten_20 = Stuetzwert_E_oben_20 = 0.72
                    Stuetzwert_E_unten_30 = Stuetzwert_E_oben_30 = 0.86
                    Stuetzwert_E_unten_40 = Stuetzwert_E_oben_40 = 0.92
                    Stuetzwert_E_unten_50 = Stuetzwert_E_oben_50 = 0.95
                    Stuetzwert_E_unten_60 = Stuetzwert_E_oben_60 = 0.96
                    Stuetzwert_E_unten_70 = Stuetzwert_E_oben_70 = 0.97
                    Stuetzwert_E_unten_80 = Stuetzwert_E_oben_80 = 0.98
                    E_m = 300
                    E_m_unten = 300
                    Delta_E_m = 0
                End If

                If E_m >= 300 And E_m <= 500 Then
                    Stuetzwert_E_unten_10 = 0.44
                    Stuetzwert_E_unten_20 = 0.72
                    Stuetzwert_E_unten_30 = 0.86
                    Stuetzwert_E_unten_40 = 0.92
                    Stuetzwert_E_unten_50 = 0.95
                    Stuetzwert_E_unten_60 = 0.96
                    Stuetzwert_E_unten_70 = 0.97
                    Stuetzwert_E_unten_80 = 0.98
                    Stuetzwert_E_oben_10 = 0.34
                    Stuetzwert_E_oben_20 = 0.58
                    Stuetzwert_E_oben_30 = 0.72
                    Stuetzwert_E_oben_40 = 0.8
                    Stuetzwert_E_oben_50 = 0.85
                    Stuetzwert_E_oben_60 = 0.89
                    Stuetzwert_E_oben_70 = 0.91
                    Stuetzwert_E_oben_80 = 0.93
                    E_m_unten = 300
                    Delta_E_m = 200
                End If

                If E_m >= 500 And E_m <= 750 Then
                    Stuetzwert_E_unten_10 = 0.34
                    Stuetzwert_E_unten_20 = 0.58
                    Stuetzwert_E_unten_30 = 0.72
                    Stuetzwert_E_unten_40 = 0.8
                    Stuetzwert_E_unten_50 = 0.85
                    Stuetzwert_E_unten_60 = 0.89
                    Stuetzwert_E_unten_70 = 0.91
                    Stuetzwert_E_unten_80 = 0.93
                    Stuetzwert_E_oben_10 = 0.24
                    Stuetzwert_E_oben_20 = 0.43
                    Stuetzwert_E_oben_30 = 0.57
                    Stuetzwert_E_oben_40 = 0.67
                    Stuetzwert_E_oben_50 = 0.74
                    Stuetzwert_E_oben_60 = 0.8
                    Stuetzwert_E_oben_70 = 0.84
                    Stuetzwert_E_oben_80 = 0.87
                    E_m_unten = 500
                    Delta_E_m = 250
                End If


                If E_m > 750 Then
                    Stuetzwert_E_unten_10 = Stuetzwert_E_oben_10 = 0.24
                    Stuetzwert_E_unten_20 = Stuetzwert_E_oben_20 = 0.43
                    Stuetzwert_E_unten_30 = Stuetzwert_E_oben_30 = 0.57
                    Stuetzwert_E_unten_40 = Stuetzwert_E_oben_40 = 0.67
                    Stuetzwert_E_unten_50 = Stuetzwert_E_oben_50 = 0.74
                    Stuetzwert_E_unten_60 = Stuetzwert_E_oben_60 = 0.8
                    Stuetzwert_E_unten_70 = Stuetzwert_E_oben_70 = 0.84
                    Stuetzwert_E_unten_80 = Stuetzwert_E_oben_80 = 0.87
                    E_m = 750
                    E_m_unten = 750
                    Delta_E_m = 0
                End If

        End Select

        ' Converts the fraction to a percentage before choosing the teta band, exactly as in
        ' Tabelle_9_Sued.
        teta_eff_SNA = teta_eff_SNA * 100

        ' Same banding as the south table: below 10 or above 80 returns 0, and a boundary value
        ' goes to the lower band.
        Select Case teta_eff_SNA
            Case Is < 10
                C_TL_Vers_Ost_West = 0
            Case 10 To 20
                'Verhältnis ermitteln

                Stuetzstelle_oben = Stuetzwert_E_unten_10
                Stuetzstelle_unten = Stuetzwert_E_oben_10
                Stuetzstelle_oben_senkr = Stuetzwert_E_unten_20
                Stuetzstelle_unten_senkr = Stuetzwert_E_oben_20

                Delta_y = Delta_E_m
                Delta_teta_SNA = 10

                Dim Wert As Single
                Dim Wert_senkr As Single
                Wert = Stuetzstelle_oben - (Stuetzstelle_oben - Stuetzstelle_unten) / Delta_y * (E_m - E_m_unten)
                Wert_senkr = Stuetzstelle_oben_senkr - (Stuetzstelle_oben_senkr - Stuetzstelle_unten_senkr) / Delta_y * (E_m - E_m_unten)


                C_TL_Vers_Ost_West = Wert_senkr - (Wert_senkr - Wert) / Delta_teta_SNA * (teta_eff_SNA - 10)

                If C_TL_Vers_Ost_West < 0 Then
                    C_TL_Vers_Ost_West = C_TL_Vers_Ost_West * (-1)
                End If

            Case 20 To 30
                'Verhältnis ermitteln

                Stuetzstelle_oben = Stuetzwert_E_unten_20
                Stuetzstelle_unten = Stuetzwert_E_oben_20
                Stuetzstelle_oben_senkr = Stuetzwert_E_unten_30
                Stuetzstelle_unten_senkr = Stuetzwert_E_oben_30

                Delta_y = Delta_E_m
                Delta_teta_SNA = 10
                Dim Wert As Single
                Dim Wert_senkr As Single
                Wert = Stuetzstelle_oben - (Stuetzstelle_oben - Stuetzstelle_unten) / Delta_y * (E_m - E_m_unten)
                Wert_senkr = Stuetzstelle_oben_senkr - (Stuetzstelle_oben_senkr - Stuetzstelle_unten_senkr) / Delta_y * (E_m - E_m_unten)


                C_TL_Vers_Ost_West = Wert_senkr - (Wert_senkr - Wert) / Delta_teta_SNA * (teta_eff_SNA - 20)

                If C_TL_Vers_Ost_West < 0 Then
                    C_TL_Vers_Ost_West = C_TL_Vers_Ost_West * (-1)
                End If
            Case 30 To 40
                'Verhältnis ermitteln

                Stuetzstelle_oben = Stuetzwert_E_unten_30
                Stuetzstelle_unten = Stuetzwert_E_oben_30
                Stuetzstelle_oben_senkr = Stuetzwert_E_unten_40
                Stuetzstelle_unten_senkr = Stuetzwert_E_oben_40

                Delta_y = Delta_E_m
                Delta_teta_SNA = 10

                Dim Wert As Single
                Dim Wert_senkr As Single
                Wert = Stuetzstelle_oben - (Stuetzstelle_oben - Stuetzstelle_unten) / Delta_y * (E_m - E_m_unten)
                Wert_senkr = Stuetzstelle_oben_senkr - (Stuetzstelle_oben_senkr - Stuetzstelle_unten_senkr) / Delta_y * (E_m - E_m_unten)


                C_TL_Vers_Ost_West = Wert_senkr - (Wert_senkr - Wert) / Delta_teta_SNA * (teta_eff_SNA - 30)

                If C_TL_Vers_Ost_West < 0 Then
                    C_TL_Vers_Ost_West = C_TL_Vers_Ost_West * (-1)
                End If

            Case 40 To 50
                'Verhältnis ermitteln

                Stuetzstelle_oben = Stuetzwert_E_unten_40
                Stuetzstelle_unten = Stuetzwert_E_oben_40
                Stuetzstelle_oben_senkr = Stuetzwert_E_unten_50
                Stuetzstelle_unten_senkr = Stuetzwert_E_oben_50

                Delta_y = Delta_E_m
                Delta_teta_SNA = 10

                Dim Wert As Single
                Dim Wert_senkr As Single
                Wert = Stuetzstelle_oben - (Stuetzstelle_oben - Stuetzstelle_unten) / Delta_y * (E_m - E_m_unten)
                Wert_senkr = Stuetzstelle_oben_senkr - (Stuetzstelle_oben_senkr - Stuetzstelle_unten_senkr) / Delta_y * (E_m - E_m_unten)


                C_TL_Vers_Ost_West = Wert_senkr - (Wert_senkr - Wert) / Delta_teta_SNA * (teta_eff_SNA - 40)

                If C_TL_Vers_Ost_West < 0 Then
                    C_TL_Vers_Ost_West = C_TL_Vers_Ost_West * (-1)
                End If
            Case 50 To 60
                'Verhältnis ermitteln

                Stuetzstelle_oben = Stuetzwert_E_unten_50
                Stuetzstelle_unten = Stuetzwert_E_oben_50
                Stuetzstelle_oben_senkr = Stuetzwert_E_unten_60
                Stuetzstelle_unten_senkr = Stuetzwert_E_oben_60

                Delta_y = Delta_E_m
                Delta_teta_SNA = 10

                Dim Wert As Single
                Dim Wert_senkr As Single
                Wert = Stuetzstelle_oben - (Stuetzstelle_oben - Stuetzstelle_unten) / Delta_y * (E_m - E_m_unten)
                Wert_senkr = Stuetzstelle_oben_senkr - (Stuetzstelle_oben_senkr - Stuetzstelle_unten_senkr) / Delta_y * (E_m - E_m_unten)


                C_TL_Vers_Ost_West = Wert_senkr - (Wert_senkr - Wert) / Delta_teta_SNA * (teta_eff_SNA - 50)

                If C_TL_Vers_Ost_West < 0 Then
                    C_TL_Vers_Ost_West = C_TL_Vers_Ost_West * (-1)
                End If
            Case 60 To 70

                Stuetzstelle_oben = Stuetzwert_E_unten_60
                Stuetzstelle_unten = Stuetzwert_E_oben_60
                Stuetzstelle_oben_senkr = Stuetzwert_E_unten_70
                Stuetzstelle_unten_senkr = Stuetzwert_E_oben_70

                Delta_y = Delta_E_m
                Delta_teta_SNA = 10

                Dim Wert As Single
                Dim Wert_senkr As Single
                Wert = Stuetzstelle_oben - (Stuetzstelle_oben - Stuetzstelle_unten) / Delta_y * (E_m - E_m_unten)
                Wert_senkr = Stuetzstelle_oben_senkr - (Stuetzstelle_oben_senkr - Stuetzstelle_unten_senkr) / Delta_y * (E_m - E_m_unten)


                C_TL_Vers_Ost_West = Wert_senkr - (Wert_senkr - Wert) / Delta_teta_SNA * (teta_eff_SNA - 60)

                If C_TL_Vers_Ost_West < 0 Then
                    C_TL_Vers_Ost_West = C_TL_Vers_Ost_West * (-1)
                End If

            Case 70 To 80

                Stuetzstelle_oben = Stuetzwert_E_unten_70
                Stuetzstelle_unten = Stuetzwert_E_oben_70
                Stuetzstelle_oben_senkr = Stuetzwert_E_unten_80
                Stuetzstelle_unten_senkr = Stuetzwert_E_oben_80

                Delta_y = Delta_E_m
                Delta_teta_SNA = 10

                Dim Wert As Single
                Dim Wert_senkr As Single
                Wert = Stuetzstelle_oben - (Stuetzstelle_oben - Stuetzstelle_unten) / Delta_y * (E_m - E_m_unten)
                Wert_senkr = Stuetzstelle_oben_senkr - (Stuetzstelle_oben_senkr - Stuetzstelle_unten_senkr) / Delta_y * (E_m - E_m_unten)


                C_TL_Vers_Ost_West = Wert_senkr - (Wert_senkr - Wert) / Delta_teta_SNA * (teta_eff_SNA - 70)

                If C_TL_Vers_Ost_West < 0 Then
                    C_TL_Vers_Ost_West = C_TL_Vers_Ost_West * (-1)
                End If

        End Select

        Return C_TL_Vers_Ost_West


    End Function


    ''' <summary>
    ''' Same two-stage interpolation again, with the north support values. For every class and teta
    ''' step these are at or below the east/west values.
    ''' </summary>
    Public Function Tabelle_9_Nord(Klassifizierung As Single, E_m As Single, teta_eff_SNA As Single) As Single


        Dim Stuetzwert_E_unten_10, Stuetzwert_E_unten_20, Stuetzwert_E_unten_30, Stuetzwert_E_unten_40 As Single
        Dim Stuetzwert_E_unten_50, Stuetzwert_E_unten_60, Stuetzwert_E_unten_70, Stuetzwert_E_unten_80 As Single
        Dim Stuetzwert_E_oben_10, Stuetzwert_E_oben_20, Stuetzwert_E_oben_30, Stuetzwert_E_oben_40 As Single
        Dim Stuetzwert_E_oben_50, Stuetzwert_E_oben_60, Stuetzwert_E_oben_70, Stuetzwert_E_oben_80 As Single
        Dim E_m_unten, Delta_E_m As Single
        Dim Stuetzstelle_unten, Stuetzstelle_oben As Single
        Dim Stuetzstelle_unten_senkr, Stuetzstelle_oben_senkr As Single
        Dim Delta_teta_SNA As Single
        Dim Delta_y As Single
        Dim C_TL_Vers_Nord As Single


        ' Class codes 1 to 3 select the support rows; unknown codes load no values.
        Select Case Klassifizierung
            Case 0
                Stuetzwert_E_unten_10 = Stuetzwert_E_oben_10 = 0
                Stuetzwert_E_unten_20 = Stuetzwert_E_oben_20 = 0
                Stuetzwert_E_unten_30 = Stuetzwert_E_oben_30 = 0
                Stuetzwert_E_unten_40 = Stuetzwert_E_oben_40 = 0
                Stuetzwert_E_unten_50 = Stuetzwert_E_oben_50 = 0
                Stuetzwert_E_unten_60 = Stuetzwert_E_oben_60 = 0
                Stuetzwert_E_unten_70 = Stuetzwert_E_oben_70 = 0
                Stuetzwert_E_unten_80 = Stuetzwert_E_oben_80 = 0
                E_m = 0
                E_m_unten = 0
                Delta_E_m = 0

            Case 1

                If E_m < 300 Then
                    Stuetzwert_E_unten_10 = Stuetzwert_E_oben_10 = 0.15
                    Stuetzwert_E_unten_20 = Stuetzwert_E_oben_20 = 0.3
                    Stuetzwert_E_unten_30 = Stuetzwert_E_oben_30 = 0.43
                    Stuetzwert_E_unten_40 = Stuetzwert_E_oben_40 = 0.55
                    Stuetzwert_E_unten_50 = Stuetzwert_E_oben_50 = 0.64
                    Stuetzwert_E_unten_60 = Stuetzwert_E_oben_60 = 0.71
                    Stuetzwert_E_unten_70 = Stuetzwert_E_oben_70 = 0.77
                    Stuetzwert_E_unten_80 = Stuetzwert_E_oben_80 = 0.82
                    E_m = 300
                    E_m_unten = 300
                    Delta_E_m = 0
                End If

                If E_m >= 300 And E_m <= 500 Then
                    Stuetzwert_E_unten_10 = 0.15
                    Stuetzwert_E_unten_20 = 0.3
                    Stuetzwert_E_unten_30 = 0.43
                    Stuetzwert_E_unten_40 = 0.55
                    Stuetzwert_E_unten_50 = 0.64
                    Stuetzwert_E_unten_60 = 0.71
                    Stuetzwert_E_unten_70 = 0.77
                    Stuetzwert_E_unten_80 = 0.82
                    Stuetzwert_E_oben_10 = 0.12
                    Stuetzwert_E_oben_20 = 0.23
                    Stuetzwert_E_oben_30 = 0.34
                    Stuetzwert_E_oben_40 = 0.43
                    Stuetzwert_E_oben_50 = 0.51
                    Stuetzwert_E_oben_60 = 0.57
                    Stuetzwert_E_oben_70 = 0.63
                    Stuetzwert_E_oben_80 = 0.68
                    E_m_unten = 300
                    Delta_E_m = 200
                End If

                If E_m >= 500 And E_m <= 750 Then
                    Stuetzwert_E_unten_10 = 0.12
                    Stuetzwert_E_unten_20 = 0.23
                    Stuetzwert_E_unten_30 = 0.34
                    Stuetzwert_E_unten_40 = 0.43
                    Stuetzwert_E_unten_50 = 0.51
                    Stuetzwert_E_unten_60 = 0.57
                    Stuetzwert_E_unten_70 = 0.63
                    Stuetzwert_E_unten_80 = 0.68
                    Stuetzwert_E_oben_10 = 0.08
                    Stuetzwert_E_oben_20 = 0.16
                    Stuetzwert_E_oben_30 = 0.24
                    Stuetzwert_E_oben_40 = 0.31
                    Stuetzwert_E_oben_50 = 0.37
                    Stuetzwert_E_oben_60 = 0.43
                    Stuetzwert_E_oben_70 = 0.48
                    Stuetzwert_E_oben_80 = 0.52
                    E_m_unten = 500
                    Delta_E_m = 250
                End If


                If E_m > 750 Then
                    Stuetzwert_E_unten_10 = Stuetzwert_E_oben_10 = 0.08
                    Stuetzwert_E_unten_20 = Stuetzwert_E_oben_20 = 0.16
                    Stuetzwert_E_unten_30 = Stuetzwert_E_oben_30 = 0.24
                    Stuetzwert_E_unten_40 = Stuetzwert_E_oben_40 = 0.31
                    Stuetzwert_E_unten_50 = Stuetzwert_E_oben_50 = 0.37
                    Stuetzwert_E_unten_60 = Stuetzwert_E_oben_60 = 0.43
                    Stuetzwert_E_unten_70 = Stuetzwert_E_oben_70 = 0.48
                    Stuetzwert_E_unten_80 = Stuetzwert_E_oben_80 = 0.52
                    E_m = 750
                    E_m_unten = 750
                    Delta_E_m = 0
                End If

            Case 2

                If E_m < 300 Then
                    Stuetzwert_E_unten_10 = Stuetzwert_E_oben_10 = 0.25
                    Stuetzwert_E_unten_20 = Stuetzwert_E_oben_20 = 0.47
                    Stuetzwert_E_unten_30 = Stuetzwert_E_oben_30 = 0.64
                    Stuetzwert_E_unten_40 = Stuetzwert_E_oben_40 = 0.76
                    Stuetzwert_E_unten_50 = Stuetzwert_E_oben_50 = 0.83
                    Stuetzwert_E_unten_60 = Stuetzwert_E_oben_60 = 0.88
                    Stuetzwert_E_unten_70 = Stuetzwert_E_oben_70 = 0.91
                    Stuetzwert_E_unten_80 = Stuetzwert_E_oben_80 = 0.93
                    E_m = 300
                    E_m_unten = 300
                    Delta_E_m = 0
                End If

                If E_m >= 300 And E_m <= 500 Then
                    Stuetzwert_E_unten_10 = 0.25
                    Stuetzwert_E_unten_20 = 0.47
                    Stuetzwert_E_unten_30 = 0.64
                    Stuetzwert_E_unten_40 = 0.76
                    Stuetzwert_E_unten_50 = 0.83
                    Stuetzwert_E_unten_60 = 0.88
                    Stuetzwert_E_unten_70 = 0.91
                    Stuetzwert_E_unten_80 = 0.93
                    Stuetzwert_E_oben_10 = 0.2
                    Stuetzwert_E_oben_20 = 0.37
                    Stuetzwert_E_oben_30 = 0.51
                    Stuetzwert_E_oben_40 = 0.61
                    Stuetzwert_E_oben_50 = 0.69
                    Stuetzwert_E_oben_60 = 0.75
                    Stuetzwert_E_oben_70 = 0.79
                    Stuetzwert_E_oben_80 = 0.82
                    E_m_unten = 300
                    Delta_E_m = 200
                End If

                If E_m >= 500 And E_m <= 750 Then
                    Stuetzwert_E_unten_10 = 0.2
                    Stuetzwert_E_unten_20 = 0.37
                    Stuetzwert_E_unten_30 = 0.51
                    Stuetzwert_E_unten_40 = 0.61
                    Stuetzwert_E_unten_50 = 0.69
                    Stuetzwert_E_unten_60 = 0.75
                    Stuetzwert_E_unten_70 = 0.79
                    Stuetzwert_E_unten_80 = 0.82
                    Stuetzwert_E_oben_10 = 0.14
                    Stuetzwert_E_oben_20 = 0.26
                    Stuetzwert_E_oben_30 = 0.37
                    Stuetzwert_E_oben_40 = 0.46
                    Stuetzwert_E_oben_50 = 0.54
                    Stuetzwert_E_oben_60 = 0.6
                    Stuetzwert_E_oben_70 = 0.65
                    Stuetzwert_E_oben_80 = 0.7
                    E_m_unten = 500
                    Delta_E_m = 250
                End If


                If E_m > 750 Then
                    Stuetzwert_E_unten_10 = Stuetzwert_E_oben_10 = 0.14
                    Stuetzwert_E_unten_20 = Stuetzwert_E_oben_20 = 0.26
                    Stuetzwert_E_unten_30 = Stuetzwert_E_oben_30 = 0.37
                    Stuetzwert_E_unten_40 = Stuetzwert_E_oben_40 = 0.46
                    Stuetzwert_E_unten_50 = Stuetzwert_E_oben_50 = 0.54
                    Stuetzwert_E_unten_60 = Stuetzwert_E_oben_60 = 0.6
                    Stuetzwert_E_unten_70 = Stuetzwert_E_oben_70 = 0.65
                    Stuetzwert_E_unten_80 = Stuetzwert_E_oben_80 = 0.7
                    E_m = 750
                    E_m_unten = 750
                    Delta_E_m = 0
                End If

            Case 3

                If E_m < 300 Then
                    Stuetzwert_E_unten_10 = Stuetzwert_E_oben_10 = 0.39
                    Stuetzwert_E_unten_20 = Stuetzwert_E_oben_20 = 0.67
                    Stuetzwert_E_unten_30 = Stuetzwert_E_oben_30 = 0.82
                    Stuetzwert_E_unten_40 = Stuetzwert_E_oben_40 = 0.9
                    Stuetzwert_E_unten_50 = Stuetzwert_E_oben_50 = 0.93
                    Stuetzwert_E_unten_60 = Stuetzwert_E_oben_60 = 0.95
                    Stuetzwert_E_unten_70 = Stuetzwert_E_oben_70 = 0.96
                    Stuetzwert_E_unten_80 = Stuetzwert_E_oben_80 = 0.97
                    E_m = 300
                    E_m_unten = 300
                    Delta_E_m = 0
                End If

                If E_m >= 300 And E_m <= 500 Then
                    Stuetzwert_E_unten_10 = 0.39
                    Stuetzwert_E_unten_20 = 0.67
                    Stuetzwert_E_unten_30 = 0.82
                    Stuetzwert_E_unten_40 = 0.9
                    Stuetzwert_E_unten_50 = 0.93
                    Stuetzwert_E_unten_60 = 0.95
                    Stuetzwert_E_unten_70 = 0.96
                    Stuetzwert_E_unten_80 = 0.97
                    Stuetzwert_E_oben_10 = 0.3
                    Stuetzwert_E_oben_20 = 0.53
                    Stuetzwert_E_oben_30 = 0.68
                    Stuetzwert_E_oben_40 = 0.76
                    Stuetzwert_E_oben_50 = 0.82
                    Stuetzwert_E_oben_60 = 0.86
                    Stuetzwert_E_oben_70 = 0.89
                    Stuetzwert_E_oben_80 = 0.91
                    E_m_unten = 300
                    Delta_E_m = 200
                End If

                If E_m >= 500 And E_m <= 750 Then
                    Stuetzwert_E_unten_10 = 0.3
                    Stuetzwert_E_unten_20 = 0.53
                    Stuetzwert_E_unten_30 = 0.68
                    Stuetzwert_E_unten_40 = 0.76
                    Stuetzwert_E_unten_50 = 0.82
                    Stuetzwert_E_unten_60 = 0.86
                    Stuetzwert_E_unten_70 = 0.89
                    Stuetzwert_E_unten_80 = 0.91
                    Stuetzwert_E_oben_10 = 0.21
                    Stuetzwert_E_oben_20 = 0.39
                    Stuetzwert_E_oben_30 = 0.52
                    Stuetzwert_E_oben_40 = 0.62
                    Stuetzwert_E_oben_50 = 0.7
                    Stuetzwert_E_oben_60 = 0.76
                    Stuetzwert_E_oben_70 = 0.81
                    Stuetzwert_E_oben_80 = 0.84
                    E_m_unten = 500
                    Delta_E_m = 250

                End If


                If E_m > 750 Then
                    Stuetzwert_E_unten_10 = Stuetzwert_E_oben_10 = 0.21
                    Stuetzwert_E_unten_20 = Stuetzwert_E_oben_20 = 0.39
                    Stuetzwert_E_unten_30 = Stuetzwert_E_oben_30 = 0.52
                    Stuetzwert_E_unten_40 = Stuetzwert_E_oben_40 = 0.62
                    Stuetzwert_E_unten_50 = Stuetzwert_E_oben_50 = 0.7
                    Stuetzwert_E_unten_60 = Stuetzwert_E_oben_60 = 0.76
                    Stuetzwert_E_unten_70 = Stuetzwert_E_oben_70 = 0.81
                    Stuetzwert_E_unten_80 = Stuetzwert_E_oben_80 = 0.84
                    E_m = 750
                    E_m_unten = 750
                    Delta_E_m = 0
                End If

        End Select

        ' Converts the fraction to a percentage, so 0.55 selects the 50 to 60 band.
        teta_eff_SNA = teta_eff_SNA * 100

        ' Banding and interpolation match the other two orientation tables. Only the support
        ' values differ.
        Select Case teta_eff_SNA
            Case Is < 10
                C_TL_Vers_Nord = 0
            Case 10 To 20
                'Verhältnis ermitteln

                Stuetzstelle_oben = Stuetzwert_E_unten_10
                Stuetzstelle_unten = Stuetzwert_E_oben_10
                Stuetzstelle_oben_senkr = Stuetzwert_E_unten_20
                Stuetzstelle_unten_senkr = Stuetzwert_E_oben_20

                Delta_y = Delta_E_m
                Delta_teta_SNA = 10

                Dim Wert As Single
                Dim Wert_senkr As Single
                Wert = Stuetzstelle_oben - (Stuetzstelle_oben - Stuetzstelle_unten) / Delta_y * (E_m - E_m_unten)
                Wert_senkr = Stuetzstelle_oben_senkr - (Stuetzstelle_oben_senkr - Stuetzstelle_unten_senkr) / Delta_y * (E_m - E_m_unten)


                C_TL_Vers_Nord = Wert_senkr - (Wert_senkr - Wert) / Delta_teta_SNA * (teta_eff_SNA - 10)

                If C_TL_Vers_Nord < 0 Then
                    C_TL_Vers_Nord = C_TL_Vers_Nord * (-1)
                End If

            Case 20 To 30
                'Verhältnis ermitteln

                Stuetzstelle_oben = Stuetzwert_E_unten_20
                Stuetzstelle_unten = Stuetzwert_E_oben_20
                Stuetzstelle_oben_senkr = Stuetzwert_E_unten_30
                Stuetzstelle_unten_senkr = Stuetzwert_E_oben_30

                Delta_y = Delta_E_m
                Delta_teta_SNA = 10
                Dim Wert As Single
                Dim Wert_senkr As Single
                Wert = Stuetzstelle_oben - (Stuetzstelle_oben - Stuetzstelle_unten) / Delta_y * (E_m - E_m_unten)
                Wert_senkr = Stuetzstelle_oben_senkr - (Stuetzstelle_oben_senkr - Stuetzstelle_unten_senkr) / Delta_y * (E_m - E_m_unten)


                C_TL_Vers_Nord = Wert_senkr - (Wert_senkr - Wert) / Delta_teta_SNA * (teta_eff_SNA - 20)

                If C_TL_Vers_Nord < 0 Then
                    C_TL_Vers_Nord = C_TL_Vers_Nord * (-1)
                End If
            Case 30 To 40
                'Verhältnis ermitteln

                Stuetzstelle_oben = Stuetzwert_E_unten_30
                Stuetzstelle_unten = Stuetzwert_E_oben_30
                Stuetzstelle_oben_senkr = Stuetzwert_E_unten_40
                Stuetzstelle_unten_senkr = Stuetzwert_E_oben_40

                Delta_y = Delta_E_m
                Delta_teta_SNA = 10

                Dim Wert As Single
                Dim Wert_senkr As Single
                Wert = Stuetzstelle_oben - (Stuetzstelle_oben - Stuetzstelle_unten) / Delta_y * (E_m - E_m_unten)
                Wert_senkr = Stuetzstelle_oben_senkr - (Stuetzstelle_oben_senkr - Stuetzstelle_unten_senkr) / Delta_y * (E_m - E_m_unten)


                C_TL_Vers_Nord = Wert_senkr - (Wert_senkr - Wert) / Delta_teta_SNA * (teta_eff_SNA - 30)
                If C_TL_Vers_Nord < 0 Then
                    C_TL_Vers_Nord = C_TL_Vers_Nord * (-1)
                End If

            Case 40 To 50
                'Verhältnis ermitteln

                Stuetzstelle_oben = Stuetzwert_E_unten_40
                Stuetzstelle_unten = Stuetzwert_E_oben_40
                Stuetzstelle_oben_senkr = Stuetzwert_E_unten_50
                Stuetzstelle_unten_senkr = Stuetzwert_E_oben_50
                Delta_y = Delta_E_m
                Delta_teta_SNA = 10
                Dim Wert As Single
                Dim Wert_senkr As Single
                Wert = Stuetzstelle_oben - (Stuetzstelle_oben - Stuetzstelle_unten) / Delta_y * (E_m - E_m_unten)
                Wert_senkr = Stuetzstelle_oben_senkr - (Stuetzstelle_oben_senkr - Stuetzstelle_unten_senkr) / Delta_y * (E_m - E_m_unten)


                C_TL_Vers_Nord = Wert_senkr - (Wert_senkr - Wert) / Delta_teta_SNA * (teta_eff_SNA - 40)
                If C_TL_Vers_Nord < 0 Then
                    C_TL_Vers_Nord = C_TL_Vers_Nord * (-1)
                End If
            Case 50 To 60
                'Verhältnis ermitteln

                Stuetzstelle_oben = Stuetzwert_E_unten_50
                Stuetzstelle_unten = Stuetzwert_E_oben_50
                Stuetzstelle_oben_senkr = Stuetzwert_E_unten_60
                Stuetzstelle_unten_senkr = Stuetzwert_E_oben_60

                Delta_y = Delta_E_m
                Delta_teta_SNA = 10

                Dim Wert As Single
                Dim Wert_senkr As Single
                Wert = Stuetzstelle_oben - (Stuetzstelle_oben - Stuetzstelle_unten) / Delta_y * (E_m - E_m_unten)
                Wert_senkr = Stuetzstelle_oben_senkr - (Stuetzstelle_oben_senkr - Stuetzstelle_unten_senkr) / Delta_y * (E_m - E_m_unten)


                C_TL_Vers_Nord = Wert_senkr - (Wert_senkr - Wert) / Delta_teta_SNA * (teta_eff_SNA - 50)
                If C_TL_Vers_Nord < 0 Then
                    C_TL_Vers_Nord = C_TL_Vers_Nord * (-1)
                End If
            Case 60 To 70

                Stuetzstelle_oben = Stuetzwert_E_unten_60
                Stuetzstelle_unten = Stuetzwert_E_oben_60
                Stuetzstelle_oben_senkr = Stuetzwert_E_unten_70
                Stuetzstelle_unten_senkr = Stuetzwert_E_oben_70

                Delta_y = Delta_E_m
                Delta_teta_SNA = 10

                Dim Wert As Single
                Dim Wert_senkr As Single
                Wert = Stuetzstelle_oben - (Stuetzstelle_oben - Stuetzstelle_unten) / Delta_y * (E_m - E_m_unten)
                Wert_senkr = Stuetzstelle_oben_senkr - (Stuetzstelle_oben_senkr - Stuetzstelle_unten_senkr) / Delta_y * (E_m - E_m_unten)


                C_TL_Vers_Nord = Wert_senkr - (Wert_senkr - Wert) / Delta_teta_SNA * (teta_eff_SNA - 60)

                If C_TL_Vers_Nord < 0 Then
                    C_TL_Vers_Nord = C_TL_Vers_Nord * (-1)
                End If

            Case 70 To 80

                Stuetzstelle_oben = Stuetzwert_E_unten_70
                Stuetzstelle_unten = Stuetzwert_E_oben_70
                Stuetzstelle_oben_senkr = Stuetzwert_E_unten_80
                Stuetzstelle_unten_senkr = Stuetzwert_E_oben_80

                Delta_y = Delta_E_m
                Delta_teta_SNA = 10

                Dim Wert As Single
                Dim Wert_senkr As Single
                Wert = Stuetzstelle_oben - (Stuetzstelle_oben - Stuetzstelle_unten) / Delta_y * (E_m - E_m_unten)
                Wert_senkr = Stuetzstelle_oben_senkr - (Stuetzstelle_oben_senkr - Stuetzstelle_unten_senkr) / Delta_y * (E_m - E_m_unten)


                C_TL_Vers_Nord = Wert_senkr - (Wert_senkr - Wert) / Delta_teta_SNA * (teta_eff_SNA - 70)
                If C_TL_Vers_Nord < 0 Then
                    C_TL_Vers_Nord = C_TL_Vers_Nord * (-1)
                End If

        End Select

        Return C_TL_Vers_Nord

    End Function
#End Region
    ''' <summary>
    ''' Scales every month and the stored year field by the same multiplier. Because the year is
    ''' scaled too rather than re-summed, the result stays consistent only if the input's year
    ''' already equals its month sum.
    ''' </summary>
    Public Function Multiplizieren(Wert_1 As VarErgebnisse, Multiplikator As Single) As VarErgebnisse
        Dim Ergebnis As VarErgebnisse
        With Ergebnis
            .Januar = Wert_1.Januar * Multiplikator
            .Februar = Wert_1.Februar * Multiplikator
            .Maerz = Wert_1.Maerz * Multiplikator
            .April = Wert_1.April * Multiplikator
            .Mai = Wert_1.Mai * Multiplikator
            .Juni = Wert_1.Juni * Multiplikator
            .Juli = Wert_1.Juli * Multiplikator
            .August = Wert_1.August * Multiplikator
            .September = Wert_1.September * Multiplikator
            .Oktober = Wert_1.Oktober * Multiplikator
            .November = Wert_1.November * Multiplikator
            .Dezember = Wert_1.Dezember * Multiplikator
            .Jahr = Wert_1.Jahr * Multiplikator
        End With
        Return Ergebnis
    End Function
 End Class
