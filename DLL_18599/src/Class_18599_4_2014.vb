''' <summary>
''' Computes the yearly and monthly lighting energy of one building zone for either its Nutz or its
''' WE use share, then derives final-energy, calorific-value and primary-energy monthly series from
''' it. Berechnung drives a run: it may first overwrite the zone's lighting with a fixed reference
''' system, then calls Berechnung_Teil_4 for the useful energy and Berechnung_Endenergie to scale
''' and convert it, and finally clears the results when Beleuchtung_Nr is 0 or WE lighting is off.
''' Callers fill DLL_Zone, DLL_Bauteil_Fenster (sized by Clear) and Konstante beforehand, and read
''' DLL_Zone_Ergebnisse afterwards. The remaining functions are lookups and interpolations feeding
''' the power-density, daylight and control factors.
''' </summary>
Public Class Class_18599_4_2014
    ''' <summary>
    ''' Konstanten
    ''' </summary>
    ''' <remarks></remarks>
    Public Konstante As DLL_Structure.Class_Structure.VarKonstante
    ''' <summary>
    ''' Anzahl an Fenstern in der Zone
    ''' </summary>
    ''' <remarks></remarks>
    Private Anzahl_Bauteil_Fenster As Single = 500
    ''' <summary>
    ''' Zone: Technische Ausrüstung Beleuchtung
    ''' </summary>
    ''' <remarks></remarks>
    Public DLL_Zone As DLL_Structure.Class_Structure.VarZonen
    ''' <summary>
    ''' Strucktur für Ergebnisse 
    ''' </summary>
    ''' <remarks></remarks>
    Public DLL_Zone_Ergebnisse As DLL_Structure.Class_Structure.VarBeleuchtungErgebnisse
    ''' <summary>
    ''' Nutzungsrandbedingung (gilt für Normalnutzung)
    ''' </summary>
    ''' <remarks></remarks>
    Public DLL_Nutzungsrandbedingung_Normal As Single
    ''' <summary>
    ''' Nutzungsrandbedingung (gilt für Wohneinheit)
    ''' </summary>
    ''' <remarks></remarks>
    Public DLL_Nutzungsrandbedingung_WE As Single
    ''' <summary>
    ''' Bauteile mit Fenster
    ''' </summary>
    ''' <remarks></remarks>
    Public DLL_Bauteil_Fenster() As DLL_Structure.Class_Structure.VarBTFenster
    ''' <summary>
    ''' Berechung für Referenzgebäude
    ''' </summary>
    ''' <remarks></remarks>
    Public DLL_Referenzgebaeude As Boolean = False
    ''' <summary>
    ''' Deklaration aller Arrays
    ''' </summary>
    ''' <remarks></remarks>
    Sub Clear()
        'Bauteil Fenster
        ReDim DLL_Bauteil_Fenster(Anzahl_Bauteil_Fenster)
    End Sub
    ''' <summary>
    ''' Runs one complete lighting balance for the chosen use, and the order of its steps matters.
    ''' The reference setup must come before Teil 4 because Teil 4 reads DLL_Zone.Beleuchtung.
    ''' Berechnung_Endenergie must follow Teil 4 because it scales the zone's Q_l_b series that Teil
    ''' 4 has just written. The clearing at the end runs after both calculations, so a zone with
    ''' Beleuchtung_Nr 0 is still fully calculated before its outputs are replaced by zeros.
    ''' </summary>
    Public Sub Berechnung(ByVal Nutzung As VarNutzung)
        ' The results structure receives the zone's Q_l_b series as they stand before this call;
        ' Teil 4 and Berechnung_Endenergie overwrite the zone fields afterwards, so these two
        ' copies keep the earlier values rather than the ones computed in this run.
        DLL_Zone_Ergebnisse.Q_l_b_Normal = DLL_Zone.Q_l_b_Normal
        DLL_Zone_Ergebnisse.Q_l_b_WE = DLL_Zone.Q_l_b_WE
        'Referenzanlage
        If DLL_Referenzgebaeude = True Then
            ' Overwrites DLL_Zone.Beleuchtung in place, and the zone keeps the reference settings
            ' after the call returns, so a later non-reference run on the same zone object no
            ' longer sees the lighting data it had before.
            Einstellung_Referenzanlage(Nutzung)
        End If
        'Teil4
        Berechnung_Teil_4(Nutzung)
        'Endenergie
        Berechnung_Endenergie(Nutzung)
        ' Final clean-up per use: the series and diagnostics of a use without a lighting system
        ' are replaced by zeros, discarding what Teil 4 and Berechnung_Endenergie produced moments
        ' earlier.
        With DLL_Zone
            Select Case Nutzung
                Case VarNutzung.Nutz
                    ' For Nutz, a Beleuchtung_Nr of 0 is the only condition that clears the
                    ' results; the computed values do not matter.
                    If .Beleuchtung_Nr = 0 Then
                        ' Nullnummer(0) yields twelve zero months and a zero Jahr, so the annual
                        ' totals that callers read are zero as well.
                        .Q_l_b_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_l_f_BW_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_l_f_HW_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal = Nullnummer(0)
                        ' The scalar diagnostics recorded by Teil 4 (power density, presence and
                        ' daylight factors, effective hours) are reset too, so a report shows no
                        ' factors for a use that contributes no energy.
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
                    ' For WE the results are cleared either when the WE lighting switch is off or
                    ' when no system number is set; the Nutz branch above checks the number alone.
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
    ''' Computes the useful lighting energy of one use and writes it month by month into
    ''' DLL_Zone.Q_l_b_Normal or Q_l_b_WE. The zone's net area is split into a daylit part A_TL,
    ''' built from the windows, and a remaining part A_KTL. An installed power density p_J comes
    ''' from the lighting tables or the entered rating. Operating hours are reduced by presence and,
    ''' on the daylit part only, by the daylight factor F_TL. The yearly product is spread over the
    ''' months and scaled by the use's share of the year.
    ''' </summary>
    Public Sub Berechnung_Teil_4(ByVal Nutzung As VarNutzung)
        ' Any exception is shown in a message box and swallowed, so zone fields written before the
        ' failure keep their new values and Berechnung continues with a partial result.
        Try
            'Flächen aufteilen
            With DLL_Zone
                'Bilanzanteile der Nutzungen ermitteln
                .Bilanzanteil_Normal = .Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365
                ' WE gets the remainder of the year, 0.315 in the example above; with 365 Nutz
                ' days the WE share is 0 and the WE energy below becomes zero. Both shares are
                ' stored on the zone and scale the monthly energies later.
                .Bilanzanteil_WE = 1 - .Bilanzanteil_Normal
                'Tageslichtversorgung
                Dim Nettoflaeche_teil As Single
                ' Reused for every window in both loops below; each loop recomputes it per window
                ' before reading it.
                Dim Tageslichtbereich_Tiefe_eff As Single
                Dim Fensterhoehe_verwendet As Single
                ' Running sum of the daylit areas of the qualifying windows, in the same units as
                ' Nettoflaeche, starting at 0 for a zone without such windows.
                Dim Tageslichtbereich_Flaeche As Single = 0
                'Fensterfläche gesamt
                Dim Fensterflaeche_gesamt As Single = 0
                'Tageslichtbereiche berechnen
                For i = 0 To Anzahl_Bauteil_Fenster
                    ' Only window records with Zone_Bauteillage = 1 count. The loop runs from 0 to
                    ' 500, matching the 501 slots created by Clear, so Clear has to run first and
                    ' slots not in use must carry a different Zone_Bauteillage.
                    If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then
                        'Fensterfläche gesamt
                        Fensterflaeche_gesamt = Fensterflaeche_gesamt + DLL_Bauteil_Fenster(i).Flaeche
                        'H_i berechnen
                        Fensterhoehe_verwendet = DLL_Bauteil_Fenster(i).Bruestungshoehe + DLL_Bauteil_Fenster(i).Fensterhoehe
                        ' Windows with Berechnungsart 2 ignore their own geometry and use a fixed
                        ' top-edge height of 2.5.
                        If DLL_Bauteil_Fenster(i).Berechnungsart = 2 Then
                            Fensterhoehe_verwendet = 2.5
                        End If
                        'Tageslichtbereich Tiefe_eff berechen
                        Select Case Nutzung
                            ' Nutz takes the work-plane height from the Nutz profile, WE from the
                            ' WE profile, so the same window can give different depths for the two
                            ' uses.
                            Case VarNutzung.Nutz
                                ' Effective daylit depth is 2.5 times the height of the window top
                                ' above the work plane, e.g. 2.5 × (2.4 − 0.8) = 4.0.
                                Tageslichtbereich_Tiefe_eff = 2.5 * (Fensterhoehe_verwendet - .Nutzungsprofil_Normal.Hoehe_der_Nutzebene)
                            Case VarNutzung.WE
                                Tageslichtbereich_Tiefe_eff = 2.5 * (Fensterhoehe_verwendet - .Nutzungsprofil_WE.Hoehe_der_Nutzebene)
                        End Select
                        ' The depth is capped by the window's own Tageslichtbereich_Tiefe: with a
                        ' limit of 3.5 the 4.0 above becomes 3.5, and a window with
                        ' Tageslichtbereich_Breite 3 adds 10.5 to A_TL.
                        If Tageslichtbereich_Tiefe_eff > DLL_Bauteil_Fenster(i).Tageslichtbereich_Tiefe Then
                            Tageslichtbereich_Tiefe_eff = DLL_Bauteil_Fenster(i).Tageslichtbereich_Tiefe
                        End If
                        'Tageslichtbereich A_TL berechnen
                        Tageslichtbereich_Flaeche = Tageslichtbereich_Flaeche + DLL_Bauteil_Fenster(i).Tageslichtbereich_Breite * Tageslichtbereich_Tiefe_eff
                    End If
                Next
                'Nebenrechnung 
                If .Beleuchtung_Detailwerte.Tageslichtbereich_Aktiv = True Then
                    ' When detailed values are active, the entered A_TL replaces the sum from the
                    ' windows; the window loop has still run because Fensterflaeche_gesamt is
                    ' needed in the second pass.
                    Tageslichtbereich_Flaeche = .Beleuchtung_Detailwerte.Tageslichtbereich_ATL
                End If
                ' A_TL is limited to the zone's net area, e.g. 60 of daylit area in a zone of 50
                ' net is cut to 50, which leaves no area for the part without daylight.
                If Tageslichtbereich_Flaeche > .Nettoflaeche Then
                    Tageslichtbereich_Flaeche = .Nettoflaeche
                End If
                'Nicht privlegierter Bereich ermitteln
                Nettoflaeche_teil = .Nettoflaeche - Tageslichtbereich_Flaeche
                ' Kept non-negative so A_KTL cannot contribute a negative amount to the energy
                ' sum.
                If Nettoflaeche_teil < 0 Then
                    Nettoflaeche_teil = 0
                End If
                'Leistungsdichte Beleuchten
                Dim p_J_Nutz_1 As Single
                ' Working variables for the detailed power density: p_J_Nutz_1 holds the Tabelle_1
                ' value of each system in turn, while p_J_Nutz_2, p_J_Nutz_3 and p_J_Nutz_gesamt
                ' receive the power densities of systems 1, 2 and 3.
                Dim p_J_Nutz_2 As Single
                Dim p_J_Nutz_3 As Single
                ' Lamp-type factors from Tabelle_2 for systems 1 to 3.
                Dim p_Nutz_1 As Single
                Dim p_Nutz_2 As Single
                Dim p_Nutz_3 As Single
                'Leistungsdichte Beleuchten gesamt
                Dim p_J_Nutz_gesamt As Single
                'Leistungsdichte Beleuchten
                Dim p_B_Nutz_1 As Single
                ' Room-index factors from Tabelle_3 for systems 1 to 3.
                Dim p_B_Nutz_2 As Single
                Dim p_B_Nutz_3 As Single
                'Leistungsdichte
                Dim p_J As Single

                ' Berechnungsart 0 derives p_J from up to three lighting systems and the lookup
                ' tables; Berechnungsart 2 takes the entered Bewertungsleistung directly as p_J.
                Select Case .Beleuchtung.Berechnungsart
                    'Detailierte Berechnung der Anlage
                    Case 0
                        'Normalnutzung
                        'Anlage 1
                        'Tabelle 6
                        p_J_Nutz_1 = Tabelle_1(.Beleuchtung.Beleuchtungsart_1)
                        'Tabelle 8
                        p_Nutz_1 = Tabelle_2(.Beleuchtung.Lampenart_1)
                        ' The use selects which profile supplies the maintained illuminance, the
                        ' reduction factor and the room index for the same system data.
                        Select Case Nutzung
                            ' Power density = Tabelle_1 value × Wartungswert × Minderungsfaktor ×
                            ' lamp factor × room-index factor, e.g. 0.06 × 500 × 1 × 1 × 0.856 =
                            ' 25.68.
                            Case VarNutzung.Nutz
                                'Tabelle 9
                                p_B_Nutz_1 = Tabelle_3(.Beleuchtung.Beleuchtungsart_1, .Nutzungsprofil_Normal.Raumindex)
                                'Leistungsdichte
                                p_J_Nutz_2 = p_J_Nutz_1 * .Nutzungsprofil_Normal.Wartungswert_der_Beleuchtung_erforderlich * .Nutzungsprofil_Normal.Minderungsfaktor * p_Nutz_1 * p_B_Nutz_1
                            ' Same formula with the WE profile values for illuminance, reduction
                            ' factor and room index.
                            Case VarNutzung.WE
                                'Tabelle 9
                                p_B_Nutz_1 = Tabelle_3(.Beleuchtung.Beleuchtungsart_1, .Nutzungsprofil_WE.Raumindex)
                                'Leistungsdichte
                                p_J_Nutz_2 = p_J_Nutz_1 * .Nutzungsprofil_WE.Wartungswert_der_Beleuchtung_erforderlich * .Nutzungsprofil_WE.Minderungsfaktor * p_Nutz_1 * p_B_Nutz_1
                        End Select
                        'Anlage 2 
                        'Tabelle 6
                        p_J_Nutz_1 = Tabelle_1(.Beleuchtung.Beleuchtungsart_2)
                        'Tabelle 8
                        p_Nutz_2 = Tabelle_2(.Beleuchtung.Lampenart_2)
                        ' System 2 repeats the calculation with its own Beleuchtungsart, Lampenart
                        ' and room-index factor.
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                'Tabelle 9
                                p_B_Nutz_2 = Tabelle_3(.Beleuchtung.Beleuchtungsart_2, .Nutzungsprofil_Normal.Raumindex)
                                'Leistungsdichte
                                p_J_Nutz_3 = p_J_Nutz_1 * .Nutzungsprofil_Normal.Wartungswert_der_Beleuchtung_erforderlich * .Nutzungsprofil_Normal.Minderungsfaktor * p_Nutz_2 * p_B_Nutz_2
                            Case VarNutzung.WE
                                'Tabelle 9
                                p_B_Nutz_2 = Tabelle_3(.Beleuchtung.Beleuchtungsart_2, .Nutzungsprofil_WE.Raumindex)
                                'Leistungsdichte
                                p_J_Nutz_3 = p_J_Nutz_1 * .Nutzungsprofil_WE.Wartungswert_der_Beleuchtung_erforderlich * .Nutzungsprofil_WE.Minderungsfaktor * p_Nutz_2 * p_B_Nutz_2
                        End Select
                        'Anlage 3 
                        'Tabelle 6
                        p_J_Nutz_1 = Tabelle_1(.Beleuchtung.Beleuchtungsart_3)
                        'Tabelle 8
                        p_Nutz_3 = Tabelle_2(.Beleuchtung.Lampenart_3)
                        ' System 3 repeats the calculation; its result goes into p_J_Nutz_gesamt.
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                'Tabelle 9
                                p_B_Nutz_3 = Tabelle_3(.Beleuchtung.Beleuchtungsart_3, .Nutzungsprofil_Normal.Raumindex)
                                'Leistungsdichte
                                p_J_Nutz_gesamt = p_J_Nutz_1 * .Nutzungsprofil_Normal.Wartungswert_der_Beleuchtung_erforderlich * .Nutzungsprofil_Normal.Minderungsfaktor * p_Nutz_3 * p_B_Nutz_3
                            Case VarNutzung.WE
                                'Tabelle 9
                                p_B_Nutz_3 = Tabelle_3(.Beleuchtung.Beleuchtungsart_3, .Nutzungsprofil_WE.Raumindex)
                                'Leistungsdichte
                                p_J_Nutz_gesamt = p_J_Nutz_1 * .Nutzungsprofil_WE.Wartungswert_der_Beleuchtung_erforderlich * .Nutzungsprofil_WE.Minderungsfaktor * p_Nutz_3 * p_B_Nutz_3
                        End Select
                        ' The shares are percentages: 70 % of system 1 at 25.68 plus 30 % of
                        ' system 2 at 20 gives p_J = 17.98 + 6 = 23.98. Shares that do not add up
                        ' to 100 scale p_J accordingly, and a system with share 0 contributes
                        ' nothing even though its lookups ran.
                        p_J = p_J_Nutz_2 * .Beleuchtung.Anteil_1 / 100 + p_J_Nutz_3 * .Beleuchtung.Anteil_2 / 100 + p_J_Nutz_gesamt * .Beleuchtung.Anteil_3 / 100
                        ' Reference runs then scale the detailed density by a factor chosen from
                        ' the use's profile number.
                        If DLL_Referenzgebaeude = True Then
                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    Select Case DLL_Nutzungsrandbedingung_Normal
                                        ' Profile numbers 14, 15 and 22 raise p_J by 12 %; all
                                        ' others lower it to 84 %, so 25.68 becomes 21.57 in that
                                        ' case.
                                        Case 14, 15, 22
                                            p_J = p_J * 1.12
                                        Case Else
                                            p_J = p_J * 0.84
                                    End Select
                                Case VarNutzung.WE
                                    ' The WE reference uses the WE profile number with the same
                                    ' two factors.
                                    Select Case DLL_Nutzungsrandbedingung_WE
                                        Case 14, 15, 22
                                            p_J = p_J * 1.12
                                        Case Else
                                            p_J = p_J * 0.84
                                    End Select
                            End Select
                        End If
                        'Vereinfachte Berechnung der Anlage
                    Case 1
                    ' The entered rating is used as is; no table lookup and no reference scaling
                    ' apply in this branch.
                    Case 2
                        'Leistung der Anlage
                        p_J = .Beleuchtung.Bewertungsleistung
                End Select
                'Beleuchtungsstunden
                Dim t_J_Tag As Single
                ' Night hours are reduced by the presence factor further below before entering the
                ' energy sum.
                Dim t_J_Nacht As Single
                ' Yearly day and night usage hours come from the profile of the chosen use.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        t_J_Tag = .Nutzungsprofil_Normal.Jaehrliche_Nutzungsstunden_Tag
                        t_J_Nacht = .Nutzungsprofil_Normal.Jaehrliche_Nutzungsstunden_Nacht
                    Case VarNutzung.WE
                        t_J_Tag = .Nutzungsprofil_WE.Jaehrliche_Nutzungsstunden_Tag
                        t_J_Nacht = .Nutzungsprofil_WE.Jaehrliche_Nutzungsstunden_Nacht
                End Select
                'Abminderungsfaktoren
                Dim F_Praesenz As Single = 1
                ' Relative absence of the chosen use, read as a fraction of the usage time.
                Dim F_rel_Abwesenheit As Single
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        F_rel_Abwesenheit = .Nutzungsprofil_Normal.relative_Abwesenheit
                    Case VarNutzung.WE
                        F_rel_Abwesenheit = .Nutzungsprofil_WE.relative_Abwesenheit
                End Select
                ' Share of the absence that saves light: 0.5 without and 0.95 with a presence
                ' detector.
                Dim fAnw_Pra As Single
                Select Case .Beleuchtung.Praesenzmelder
                    Case False
                        fAnw_Pra = 0.5
                    Case True
                        fAnw_Pra = 0.95
                End Select
                ' Absence of 0.9 or more is credited with 0.95 even without a detector.
                If F_rel_Abwesenheit >= 0.9 Then
                    fAnw_Pra = 0.95
                End If
                ' Presence factor, e.g. absence 0.3 without detector: 1 − 0.3 × 0.5 = 0.85; with
                ' detector: 1 − 0.3 × 0.95 = 0.715.
                F_Praesenz = 1 - (F_rel_Abwesenheit * fAnw_Pra)
                'Betriebsstunden
                Dim t_J_Tag_TL As Single
                Dim t_J_Tag_KTL As Single
                ' Daylight reduction factor for the daylit area, set from C_TL_Vers and C_TL_kon
                ' after the window loop below.
                Dim F_TL As Single
                'Detailrechnung Tageslichtversorgungsfaktor
                Dim C_TL_Vers As Single = 0
                'Detailrechnung Kontrollsystemfaktor
                Dim C_TL_kon As Single = 0
                'Berechnung des Tagesversorgungsfaktor und Kontrollsystemfaktor
                Dim Nettoflaeche_SNA As Single
                'Tageslichtbereich des einzelnen Fensters
                Dim Tageslichtbereich_Flaeche_Fenster As Single



                ' Second pass over the same windows: computes per-window daylight indices and
                ' factors and combines them into area-weighted zone values C_TL_Vers and C_TL_kon.
                ' It needs the final A_TL and Fensterflaeche_gesamt from the first pass, so it
                ' cannot run inside that loop.
                For i = 0 To Anzahl_Bauteil_Fenster
                    ' Same filter as in the first pass, so both passes see the same set of
                    ' windows.
                    If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then
                        'H_i berechnen
                        Fensterhoehe_verwendet = DLL_Bauteil_Fenster(i).Bruestungshoehe + DLL_Bauteil_Fenster(i).Fensterhoehe
                        ' Same fixed 2.5 top-edge height as in the first pass for Berechnungsart
                        ' 2.
                        If DLL_Bauteil_Fenster(i).Berechnungsart = 2 Then
                            Fensterhoehe_verwendet = 2.5
                        End If
                        'Tageslichtbereich Tiefe_eff berechen
                        Select Case Nutzung
                            ' The depth is recomputed here because after the first pass this
                            ' variable holds only the value of the last window.
                            Case VarNutzung.Nutz
                                Tageslichtbereich_Tiefe_eff = 2.5 * (Fensterhoehe_verwendet - .Nutzungsprofil_Normal.Hoehe_der_Nutzebene)
                            Case VarNutzung.WE
                                Tageslichtbereich_Tiefe_eff = 2.5 * (Fensterhoehe_verwendet - .Nutzungsprofil_WE.Hoehe_der_Nutzebene)
                        End Select
                        ' Daylight aperture area of the window: a flat 80 % of the window area for
                        ' Berechnungsart 2, otherwise the glazing above the work plane.
                        If DLL_Bauteil_Fenster(i).Berechnungsart = 2 Then
                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    ' E.g. a window area of 3.6 gives 2.88; both uses give the
                                    ' same value here.
                                    Tageslichtbereich_Flaeche_Fenster = 0.8 * DLL_Bauteil_Fenster(i).Flaeche
                                Case VarNutzung.WE
                                    Tageslichtbereich_Flaeche_Fenster = 0.8 * DLL_Bauteil_Fenster(i).Flaeche
                            End Select
                        Else
                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    ' Width × count × glazing height above the work plane, e.g.
                                    ' 1.2 × 2 × 1.3 = 3.12.
                                    Tageslichtbereich_Flaeche_Fenster = DLL_Bauteil_Fenster(i).Fensterbreite * DLL_Bauteil_Fenster(i).Fensteranzahl * Fensterhoehe_eff(DLL_Bauteil_Fenster(i).Fensterhoehe, DLL_Bauteil_Fenster(i).Bruestungshoehe, .Nutzungsprofil_Normal.Hoehe_der_Nutzebene)
                                Case VarNutzung.WE
                                    Tageslichtbereich_Flaeche_Fenster = DLL_Bauteil_Fenster(i).Fensterbreite * DLL_Bauteil_Fenster(i).Fensteranzahl * Fensterhoehe_eff(DLL_Bauteil_Fenster(i).Fensterhoehe, DLL_Bauteil_Fenster(i).Bruestungshoehe, .Nutzungsprofil_WE.Hoehe_der_Nutzebene)
                            End Select
                        End If

                        ' The depth cap is applied after the aperture area, so here it affects
                        ' only I_Rt.
                        If Tageslichtbereich_Tiefe_eff > DLL_Bauteil_Fenster(i).Tageslichtbereich_Tiefe Then
                            Tageslichtbereich_Tiefe_eff = DLL_Bauteil_Fenster(i).Tageslichtbereich_Tiefe
                        End If
                        'Flaeche der Fenster

                        Nettoflaeche_SNA = Tageslichtbereich_Flaeche * (DLL_Bauteil_Fenster(i).Flaeche / Fensterflaeche_gesamt)
                        ' Nettoflaeche_SNA is this window's share of A_TL in proportion to its
                        ' area, e.g. A_TL 12 with 3.6 of 7.2 total window area gives 6. Windows
                        ' with a share of 0 are skipped, which also keeps the I_Tr division from
                        ' dividing by zero. I_Tr is then aperture over share, e.g. 3.12 / 6 =
                        ' 0.52.
                        If Nettoflaeche_SNA > 0 Then
                            'Funktion I_Tr berechnen
                            DLL_Bauteil_Fenster(i).I_Tr = Tageslichtbereich_Flaeche_Fenster / Nettoflaeche_SNA
                            'I_Rt berechnen
                            Select Case Nutzung
                                ' I_Rt is effective depth over the top-edge height above the work
                                ' plane; unless the depth was capped, this ratio is exactly 2.5,
                                ' e.g. 4.0 / 1.6.
                                Case VarNutzung.Nutz
                                    ' A window top at or below the work plane would make the
                                    ' divisor zero or negative, so I_Rt is set to 0 instead.
                                    If Fensterhoehe_verwendet - .Nutzungsprofil_Normal.Hoehe_der_Nutzebene > 0 Then
                                        DLL_Bauteil_Fenster(i).I_Rt = Tageslichtbereich_Tiefe_eff / (Fensterhoehe_verwendet - .Nutzungsprofil_Normal.Hoehe_der_Nutzebene)
                                    Else
                                        DLL_Bauteil_Fenster(i).I_Rt = 0
                                    End If

                                Case VarNutzung.WE
                                    If Fensterhoehe_verwendet - .Nutzungsprofil_WE.Hoehe_der_Nutzebene > 0 Then
                                        DLL_Bauteil_Fenster(i).I_Rt = Tageslichtbereich_Tiefe_eff / (Fensterhoehe_verwendet - .Nutzungsprofil_WE.Hoehe_der_Nutzebene)
                                    Else
                                        DLL_Bauteil_Fenster(i).I_Rt = 0
                                    End If
                            End Select
                            'Funktionen
                            DLL_Bauteil_Fenster(i).I_V = I_V_IV(DLL_Bauteil_Fenster(i).Faktor_F_h) * I_V_hA(DLL_Bauteil_Fenster(i).Faktor_F_o) * I_V_vA(DLL_Bauteil_Fenster(i).Faktor_F_f)
                            'Funktion D_Rb berechnen
                            DLL_Bauteil_Fenster(i).D_Rb = (4.13 + 20 * DLL_Bauteil_Fenster(i).I_Tr - 1.36 * DLL_Bauteil_Fenster(i).I_Rt) * DLL_Bauteil_Fenster(i).I_V
                            ' I_V has just been set to the product of the three obstruction
                            ' factors, and D_Rb = (4.13 + 20 × I_Tr − 1.36 × I_Rt) × I_V, e.g.
                            ' (4.13 + 10.4 − 3.4) × 1 = 11.13. The actual building then uses the
                            ' window's regular angle and hour fields, and the reference building
                            ' the fields ending in _Referenz.
                            If DLL_Referenzgebaeude = False Then
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        'Funktion berechnung von C_TL_Vers_SNA
                                        DLL_Bauteil_Fenster(i).C_TL_Vers_SNA = Funktion_C_TL_Vers_SNA(DLL_Bauteil_Fenster(i).Himmelsrichtung_Berechnung, DLL_Bauteil_Fenster(i).D_Rb, .Nutzungsprofil_Normal.Wartungswert_der_Beleuchtung_erforderlich, DLL_Bauteil_Fenster(i).teta_eff_SNA)
                                    Case VarNutzung.WE
                                        'Funktion berechnung von C_TL_Vers_SNA
                                        DLL_Bauteil_Fenster(i).C_TL_Vers_SNA = Funktion_C_TL_Vers_SNA(DLL_Bauteil_Fenster(i).Himmelsrichtung_Berechnung, DLL_Bauteil_Fenster(i).D_Rb, .Nutzungsprofil_WE.Wartungswert_der_Beleuchtung_erforderlich, DLL_Bauteil_Fenster(i).teta_eff_SNA)
                                End Select
                                ' Time-weighted mix over 24 hours: with t_TL_SNA 6 and
                                ' C_TL_Vers_SNA 0.7, t_TL_SA 4 and C_TL_Vers_SA 0.5, C_TL_Vers =
                                ' 0.25 × 0.7 + 0.1667 × 0.5 ≈ 0.258. C_TL_Vers_SA is read from the
                                ' window record as stored.
                                DLL_Bauteil_Fenster(i).C_TL_Vers = DLL_Bauteil_Fenster(i).t_TL_SNA / 24 * DLL_Bauteil_Fenster(i).C_TL_Vers_SNA + DLL_Bauteil_Fenster(i).t_TL_SA / 24 * DLL_Bauteil_Fenster(i).C_TL_Vers_SA
                            Else
                                ' The reference building passes teta_eff_SNA_Referenz instead of
                                ' teta_eff_SNA, with the same illuminance.
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        'Funktion berechnung von C_TL_Vers_SNA
                                        DLL_Bauteil_Fenster(i).C_TL_Vers_SNA = Funktion_C_TL_Vers_SNA(DLL_Bauteil_Fenster(i).Himmelsrichtung_Berechnung, DLL_Bauteil_Fenster(i).D_Rb, .Nutzungsprofil_Normal.Wartungswert_der_Beleuchtung_erforderlich, DLL_Bauteil_Fenster(i).teta_eff_SNA_Referenz)
                                    Case VarNutzung.WE
                                        'Funktion berechnung von C_TL_Vers_SNA
                                        DLL_Bauteil_Fenster(i).C_TL_Vers_SNA = Funktion_C_TL_Vers_SNA(DLL_Bauteil_Fenster(i).Himmelsrichtung_Berechnung, DLL_Bauteil_Fenster(i).D_Rb, .Nutzungsprofil_WE.Wartungswert_der_Beleuchtung_erforderlich, DLL_Bauteil_Fenster(i).teta_eff_SNA_Referenz)
                                End Select
                                ' Same weighting with the reference hours and the stored
                                ' C_TL_Vers_SA_Referenz.
                                DLL_Bauteil_Fenster(i).C_TL_Vers = DLL_Bauteil_Fenster(i).t_TL_SNA_Referenz / 24 * DLL_Bauteil_Fenster(i).C_TL_Vers_SNA + DLL_Bauteil_Fenster(i).t_TL_SA_Referenz / 24 * DLL_Bauteil_Fenster(i).C_TL_Vers_SA_Referenz
                            End If
                            If Tageslichtbereich_Flaeche > 0 Then
                                ' Each window adds its factor weighted by Nettoflaeche_SNA / A_TL,
                                ' which equals its share of the total window area; these weights
                                ' add to 1, giving an area-weighted mean, e.g. 0.5 × 0.6 + 0.5 ×
                                ' 0.8 = 0.7.
                                C_TL_Vers = C_TL_Vers + DLL_Bauteil_Fenster(i).C_TL_Vers * (Nettoflaeche_SNA / Tageslichtbereich_Flaeche)
                            End If
                            'Funktion berechnung von C_TL_kon
                            Select Case Nutzung
                                ' Control-system factor per window from the zone's Kontrollsystem,
                                ' the window's D_Rb and the use's maintained illuminance.
                                Case VarNutzung.Nutz
                                    DLL_Bauteil_Fenster(i).C_TL_kon = Funktion_C_TL_kon(.Beleuchtung.Kontrollsystem, DLL_Bauteil_Fenster(i).D_Rb, .Nutzungsprofil_Normal.Wartungswert_der_Beleuchtung_erforderlich)
                                Case VarNutzung.WE
                                    DLL_Bauteil_Fenster(i).C_TL_kon = Funktion_C_TL_kon(.Beleuchtung.Kontrollsystem, DLL_Bauteil_Fenster(i).D_Rb, .Nutzungsprofil_WE.Wartungswert_der_Beleuchtung_erforderlich)
                            End Select
                            'Detailrechnung des Beleuchtungskontrollfaktors
                            If Tageslichtbereich_Flaeche > 0 Then
                                ' Weighted exactly like C_TL_Vers, so both zone factors rest on
                                ' the same window shares.
                                C_TL_kon = C_TL_kon + DLL_Bauteil_Fenster(i).C_TL_kon * (Nettoflaeche_SNA / Tageslichtbereich_Flaeche)
                            End If
                        End If

                    End If
                Next
                'Detailrechnung des Tagesversorgungsfaktor und Kontrollsystemfaktor
                If .Beleuchtung_Detailwerte.Tageslichtversorgungsfaktor_Aktiv = True Then
                    ' Entered detailed values replace both computed zone factors; the per-window
                    ' values stay on the window records.
                    C_TL_Vers = .Beleuchtung_Detailwerte.Tageslichtversorgungsfaktor
                    ' Both factors are replaced together, so an entered supply factor is never
                    ' paired with a computed control factor.
                    C_TL_kon = .Beleuchtung_Detailwerte.Beleuchtungskontrollsystemfaktor
                End If
                ' Fraction of daytime hours on the daylit area that still need artificial light,
                ' e.g. 1 − 0.6 × 0.7 = 0.58; with no qualifying windows both factors stay 0 and
                ' F_TL is 1.
                F_TL = 1 - (C_TL_Vers * C_TL_kon)

                'Betriebsstunden berechnen
                t_J_Tag_TL = t_J_Tag * F_TL * F_Praesenz
                ' Area without daylight: day hours reduced by presence only, 2500 × 0.85 = 2125.
                t_J_Tag_KTL = t_J_Tag * F_Praesenz
                ' Night hours are reduced by presence only and apply to both areas, e.g. 250 ×
                ' 0.85 = 212.5.
                t_J_Nacht = t_J_Nacht * F_Praesenz
                'Endenergie TL berechnen
                Dim Q_l_b_Tag_TL As Single
                ' Yearly energy as power density × area × hours, e.g. p_J 10 with A_TL 12 and
                ' A_KTL 38: 10 × (12 × 1445 + 38 × 2337.5) = 1,061,650; the division by 1000
                ' follows in the monthly split.
                Q_l_b_Tag_TL = p_J * (Tageslichtbereich_Flaeche * (t_J_Tag_TL + t_J_Nacht) + Nettoflaeche_teil * (t_J_Tag_KTL + t_J_Nacht))
                ' Both areas are recorded for reporting; they are the same for either use branch
                ' below.
                DLL_Zone_Ergebnisse.A_TL = Tageslichtbereich_Flaeche
                DLL_Zone_Ergebnisse.A_KTL = Nettoflaeche_teil
                'Monatreise ermitteln
                Dim Monatswerte As DLL_Structure.Class_Structure.VarErgebnisse
                ' Monthly weights: setting 0 spreads the year by day counts alone, setting 1
                ' applies fixed per-month weights.
                Select Case .Beleuchtung.Monatsverteilung
                    Case 0
                        ' Every month weight is 1, so only the month's day count shapes the split;
                        ' Jahr is also 1, but Teil 4 reads only the month fields of this set.
                        Monatswerte = Nullnummer(1)
                    Case 1
                        With Monatswerte
                            ' Fixed month weights, largest in December (1.5151515) and smallest in
                            ' June (0.85470086).
                            .Januar = 1.1764706
                            .Februar = 1.0309278
                            .Maerz = 0.9433962
                            .April = 0.89285713
                            .Mai = 0.86206895
                            .Juni = 0.85470086
                            .Juli = 0.8695652
                            .August = 0.9009009
                            .September = 0.96153843
                            .Oktober = 1.0638298
                            .November = 1.2345679
                            .Dezember = 1.5151515
                        End With
                    Case 2
                End Select
                ' Distributes the yearly product over the months and writes it into the zone
                ' series of the chosen use.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Month value = yearly product × month weight × days / 365 ÷ 1000 × use
                        ' share; January with flat weights: 1,061,650 × 1 × 31 / 365 ÷ 1000 ×
                        ' 0.685 ≈ 61.8. If the month day counts in Konstante add up to 365, the
                        ' flat months add back to the yearly value times the share.
                        .Q_l_b_Normal.Januar = Q_l_b_Tag_TL * Monatswerte.Januar * (Konstante.Anzahl_Tage.Januar / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.Februar = Q_l_b_Tag_TL * Monatswerte.Februar * (Konstante.Anzahl_Tage.Februar / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.Maerz = Q_l_b_Tag_TL * Monatswerte.Maerz * (Konstante.Anzahl_Tage.Maerz / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.April = Q_l_b_Tag_TL * Monatswerte.April * (Konstante.Anzahl_Tage.April / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.Mai = Q_l_b_Tag_TL * Monatswerte.Mai * (Konstante.Anzahl_Tage.Mai / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.Juni = Q_l_b_Tag_TL * Monatswerte.Juni * (Konstante.Anzahl_Tage.Juni / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.Juli = Q_l_b_Tag_TL * Monatswerte.Juli * (Konstante.Anzahl_Tage.Juli / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.August = Q_l_b_Tag_TL * Monatswerte.August * (Konstante.Anzahl_Tage.August / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.September = Q_l_b_Tag_TL * Monatswerte.September * (Konstante.Anzahl_Tage.September / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.Oktober = Q_l_b_Tag_TL * Monatswerte.Oktober * (Konstante.Anzahl_Tage.Oktober / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.November = Q_l_b_Tag_TL * Monatswerte.November * (Konstante.Anzahl_Tage.November / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.Dezember = Q_l_b_Tag_TL * Monatswerte.Dezember * (Konstante.Anzahl_Tage.Dezember / 365) / 1000 * .Bilanzanteil_Normal
                        ' Jahr is rebuilt as the sum of the twelve months, so with the weights of
                        ' setting 1 it can differ from the unweighted yearly product times the
                        ' share.
                        .Q_l_b_Normal.Jahr = .Q_l_b_Normal.Januar + .Q_l_b_Normal.Februar + .Q_l_b_Normal.Maerz + .Q_l_b_Normal.April + .Q_l_b_Normal.Mai + .Q_l_b_Normal.Juni + .Q_l_b_Normal.Juli + .Q_l_b_Normal.August + .Q_l_b_Normal.September + .Q_l_b_Normal.Oktober + .Q_l_b_Normal.November + .Q_l_b_Normal.Dezember
                        ' Seeds the final-energy series with the useful energy;
                        ' Berechnung_Endenergie replaces each month and Jahr with the reduced
                        ' values.
                        DLL_Zone_Ergebnisse.Q_l_f_BW_Normal = .Q_l_b_Normal
                        'Datenaufzeichnung
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_p_j = p_J
                        ' Diagnostics of this run are stored per use for reporting; Berechnung
                        ' resets them if the use has no lighting.
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_F_Prae = F_Praesenz
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_C_TL_Vers = C_TL_Vers
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_C_TL_kon = C_TL_kon
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_F_TL = F_TL
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_t_eff_Tag_TL = t_J_Tag_TL
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_t_eff_Tag_KTL = t_J_Tag_KTL
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_t_eff_Nacht = t_J_Nacht


                    ' Same distribution for WE, scaled by the WE share of the year.
                    Case VarNutzung.WE
                        ' With a WE share of 0 every WE month here comes out as 0.
                        .Q_l_b_WE.Januar = Q_l_b_Tag_TL * Monatswerte.Januar * (Konstante.Anzahl_Tage.Januar / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.Februar = Q_l_b_Tag_TL * Monatswerte.Februar * (Konstante.Anzahl_Tage.Februar / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.Maerz = Q_l_b_Tag_TL * Monatswerte.Maerz * (Konstante.Anzahl_Tage.Maerz / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.April = Q_l_b_Tag_TL * Monatswerte.April * (Konstante.Anzahl_Tage.April / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.Mai = Q_l_b_Tag_TL * Monatswerte.Mai * (Konstante.Anzahl_Tage.Mai / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.Juni = Q_l_b_Tag_TL * Monatswerte.Juni * (Konstante.Anzahl_Tage.Juni / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.Juli = Q_l_b_Tag_TL * Monatswerte.Juli * (Konstante.Anzahl_Tage.Juli / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.August = Q_l_b_Tag_TL * Monatswerte.August * (Konstante.Anzahl_Tage.August / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.September = Q_l_b_Tag_TL * Monatswerte.September * (Konstante.Anzahl_Tage.September / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.Oktober = Q_l_b_Tag_TL * Monatswerte.Oktober * (Konstante.Anzahl_Tage.Oktober / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.November = Q_l_b_Tag_TL * Monatswerte.November * (Konstante.Anzahl_Tage.November / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.Dezember = Q_l_b_Tag_TL * Monatswerte.Dezember * (Konstante.Anzahl_Tage.Dezember / 365) / 1000 * .Bilanzanteil_WE
                        ' Jahr again as the sum of the twelve WE months.
                        .Q_l_b_WE.Jahr = .Q_l_b_WE.Januar + .Q_l_b_WE.Februar + .Q_l_b_WE.Maerz + .Q_l_b_WE.April + .Q_l_b_WE.Mai + .Q_l_b_WE.Juni + .Q_l_b_WE.Juli + .Q_l_b_WE.August + .Q_l_b_WE.September + .Q_l_b_WE.Oktober + .Q_l_b_WE.November + .Q_l_b_WE.Dezember
                        ' Seeds the WE final-energy series, which Berechnung_Endenergie overwrites
                        ' month by month.
                        DLL_Zone_Ergebnisse.Q_l_f_BW_WE = .Q_l_b_WE
                        'Datenaufzeichnung
                        DLL_Zone_Ergebnisse.Q_l_b_WE_p_j = p_J
                        DLL_Zone_Ergebnisse.Q_l_b_WE_F_Prae = F_Praesenz
                        DLL_Zone_Ergebnisse.Q_l_b_WE_C_TL_Vers = C_TL_Vers
                        DLL_Zone_Ergebnisse.Q_l_b_WE_C_TL_kon = C_TL_kon
                        DLL_Zone_Ergebnisse.Q_l_b_WE_F_TL = F_TL
                        DLL_Zone_Ergebnisse.Q_l_b_WE_t_eff_Tag_TL = t_J_Tag_TL
                        DLL_Zone_Ergebnisse.Q_l_b_WE_t_eff_Tag_KTL = t_J_Tag_KTL
                        DLL_Zone_Ergebnisse.Q_l_b_WE_t_eff_Nacht = t_J_Nacht


                End Select
            End With
        Catch ex As Exception
            ' Shows message and stack trace without rethrowing, so Berechnung goes on to
            ' Berechnung_Endenergie with whatever was written so far.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the zone's lighting definition with a fixed reference system: detailed calculation,
    ''' a single system at 100 % with Beleuchtungsart 1 and Lampenart 2, Kontrollsystem 0 and flat
    ''' monthly weights. Only the presence detector depends on the use's profile number. Teil 4 then
    ''' reads these settings exactly as it reads entered data.
    ''' </summary>
    Public Sub Einstellung_Referenzanlage(ByVal Nutzung As VarNutzung)
        With DLL_Zone
            .Beleuchtung.Aktiv = True
            ' Label written for display; Teil 4 does not read it.
            .Beleuchtung.Bezeichnung = "Referenzanlage"
            ' Forces the detailed branch of Teil 4, so p_J comes from the tables and receives the
            ' reference scaling.
            .Beleuchtung.Berechnungsart = 0
            ' The rating is cleared because the detailed branch does not read it.
            .Beleuchtung.Bewertungsleistung = 0
            Select Case Nutzung

                Case VarNutzung.Nutz
                    ' These profile numbers get a presence detector (fAnw 0.95 in Teil 4); all
                    ' others get none (0.5), unless the absence is 0.9 or more.
                    Select Case DLL_Nutzungsrandbedingung_Normal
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
            ' System 1 carries the whole load; with shares 2 and 3 at 0 their lookups still run in
            ' Teil 4 but add nothing to p_J.
            .Beleuchtung.Anteil_1 = 100
            ' Beleuchtungsart 1 selects 0.06 in Tabelle_1 and row 1 in Tabelle_3.
            .Beleuchtung.Beleuchtungsart_1 = 1
            ' Lampenart 2 selects factor 1 in Tabelle_2.
            .Beleuchtung.Lampenart_1 = 2
            .Beleuchtung.Anteil_2 = 0
            .Beleuchtung.Beleuchtungsart_2 = 0
            .Beleuchtung.Lampenart_2 = 0
            .Beleuchtung.Anteil_3 = 0
            .Beleuchtung.Beleuchtungsart_3 = 0
            .Beleuchtung.Lampenart_3 = 0
            ' Kontrollsystem 0 selects the first column pair in Funktion_C_TL_kon.
            .Beleuchtung.Kontrollsystem = 0
            ' Flat monthly weights: the year is split by day counts only.
            .Beleuchtung.Monatsverteilung = 0
        End With
    End Sub
    Public Sub Korrektur_Referenzanlage(ByVal Nutzung As VarNutzung)
        With DLL_Zone
        End With
    End Sub
    ''' <summary>
    ''' Turns the useful energy of one use into final energy and derived series. Inside, the order
    ''' is: optional replacement by entered monthly useful energy, reduction by the profile's
    ''' operating-time factor, conversion by the calorific-value factor, then the primary-energy
    ''' series. The reduced series is written back into the zone, so this method expects zone values
    ''' freshly computed by Teil 4.
    ''' </summary>
    Public Sub Berechnung_Endenergie(ByVal Nutzung As VarNutzung)
        Try
            ' Both factors are read from entry 10 of Konstante.Primaerenergiefaktor further below.
            Dim Faktor_HS, Faktor_Erneuerbar As Single
            With DLL_Zone
                ' Entered useful energy is honoured only for the actual building; reference runs
                ' keep the values from Teil 4.
                If DLL_Referenzgebaeude = False Then
                    If .Beleuchtung_Detailwerte.Nutzenergiebedarf_Aktiv = True Then
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                ' The entered monthly series replaces the Teil 4 result for this
                                ' use.
                                .Q_l_b_Normal = .Beleuchtung_Detailwerte.Nutzenergiebedarf
                                ' Jahr is recomputed from the months, so an entered total that
                                ' does not match the months is not carried through.
                                .Q_l_b_Normal.Jahr = Jahressumme(.Q_l_b_Normal)
                            Case VarNutzung.WE
                                .Q_l_b_WE = .Beleuchtung_Detailwerte.Nutzenergiebedarf
                                .Q_l_b_WE.Jahr = Jahressumme(.Q_l_b_WE)
                        End Select
                    End If
                End If
                'Multiplizieren mit Minderungsfaktor Betriebszeit
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Each month is reduced by the profile's operating-time factor, e.g. 61.8
                        ' × 0.9 = 55.6.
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
                        ' Jahr is summed from the reduced months rather than scaled separately.
                        DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_l_f_BW_Normal)
                        ' Writes the reduced series back into the zone; calling this method twice
                        ' without rerunning Teil 4 applies the factor a second time.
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
                'Zeile 8
                Faktor_HS = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                'Zeile 9
                Faktor_Erneuerbar = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil
                'Zeile 10
                Select Case Nutzung
                    ' Calorific-value series: final energy divided by Faktor_HS month by month,
                    ' e.g. 55.6 / 1.1 ≈ 50.5, with Jahr rebuilt as the month sum.
                    Case VarNutzung.Nutz
                        'Zeile 10
                        DLL_Zone_Ergebnisse.Q_l_f_HW_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_l_f_BW_Normal, Faktor_HS)
                    Case VarNutzung.WE
                        'Zeile 10
                        DLL_Zone_Ergebnisse.Q_l_f_HW_WE = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_l_f_BW_WE, Faktor_HS)
                End Select
                ' Primary-energy series: final energy × Faktor_Erneuerbar / Faktor_HS, e.g. 55.6 ×
                ' 1.8 / 1.1 ≈ 91.0.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        'Zeile 17
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Januar = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Januar * (Faktor_Erneuerbar / Faktor_HS)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Februar = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Februar * (Faktor_Erneuerbar / Faktor_HS)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Maerz = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Maerz * (Faktor_Erneuerbar / Faktor_HS)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.April = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.April * (Faktor_Erneuerbar / Faktor_HS)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Mai = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Mai * (Faktor_Erneuerbar / Faktor_HS)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Juni = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Juni * (Faktor_Erneuerbar / Faktor_HS)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Juli = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Juli * (Faktor_Erneuerbar / Faktor_HS)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.August = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.August * (Faktor_Erneuerbar / Faktor_HS)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.September = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.September * (Faktor_Erneuerbar / Faktor_HS)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Oktober = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Oktober * (Faktor_Erneuerbar / Faktor_HS)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.November = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.November * (Faktor_Erneuerbar / Faktor_HS)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Dezember = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Dezember * (Faktor_Erneuerbar / Faktor_HS)
                        ' Jahr as the sum of the twelve primary-energy months.
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_l_p_Normal)


                    ' WE gets the same conversion from its own final-energy series.
                    Case VarNutzung.WE
                        'Zeile 17
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Januar = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Januar * (Faktor_Erneuerbar / Faktor_HS)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Februar = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Februar * (Faktor_Erneuerbar / Faktor_HS)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Maerz = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Maerz * (Faktor_Erneuerbar / Faktor_HS)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.April = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.April * (Faktor_Erneuerbar / Faktor_HS)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Mai = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Mai * (Faktor_Erneuerbar / Faktor_HS)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Juni = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Juni * (Faktor_Erneuerbar / Faktor_HS)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Juli = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Juli * (Faktor_Erneuerbar / Faktor_HS)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.August = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.August * (Faktor_Erneuerbar / Faktor_HS)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.September = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.September * (Faktor_Erneuerbar / Faktor_HS)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Oktober = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Oktober * (Faktor_Erneuerbar / Faktor_HS)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.November = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.November * (Faktor_Erneuerbar / Faktor_HS)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Dezember = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Dezember * (Faktor_Erneuerbar / Faktor_HS)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_l_p_WE)
                End Select

            End With
        Catch ex As Exception
            ' Same handling as in Teil 4: message shown, exception swallowed, and Berechnung still
            ' runs its clearing step.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a month series with one value in all twelve months and in Jahr. With 0 it clears a
    ''' series completely; with 1 it serves as flat monthly weights in Teil 4.
    ''' </summary>
    Function Nullnummer(ByVal Wert As Single) As DLL_Structure.Class_Structure.VarErgebnisse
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
        ' Jahr gets the plain value, not twelve times it, so for values other than 0 this Jahr is
        ' not the month sum.
        Nullnummer.Jahr = Wert
    End Function
    ''' <summary>
    ''' Berechnung der Beleuchtungsleistung nach Tabelle 6 
    ''' </summary>
    ''' <param name="Nr">Beleuchtungsart </param>
    ''' <returns></returns>
    Function Tabelle_1(ByVal Nr As Single) As Single
        ' Exceptions are swallowed; an unlisted code, including a fractional one, matches no case
        ' and returns 0, which turns that system's power density into 0.
        Try
            ' Exact match on the Single code; there is no interpolation between codes.
            Select Case Nr
                Case 0
                    'gezielt
                    Tabelle_1 = 0.05
                Case 1
                    'Richtungs
                    Tabelle_1 = 0.06
                Case 2
                    'indirekt
                    Tabelle_1 = 0.1
            End Select
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Bestimmung der Lampenart 
    ''' </summary>
    ''' <param name="Nr">Nummer der Lampenart</param>
    ''' <returns></returns>
    Function Tabelle_2(ByVal Nr As Single) As Single
        ' Lamp-type factor by exact code 0 to 14; an unlisted code returns 0 and removes that
        ' system's contribution.
        Try
            Select Case Nr
                ' Codes 0 and 1 give 6 and 5, so a system with these lamp types gets five to six
                ' times the density of code 2.
                Case 0
                    Tabelle_2 = 6
                Case 1
                    Tabelle_2 = 5
                Case 2
                    Tabelle_2 = 1
                Case 3
                    Tabelle_2 = 1.14
                Case 4
                    Tabelle_2 = 1.24
                Case 5
                    Tabelle_2 = 1.2
                Case 6
                    Tabelle_2 = 1.4
                Case 7
                    Tabelle_2 = 1.5
                Case 8
                    Tabelle_2 = 1.6
                Case 9
                    Tabelle_2 = 0.86
                Case 10
                    Tabelle_2 = 1
                Case 11
                    Tabelle_2 = 0.8
                Case 12
                    Tabelle_2 = 1.7
                Case 13
                    Tabelle_2 = 1.5
                Case 14
                    Tabelle_2 = 1.1
            End Select
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Berechnung der Mindestbeleuchtungsstärke
    ''' </summary>
    ''' <param name="Nr">Beleuchtungsart</param>
    ''' <param name="Raumindex">Raumindex </param>
    ''' <returns></returns>
    Function Tabelle_3(ByVal Nr As Single, ByVal Raumindex As Single) As Single
        ' Returns the room-index factor for a lighting type by linear interpolation between the
        ' tabulated room indices 0.6, 0.7, 0.8, 0.9, 1, 1.25, 1.5, 2, 2.5, 3, 4 and 5. A room
        ' index outside 0.6 to 5 returns 0, as does an unknown lighting type, and exceptions are
        ' swallowed.
        Try
            Dim Klassifizierung_1 As Single
            Dim Klassifizierung_1_5 As Single
            Dim Klassifizierung_2 As Single
            Dim Klassifizierung_2_5 As Single
            Dim Klassifizierung_3 As Single
            Dim Klassifizierung_4 As Single
            Dim Klassifizierung_5 As Single
            Dim Klassifizierung_6 As Single
            Dim Klassifizierung_7 As Single
            Dim Klassifizierung_8 As Single
            Dim Klassifizierung_9 As Single
            Dim Klassifizierung_10 As Single

            ' Each row holds the factors at the twelve tabulated room indices, decreasing or equal
            ' from small to large indices.
            Select Case Nr
                Case 0
                    'gezielt
                    Klassifizierung_1 = 1.08
                    Klassifizierung_1_5 = 0.97
                    Klassifizierung_2 = 0.89
                    Klassifizierung_2_5 = 0.82
                    Klassifizierung_3 = 0.77
                    Klassifizierung_4 = 0.68
                    Klassifizierung_5 = 0.63
                    Klassifizierung_6 = 0.58
                    Klassifizierung_7 = 0.55
                    Klassifizierung_8 = 0.53
                    Klassifizierung_9 = 0.51
                    Klassifizierung_10 = 0.48
                Case 1
                    'Richtungs
                    Klassifizierung_1 = 1.3
                    Klassifizierung_1_5 = 1.17
                    Klassifizierung_2 = 1.06
                    Klassifizierung_2_5 = 0.97
                    Klassifizierung_3 = 0.9
                    Klassifizierung_4 = 0.79
                    Klassifizierung_5 = 0.72
                    Klassifizierung_6 = 0.64
                    Klassifizierung_7 = 0.58
                    Klassifizierung_8 = 0.56
                    Klassifizierung_9 = 0.53
                    Klassifizierung_10 = 0.53
                Case 2
                    'indirekt
                    Klassifizierung_1 = 1.46
                    Klassifizierung_1_5 = 1.25
                    Klassifizierung_2 = 1.08
                    Klassifizierung_2_5 = 0.95
                    Klassifizierung_3 = 0.85
                    Klassifizierung_4 = 0.69
                    Klassifizierung_5 = 0.6
                    Klassifizierung_6 = 0.52
                    Klassifizierung_7 = 0.47
                    Klassifizierung_8 = 0.44
                    Klassifizierung_9 = 0.42
                    Klassifizierung_10 = 0.39
            End Select
            'Leistungsdichte
            Dim Leistungsdichte_Ausgabe As Single
            ' Starting at 0 means a room index in none of the bands below returns 0.
            Dim Leistungsdichte_min As Single
            Dim Leistungsdichte_max As Single
            Dim Schrittgroeße As Single
            Leistungsdichte_Ausgabe = 0
            Leistungsdichte_min = 0
            Leistungsdichte_max = 0
            'Interpolation
            'Unterscheidung für Interpolation
            'n :0.6 bis 0.7
            If Raumindex >= 0.6 And Raumindex < 0.7 Then
                Leistungsdichte_max = Klassifizierung_1
                Leistungsdichte_min = Klassifizierung_1_5
                Schrittgroeße = 0.1
                ' E.g. Nr 0 at index 0.65: 1.08 − (0.11 / 0.1 × 0.05) = 1.025.
                Leistungsdichte_Ausgabe = Leistungsdichte_max - ((Leistungsdichte_max - Leistungsdichte_min) / Schrittgroeße * (Raumindex - 0.6))
            End If
            'n :0.7 bis 0.8
            If Raumindex >= 0.7 And Raumindex < 0.8 Then
                Leistungsdichte_max = Klassifizierung_1_5
                Leistungsdichte_min = Klassifizierung_2
                Schrittgroeße = 0.1
                Leistungsdichte_Ausgabe = Leistungsdichte_max - ((Leistungsdichte_max - Leistungsdichte_min) / Schrittgroeße * (Raumindex - 0.7))
            End If
            'n :0.8 bis 0.9
            If Raumindex >= 0.8 And Raumindex < 0.9 Then
                Leistungsdichte_max = Klassifizierung_2
                Leistungsdichte_min = Klassifizierung_2_5
                Schrittgroeße = 0.1
                Leistungsdichte_Ausgabe = Leistungsdichte_max - ((Leistungsdichte_max - Leistungsdichte_min) / Schrittgroeße * (Raumindex - 0.8))
            End If
            'n :0.9 bis 1
            If Raumindex >= 0.9 And Raumindex < 1 Then
                Leistungsdichte_max = Klassifizierung_2_5
                Leistungsdichte_min = Klassifizierung_3
                Schrittgroeße = 0.1
                Leistungsdichte_Ausgabe = Leistungsdichte_max - ((Leistungsdichte_max - Leistungsdichte_min) / Schrittgroeße * (Raumindex - 0.9))
            End If
            'n :1 bis 1.25
            If Raumindex >= 1 And Raumindex < 1.25 Then
                ' E.g. Nr 1 at index 1.1: 0.9 − (0.11 / 0.25 × 0.1) = 0.856.
                Leistungsdichte_max = Klassifizierung_3
                Leistungsdichte_min = Klassifizierung_4
                Schrittgroeße = 0.25
                Leistungsdichte_Ausgabe = Leistungsdichte_max - ((Leistungsdichte_max - Leistungsdichte_min) / Schrittgroeße * (Raumindex - 1))
            End If
            'n :1.25 bis 1.5
            If Raumindex >= 1.25 And Raumindex < 1.5 Then
                Leistungsdichte_max = Klassifizierung_4
                Leistungsdichte_min = Klassifizierung_5
                Schrittgroeße = 0.25
                Leistungsdichte_Ausgabe = Leistungsdichte_max - ((Leistungsdichte_max - Leistungsdichte_min) / Schrittgroeße * (Raumindex - 1.25))
            End If
            'n :1.5 bis 2
            If Raumindex >= 1.5 And Raumindex < 2 Then
                Leistungsdichte_max = Klassifizierung_5
                Leistungsdichte_min = Klassifizierung_6
                Schrittgroeße = 0.5
                Leistungsdichte_Ausgabe = Leistungsdichte_max - ((Leistungsdichte_max - Leistungsdichte_min) / Schrittgroeße * (Raumindex - 1.5))
            End If
            'n :2 bis 2.5
            If Raumindex >= 2 And Raumindex < 2.5 Then
                Leistungsdichte_max = Klassifizierung_6
                Leistungsdichte_min = Klassifizierung_7
                Schrittgroeße = 0.5
                Leistungsdichte_Ausgabe = Leistungsdichte_max - ((Leistungsdichte_max - Leistungsdichte_min) / Schrittgroeße * (Raumindex - 2))
            End If
            'n :2.5 bis 3 
            If Raumindex >= 2.5 And Raumindex < 3 Then
                Leistungsdichte_max = Klassifizierung_7
                Leistungsdichte_min = Klassifizierung_8
                Schrittgroeße = 0.5
                Leistungsdichte_Ausgabe = Leistungsdichte_max - ((Leistungsdichte_max - Leistungsdichte_min) / Schrittgroeße * (Raumindex - 2.5))
            End If
            'n :3 bis 4
            If Raumindex >= 3 And Raumindex < 4 Then
                Leistungsdichte_max = Klassifizierung_8
                Leistungsdichte_min = Klassifizierung_9
                Schrittgroeße = 1
                Leistungsdichte_Ausgabe = Leistungsdichte_max - ((Leistungsdichte_max - Leistungsdichte_min) / Schrittgroeße * (Raumindex - 3))
            End If
            'n :4 bis 5
            If Raumindex >= 4 And Raumindex <= 5 Then
                Leistungsdichte_max = Klassifizierung_9
                Leistungsdichte_min = Klassifizierung_10
                Schrittgroeße = 1
                Leistungsdichte_Ausgabe = Leistungsdichte_max - ((Leistungsdichte_max - Leistungsdichte_min) / Schrittgroeße * (Raumindex - 4))
            End If
            Tabelle_3 = Leistungsdichte_Ausgabe
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Sum of the twelve months; the Jahr field of the input is ignored.
    ''' </summary>
    Function Jahressumme(ByVal Wert As DLL_Structure.Class_Structure.VarErgebnisse) As Single
        Jahressumme = Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember
    End Function
    ''' <summary>
    ''' Divides each month by Faktor and rebuilds Jahr as the month sum, so Jahr matches the months
    ''' even if the input's Jahr did not.
    ''' </summary>
    Function Berechnung_Heizwert(ByVal Wert As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Faktor As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        Berechnung_Heizwert.Januar = Wert.Januar / Faktor
        Berechnung_Heizwert.Februar = Wert.Februar / Faktor
        Berechnung_Heizwert.Maerz = Wert.Maerz / Faktor
        Berechnung_Heizwert.April = Wert.April / Faktor
        Berechnung_Heizwert.Mai = Wert.Mai / Faktor
        Berechnung_Heizwert.Juni = Wert.Juni / Faktor
        Berechnung_Heizwert.Juli = Wert.Juli / Faktor
        Berechnung_Heizwert.August = Wert.August / Faktor
        Berechnung_Heizwert.September = Wert.September / Faktor
        Berechnung_Heizwert.Oktober = Wert.Oktober / Faktor
        Berechnung_Heizwert.November = Wert.November / Faktor
        Berechnung_Heizwert.Dezember = Wert.Dezember / Faktor
        Berechnung_Heizwert.Jahr = Jahressumme(Berechnung_Heizwert)
    End Function
    ''' <summary>
    ''' Height of the glazing above the work plane: the full window height if the sill lies above
    ''' the plane, otherwise only the part above it.
    ''' </summary>
    Function Fensterhoehe_eff(ByVal Fensterhoehe As Single, ByVal Bruestungshoehe As Single, ByVal Hoehe_der_Nutzebene As Single) As Single
        If Bruestungshoehe > Hoehe_der_Nutzebene Then
            Fensterhoehe_eff = Fensterhoehe
        Else
            ' E.g. height 1.5, sill 0.6, work plane 0.8: 1.5 + 0.6 − 0.8 = 1.3.
            Fensterhoehe_eff = Fensterhoehe + Bruestungshoehe - Hoehe_der_Nutzebene
        End If
    End Function
    ''' <summary>
    '''Trägt den Werte für den Winkel F_h aus Tabelle 11 ein
    ''' </summary>
    ''' <param name="Horizontwinkel">Horizontwinkel beim Bildhoriziont über dem Fenstermittelpunkt</param>
    ''' <returns></returns>
    Function I_V_IV(ByVal Horizontwinkel As Single) As Single
        ' Maps codes 0 to 4 to angles of 0 to 40 degrees in steps of 10 and returns cos(1.5 ×
        ' angle); an unlisted code leaves the angle at 0 and returns 1.
        Dim Beta_h As Double
        Select Case Horizontwinkel
            Case 0
                Beta_h = 0
            Case 1
                Beta_h = 10
            Case 2
                Beta_h = 20
            Case 3
                Beta_h = 30
            Case 4
                Beta_h = 40
        End Select
        If Beta_h < 60 Then
            ' E.g. code 2: cos(30°) ≈ 0.866; code 4: cos(60°) = 0.5. The 60° limit is where 1.5 ×
            ' angle reaches 90° and the cosine would turn negative.
            I_V_IV = System.Math.Cos(1.5 * Beta_h * System.Math.PI / 180)
        Else
            I_V_IV = 0
        End If
    End Function
    ''' <summary>
    '''Trägt den Werte für den Winkel F_o aus Tabelle 11 ein
    ''' </summary>
    ''' <param name="Ueberhangwinkel">Überhangwinkel</param>
    ''' <returns></returns>
    Function I_V_hA(ByVal Ueberhangwinkel As Single) As Single
        ' Maps codes 0 to 3 to 0, 30, 45 and 60 degrees; an unlisted code counts as 0 and returns
        ' 1.
        Dim Beta_h As Double
        Select Case Ueberhangwinkel
            Case 0
                Beta_h = 0
            Case 1
                Beta_h = 30
            Case 2
                Beta_h = 45
            Case 3
                Beta_h = 60
        End Select

        If Beta_h < 67.5 Then
            ' cos(1.33 × angle): code 1 ≈ 0.767, code 2 ≈ 0.502, code 3 ≈ 0.177; from 67.5° the
            ' result is 0, close to where 1.33 × angle reaches 90°.
            I_V_hA = System.Math.Cos(1.33 * Beta_h * System.Math.PI / 180)
        Else
            I_V_hA = 0
        End If
    End Function
    ''' <summary>
    '''Trägt den Werte für den Winkel F_f aus Tabelle 11 ein
    ''' </summary>
    ''' <param name="Seitenwinkel">Seitenwinkel</param>
    ''' <returns></returns>
    Function I_V_vA(ByVal Seitenwinkel As Single) As Single
        ' Maps codes 0 to 3 to the values 0 to 3 and returns 1 − value / 300, giving 1, 0.9967,
        ' 0.9933 or 0.99; an unlisted code returns 1.
        Dim Alpha_h As Double
        Select Case Seitenwinkel
            Case 0
                Alpha_h = 0
            Case 1
                Alpha_h = 1
            Case 2
                Alpha_h = 2
            Case 3
                Alpha_h = 3
        End Select
        I_V_vA = 1 - (Alpha_h / 300)

    End Function
    ''' <summary>
    ''' Abschätzung des Beleuchtungskontrollsystemfaktors C_TL_kon
    ''' </summary>
    ''' <param name="Kontrollsystem">Kontrollsystem A,B,C</param>
    ''' <param name="D_Rb">Eigenschaften des Raumes</param>
    ''' <param name="E_m">mittlere Beleuchtungsstärke </param>
    ''' <returns></returns>
    Function Funktion_C_TL_kon(ByVal Kontrollsystem As Single, ByVal D_Rb As Single, ByVal E_m As Single) As Single

        'zwischenwerte für Kontrollsystem
        Dim zwischen1, zwischen2, zwischen3, zwischen4, zwischen5, zwischen6, zwischen7, zwischen8, zwischen10 As Single
        'Für den fall das D_Rb klein o. gr. ist
        If D_Rb < 2 Then
            ' D_Rb is grouped into four classes: below 2, 2 to 4, 4 to 6, and 6 or more; class 0
            ' yields a factor of 0 at the end.
            zwischen10 = 0
        End If
        If D_Rb >= 2 And D_Rb < 4 Then
            zwischen10 = 1
        End If
        If D_Rb >= 4 And D_Rb < 6 Then
            zwischen10 = 2
        End If
        If D_Rb >= 6 Then
            zwischen10 = 3
        End If
        'Werte für die Interpolation
        Dim Wert_Anfang, Wert_Ende, Schrittweite As Single
        ' Per D_Rb class, E_m is placed in a band: zwischen1 to zwischen3 hold the start values of
        ' control systems 0 to 2, zwischen4 to zwischen6 their end values, zwischen7 the band
        ' start and zwischen8 the band width.
        Select Case zwischen10
            Case 1
                'E_m è 300
                If E_m < 300 Then
                    ' Below 300, E_m is raised to 300, which also satisfies the next test, so the
                    ' 300–500 band supplies the values and the result is that band's start value.
                    zwischen1 = 0.5
                    zwischen4 = 0.5
                    zwischen2 = 0.65
                    zwischen5 = 0.65
                    zwischen3 = 0.71
                    zwischen6 = 0.71
                    E_m = 300
                    zwischen7 = 300
                    zwischen8 = 0
                End If
                '300 è E_m è 500
                If E_m >= 300 And E_m <= 500 Then
                    ' E.g. for control system 0 the factor runs from 0.5 at 300 to 0.47 at 500.
                    zwischen1 = 0.5
                    zwischen2 = 0.65
                    zwischen3 = 0.71
                    zwischen4 = 0.47
                    zwischen5 = 0.7
                    zwischen6 = 0.74
                    zwischen7 = 300
                    zwischen8 = 200
                End If
                '500 è E_m è 750
                If E_m >= 500 And E_m <= 750 Then
                    ' E_m of exactly 500 matches both bands; this later band wins, and its start
                    ' equals the previous band's end, so the result is the same.
                    zwischen1 = 0.47
                    zwischen2 = 0.7
                    zwischen3 = 0.74
                    zwischen4 = 0.44
                    zwischen5 = 0.73
                    zwischen6 = 0.76
                    zwischen7 = 500
                    zwischen8 = 250
                End If
                'E_m > 750
                If E_m > 750 Then
                    ' Above 750, E_m is pinned at 750 with a band width of 0; the zero width is
                    ' caught after the formula and replaced by the start value.
                    zwischen1 = 0.44
                    zwischen4 = 0.44
                    zwischen2 = 0.73
                    zwischen5 = 0.73
                    zwischen3 = 0.76
                    zwischen6 = 0.76
                    E_m = 750
                    zwischen7 = 750
                    zwischen8 = 0
                End If
            ' Class 2 (D_Rb 4 to 6) with the same band structure and somewhat higher factors.
            Case 2
                'E_m è 300
                If E_m < 300 Then
                    zwischen1 = 0.55
                    zwischen4 = 0.55
                    zwischen2 = 0.7
                    zwischen5 = 0.7
                    zwischen3 = 0.77
                    zwischen6 = 0.77
                    E_m = 300
                    zwischen7 = 300
                    zwischen8 = 0
                End If
                '300 è E_m è 500
                If E_m >= 300 And E_m <= 500 Then
                    zwischen1 = 0.55
                    zwischen2 = 0.7
                    zwischen3 = 0.77
                    zwischen4 = 0.52
                    zwischen5 = 0.73
                    zwischen6 = 0.78
                    zwischen7 = 300
                    zwischen8 = 200
                End If
                '500 è E_m è 750
                If E_m >= 500 And E_m <= 750 Then
                    zwischen1 = 0.52
                    zwischen2 = 0.73
                    zwischen3 = 0.78
                    zwischen4 = 0.49
                    zwischen5 = 0.75
                    zwischen6 = 0.79
                    zwischen7 = 500
                    zwischen8 = 250
                End If
                'E_m > 750
                If E_m > 750 Then
                    zwischen1 = 0.49
                    zwischen4 = 0.49
                    zwischen2 = 0.75
                    zwischen5 = 0.75
                    zwischen3 = 0.79
                    zwischen6 = 0.79
                    E_m = 750
                    zwischen7 = 750
                    zwischen8 = 0
                End If
            ' Class 3 (D_Rb 6 or more), the highest factors, e.g. 0.6, 0.73 and 0.81 at 300 for
            ' control systems 0 to 2.
            Case 3
                'E_m è 300
                If E_m < 300 Then
                    zwischen1 = 0.6
                    zwischen4 = 0.6
                    zwischen2 = 0.73
                    zwischen5 = 0.73
                    zwischen3 = 0.81
                    zwischen6 = 0.81
                    E_m = 300
                    zwischen7 = 300
                    zwischen8 = 0
                End If
                '300è E_m è 500
                If E_m >= 300 And E_m <= 500 Then
                    zwischen1 = 0.6
                    zwischen2 = 0.73
                    zwischen3 = 0.81
                    zwischen4 = 0.57
                    zwischen5 = 0.75
                    zwischen6 = 0.81
                    zwischen7 = 300
                    zwischen8 = 200
                End If
                '500 è E_m è 750
                If E_m >= 500 And E_m <= 750 Then
                    zwischen1 = 0.57
                    zwischen2 = 0.75
                    zwischen3 = 0.81
                    zwischen4 = 0.54
                    zwischen5 = 0.76
                    zwischen6 = 0.81
                    zwischen7 = 500
                    zwischen8 = 250
                End If
                'E_m > 750
                If E_m > 750 Then
                    zwischen1 = 0.54
                    zwischen4 = 0.54
                    zwischen2 = 0.76
                    zwischen5 = 0.76
                    zwischen3 = 0.81
                    zwischen6 = 0.81
                    E_m = 750
                    zwischen7 = 750
                    zwischen8 = 0
                End If
        End Select

        'Wahl des Kontrollsystems
        Select Case Kontrollsystem
            ' Control system 0 uses the first column pair.
            Case 0
                Wert_Anfang = zwischen1
                Wert_Ende = zwischen4
                Schrittweite = zwischen8
                ' Linear interpolation across the band, e.g. class 1 with E_m 600: 0.47 − (0.03 /
                ' 250 × 100) = 0.458.
                Funktion_C_TL_kon = Wert_Anfang - ((Wert_Anfang - Wert_Ende) / Schrittweite * (E_m - zwischen7))
                'Wenn Funktion negativ rechne 0-Funktion C_TL_kon in positiv-werte
                'Damit keine null-Zahl als Ergebnis(denn 0 würde alles auf 0 setzen)
                If Funktion_C_TL_kon < 0 Then
                    Funktion_C_TL_kon = Funktion_C_TL_kon * -1
                End If
                'Falls B=0 setze Funktion_C_TL_kon auf B
                If zwischen8 = 0 Then
                    ' With a zero band width the formula above divides by zero; the start value
                    ' replaces that result.
                    Funktion_C_TL_kon = Wert_Anfang
                End If
            ' Control system 1, e.g. class 3 with E_m 400: 0.73 − (−0.02 / 200 × 100) = 0.74.
            Case 1
                Wert_Anfang = zwischen2
                Wert_Ende = zwischen5
                Schrittweite = zwischen8
                Funktion_C_TL_kon = Wert_Anfang - ((Wert_Anfang - Wert_Ende) / Schrittweite * (E_m - zwischen7))
                'Wenn Funktion negativ rechne 0-Funktion C_TL_kon in positiv-werte
                'Damit keine null-Zahl als Ergebnis(denn 0 würde alles auf 0 setzen)
                If Funktion_C_TL_kon < 0 Then
                    Funktion_C_TL_kon = Funktion_C_TL_kon * -1
                End If
                'Falls B=0 setze Funktion_C_TL_kon auf B
                If zwischen8 = 0 Then
                    Funktion_C_TL_kon = Wert_Anfang
                End If
            ' Control system 2 uses the third column pair; any other code matches no case and
            ' leaves the result 0.
            Case 2
                Wert_Anfang = zwischen3
                Wert_Ende = zwischen6
                Schrittweite = zwischen8
                Funktion_C_TL_kon = Wert_Anfang - ((Wert_Anfang - Wert_Ende) / Schrittweite * (E_m - zwischen7))
                'Wenn Funktion negativ rechne 0-Funktion C_TL_kon in positiv-werte
                'Damit keine null-Zahl als Ergebnis(denn 0 würde alles auf 0 setzen)
                If Funktion_C_TL_kon < 0 Then
                    Funktion_C_TL_kon = Funktion_C_TL_kon * -1
                End If
                'Falls B=0 setze Funktion_C_TL_kon auf B
                If zwischen8 = 0 Then
                    Funktion_C_TL_kon = Wert_Anfang
                End If
        End Select
        'Falls D_Rb z.b. 0,5 ist "wäre ähnlich wie case 0"
        If zwischen10 = 0 Then
            ' D_Rb below 2 gives a factor of 0 whatever the control system.
            Funktion_C_TL_kon = 0
        End If


    End Function
    ''' <summary>
    ''' Berechnung des Tageslichtversorgungsfaktor für den Sonnennachtschutzbetrieb 
    ''' </summary>
    ''' <param name="Himmelsrichtung"></param>
    ''' <param name="D_Rb"></param>
    ''' <param name="E_m"></param>
    ''' <param name="teta_eff_SNA"></param>
    ''' <returns></returns>
    Function Funktion_C_TL_Vers_SNA(ByVal Himmelsrichtung As Single, ByVal D_Rb As Single, ByVal E_m As Single, ByVal teta_eff_SNA As Single) As Single
        'Bestimmung der Variable in der Tabelle 5.3
        Dim A, C As Single
        ' A and C are the two weights of the formula at the end, interpolated over E_m; below 300
        ' they are fixed at 0.89 and 0.1.
        If E_m < 300 Then
            A = 0.89
            C = 0.1
        End If
        Dim X, Y, zwischen1, zwischen2, zwischen3 As Single
        ' From 300 to 500, A falls from 0.89 to 0.58 and C rises from 0.1 to 0.4.
        If E_m >= 300 And E_m <= 500 Then
            'Ausgabe 0,89
            X = 0.89
            'Ausgabe 0,58
            Y = 0.58
            'Ausgabe 0,10
            zwischen1 = 0.1
            'Ausgabe 0,40
            zwischen2 = 0.4
            'Ausgabe 200
            zwischen3 = 200
            'Interpolation A und C's
            A = X - ((X - Y) / zwischen3 * (E_m - 300))
            ' E.g. E_m 400: A = 0.89 − (0.31 / 200 × 100) = 0.735, C = 0.1 + 0.15 = 0.25.
            C = zwischen1 - ((zwischen1 - zwischen2) / zwischen3 * (E_m - 300))
            If A < 0 Then A = A * -1
            If C < 0 Then C = C * -1
        End If
        ' From 500 to 750, A falls to 0.26 and C rises to 0.7; at exactly 500 both bands give 0.58
        ' and 0.4.
        If E_m >= 500 And E_m <= 750 Then
            'Ausgabe 0,58
            X = 0.58
            'Ausgabe 0,26
            Y = 0.26
            'Ausgabe 0,4
            zwischen1 = 0.4
            'Ausgabe 0,7
            zwischen2 = 0.7
            'Ausgabe 250
            zwischen3 = 250
            'Interpolation A und C's
            A = X - ((X - Y) / zwischen3 * (E_m - 500))
            C = zwischen1 - ((zwischen1 - zwischen2) / zwischen3 * (E_m - 500))
            If A < 0 Then A = A * -1
            If C < 0 Then C = C * -1

        End If
        ' Above 750 the end values 0.26 and 0.7 are kept.
        If E_m > 750 Then
            A = 0.26
            C = 0.7
        End If
        'Bestimmung von B
        Dim B As Single
        ' The orientation code sets B to 0.75, 0.85 or 1; an unlisted code leaves B at 0, which
        ' makes both terms below 0.
        Select Case Himmelsrichtung
            Case -7, -3, -1
                B = 0.75
            Case -6, -4
                B = 0.85
            Case -5, -2, 0
                B = 1
        End Select
        ' Each term 2 / (1 + e^(−k·x)) − 1 rises from 0 at x = 0 towards 1, with x = D_Rb ×
        ' teta_eff_SNA × B, so the factor tends to A + C. E.g. x = 1 with A 0.735 and C 0.25:
        ' 0.735 × 0.635 + 0.25 × 0.245 ≈ 0.528.
        Funktion_C_TL_Vers_SNA = A * (2 / (1 + (Math.Exp(-1.5 * D_Rb * teta_eff_SNA * B))) - 1) + C * (2 / (1 + (Math.Exp(-0.5 * D_Rb * teta_eff_SNA * B))) - 1)

    End Function
    ''' <summary>
    ''' Berechnung des Tageslichtversorgungsfaktors für den Normalbetrieb und den Überhitzungsschutzbetrieb
    ''' </summary>
    ''' <param name="Klassifizierung"></param>
    ''' <param name="E_m"></param>
    ''' <param name="teta_eff_SNA"></param>
    ''' <returns></returns>
    Function Tabelle_9_Sued(ByVal Klassifizierung As Single, ByVal E_m As Single, ByVal teta_eff_SNA As Single) As Single
        'Minderung A_Minus2, Minus1, Plus1 und Plus2
        Dim Minus2Wert, Minus1Wert, PlusWert1, PlusWert2 As Single
        'Minderung C_Minus2, Minus1, Plus1 und Plus2
        Dim Minus2WertMinderung, Minus1WertMinderung, PlusWert1Minderung, PlusWert2Minderung As Single
        'Zwischenspeicher 1 & 2 für E_m Wert
        Dim E_m_zwi1, E_m_zwi3 As Single
        'Winkel Minus2, Minus1, Plus1 und Plus2 aus Tabelle 9
        Dim Winkel_Minus2, Winkel_Minus1, Winkel_Plus1, Winkel_Plus2 As Single
        'Minderng für Winkel Minus2, Minus1, Plus1 und Plus2 aus Tabelle 9
        Dim Winkel_Minus2_Minder, Winkel_Minus1_Minder, Winkel_Plus1_Minder, Winkel_Plus2_Minder As Single
        ' Returns a tabulated daylight factor for a window class, E_m and teta_eff_SNA by two-step
        ' linear interpolation. Per class and E_m band, eight values at the band start (Minus2Wert
        ' to PlusWert2Minderung) and eight at the band end (the Winkel_ fields) are set, with
        ' E_m_zwi1 the band start and E_m_zwi3 its width. teta_eff_SNA is then scaled by 100 and
        ' binned into steps of 10 from 10 to 80.
        Select Case Klassifizierung
            Case 0
                Minus2Wert = Winkel_Minus2 = 0
                Minus1Wert = Winkel_Minus1 = 0
                PlusWert1 = Winkel_Plus1 = 0
                PlusWert2 = Winkel_Plus2 = 0
                Minus2WertMinderung = Winkel_Minus2_Minder = 0
                Minus1WertMinderung = Winkel_Minus1_Minder = 0
                PlusWert1Minderung = Winkel_Plus1_Minder = 0
                PlusWert2Minderung = Winkel_Plus2_Minder = 0
                'Ausgabe 0
                E_m = 0
                'Ausgabe 0
                E_m_zwi1 = 0
                'Ausgabe 0
                E_m_zwi3 = 0
            ' Class 1 row, with bands 300–500 and 500–750 sharing their values at 500.
            Case 1
                'E_m è 300
                If E_m < 300 Then
                    Minus2Wert = Winkel_Minus2 = 0.2
                    Minus1Wert = Winkel_Minus1 = 0.39
                    PlusWert1 = Winkel_Plus1 = 0.55
                    PlusWert2 = Winkel_Plus2 = 0.67
                    Minus2WertMinderung = Winkel_Minus2_Minder = 0.76
                    Minus1WertMinderung = Winkel_Minus1_Minder = 0.82
                    PlusWert1Minderung = Winkel_Plus1_Minder = 0.87
                    PlusWert2Minderung = Winkel_Plus2_Minder = 0.9
                    ' Raising E_m to 300 makes the 300–500 test below true, so that band supplies
                    ' the values for inputs under 300.
                    E_m = 300
                    E_m_zwi1 = 300
                    E_m_zwi3 = 0
                End If
                '300 è E_m è 500
                If E_m >= 300 And E_m <= 500 Then
                    'Ausgabe 0,2
                    Minus2Wert = 0.2
                    'Ausgabe 0,39
                    Minus1Wert = 0.39
                    'Ausgabe 0,55
                    PlusWert1 = 0.55
                    'Ausgabe 0,67
                    PlusWert2 = 0.67
                    'Ausgabe 0,76
                    Minus2WertMinderung = 0.76
                    'Ausgabe 0,82
                    Minus1WertMinderung = 0.82
                    'Ausgabe 0,87
                    PlusWert1Minderung = 0.87
                    'Ausgabe 0,9
                    PlusWert2Minderung = 0.9
                    'Ausgabe 0,16
                    Winkel_Minus2 = 0.16
                    'Ausgabe 0.3
                    Winkel_Minus1 = 0.3
                    'Ausgabe 0.43
                    Winkel_Plus1 = 0.43
                    'Ausgabe 0.53
                    Winkel_Plus2 = 0.53
                    'Ausgabe 0,61
                    Winkel_Minus2_Minder = 0.61
                    'Ausgabe 0,68
                    Winkel_Minus1_Minder = 0.68
                    'Ausgabe 0,72
                    Winkel_Plus1_Minder = 0.72
                    'Ausgabe 0,76
                    Winkel_Plus2_Minder = 0.76
                    'Ausgabe 300
                    E_m_zwi1 = 300
                    'Ausgabe 200
                    E_m_zwi3 = 200
                End If
                '500 è E_m è 750
                If E_m >= 500 And E_m <= 750 Then
                    'Ausgabe 0.16
                    Minus2Wert = 0.16
                    'Ausgabe 0.3
                    Minus1Wert = 0.3
                    'Ausgabe 0.43
                    PlusWert1 = 0.43
                    'Ausgabe 0.53
                    PlusWert2 = 0.53
                    'Ausgabe 0.61
                    Minus2WertMinderung = 0.61
                    'Ausgabe 0.68
                    Minus1WertMinderung = 0.68
                    'Ausgabe 0.72
                    PlusWert1Minderung = 0.72
                    'Ausgabe 0.76
                    PlusWert2Minderung = 0.76
                    'Ausgabe 0.11
                    Winkel_Minus2 = 0.11
                    'Ausgabe 0.21
                    Winkel_Minus1 = 0.21
                    'Ausgabe 0.31
                    Winkel_Plus1 = 0.31
                    'Ausgabe 0.39
                    Winkel_Plus2 = 0.39
                    'Ausgabe 0.46
                    Winkel_Minus2_Minder = 0.46
                    'Ausgabe 0.52
                    Winkel_Minus1_Minder = 0.52
                    'Ausgabe 0.58
                    Winkel_Plus1_Minder = 0.58
                    'Ausgabe 0.62
                    Winkel_Plus2_Minder = 0.62
                    'Ausgabe 500
                    E_m_zwi1 = 500
                    'Ausgabe 250
                    E_m_zwi3 = 250
                End If
                'E_m > 750
                If E_m > 750 Then
                    Minus2Wert = Winkel_Minus2 = 0.11
                    Minus1Wert = Winkel_Minus1 = 0.21
                    PlusWert1 = Winkel_Plus1 = 0.31
                    PlusWert2 = Winkel_Plus2 = 0.39
                    Minus2WertMinderung = Winkel_Minus2_Minder = 0.46
                    Minus1WertMinderung = Winkel_Minus1_Minder = 0.52
                    PlusWert1Minderung = Winkel_Plus1_Minder = 0.58
                    PlusWert2Minderung = Winkel_Plus2_Minder = 0.62
                    E_m = 750
                    E_m_zwi1 = 750
                    E_m_zwi3 = 0
                End If
            ' Class 2 row; column by column its values lie above class 1 and below class 3.
            Case 2
                'E_m è 300
                If E_m < 300 Then
                    Minus2Wert = Winkel_Minus2 = 0.33
                    Minus1Wert = Winkel_Minus1 = 0.59
                    PlusWert1 = Winkel_Plus1 = 0.76
                    PlusWert2 = Winkel_Plus2 = 0.85
                    Minus2WertMinderung = Winkel_Minus2_Minder = 0.9
                    Minus1WertMinderung = Winkel_Minus1_Minder = 0.93
                    PlusWert1Minderung = Winkel_Plus1_Minder = 0.95
                    PlusWert2Minderung = Winkel_Plus2_Minder = 0.96
                    ' Same lift of E_m to 300 as in class 1.
                    E_m = 300
                    E_m_zwi1 = 300
                    E_m_zwi3 = 0
                End If
                '300 è E_m è 500
                If E_m >= 300 And E_m <= 500 Then
                    'Ausgabe 0,33
                    Minus2Wert = 0.33
                    'Ausgabe 0,59
                    Minus1Wert = 0.59
                    'Ausgabe 0,76
                    PlusWert1 = 0.76
                    'Ausgabe 0,85
                    PlusWert2 = 0.85
                    'Ausgabe 0,9
                    Minus2WertMinderung = 0.9
                    'Ausgabe 0,93
                    Minus1WertMinderung = 0.93
                    'Ausgabe 0,95
                    PlusWert1Minderung = 0.95
                    'Ausgabe 0,96
                    PlusWert2Minderung = 0.96
                    'Ausgabe 0,26
                    Winkel_Minus2 = 0.26
                    'Ausgabe 0.47
                    Winkel_Minus1 = 0.47
                    'Ausgabe 0.61
                    Winkel_Plus1 = 0.61
                    'Ausgabe 0.71
                    Winkel_Plus2 = 0.71
                    'Ausgabe 0,78
                    Winkel_Minus2_Minder = 0.78
                    'Ausgabe 0,82
                    Winkel_Minus1_Minder = 0.82
                    'Ausgabe 0,86
                    Winkel_Plus1_Minder = 0.86
                    'Ausgabe 0,88
                    Winkel_Plus2_Minder = 0.88
                    'Ausgabe 300
                    E_m_zwi1 = 300
                    'Ausgabe 200
                    E_m_zwi3 = 200
                End If
                '500 è E_m è 750
                If E_m >= 500 And E_m <= 750 Then
                    'Ausgabe 0.26
                    Minus2Wert = 0.26
                    'Ausgabe 0.47
                    Minus1Wert = 0.47
                    'Ausgabe 0.61
                    PlusWert1 = 0.61
                    'Ausgabe 0.71
                    PlusWert2 = 0.71
                    'Ausgabe 0.78
                    Minus2WertMinderung = 0.78
                    'Ausgabe 0.82
                    Minus1WertMinderung = 0.82
                    'Ausgabe 0.86
                    PlusWert1Minderung = 0.86
                    'Ausgabe 0.88
                    PlusWert2Minderung = 0.88
                    'Ausgabe 0.18
                    Winkel_Minus2 = 0.18
                    'Ausgabe 0.34
                    Winkel_Minus1 = 0.34
                    'Ausgabe 0.46
                    Winkel_Plus1 = 0.46
                    'Ausgabe 0.56
                    Winkel_Plus2 = 0.56
                    'Ausgabe 0.64
                    Winkel_Minus2_Minder = 0.64
                    'Ausgabe 0.7
                    Winkel_Minus1_Minder = 0.7
                    'Ausgabe 0.75
                    Winkel_Plus1_Minder = 0.75
                    'Ausgabe 0.79
                    Winkel_Plus2_Minder = 0.79
                    'Ausgabe 500
                    E_m_zwi1 = 500
                    'Ausgabe 250
                    E_m_zwi3 = 250
                End If
                'E_m > 750
                If E_m > 750 Then
                    Minus2Wert = Winkel_Minus2 = 0.18
                    Minus1Wert = Winkel_Minus1 = 0.34
                    PlusWert1 = Winkel_Plus1 = 0.46
                    PlusWert2 = Winkel_Plus2 = 0.56
                    Minus2WertMinderung = Winkel_Minus2_Minder = 0.64
                    Minus1WertMinderung = Winkel_Minus1_Minder = 0.7
                    PlusWert1Minderung = Winkel_Plus1_Minder = 0.75
                    PlusWert2Minderung = Winkel_Plus2_Minder = 0.79
                    E_m = 750
                    E_m_zwi1 = 750
                    E_m_zwi3 = 0
                End If
            ' Class 3 row, the highest values in this table.
            Case 3
                'E_m è 300
                If E_m < 300 Then
                    Minus2Wert = Winkel_Minus2 = 0.5
                    Minus1Wert = Winkel_Minus1 = 0.78
                    PlusWert1 = Winkel_Plus1 = 0.9
                    PlusWert2 = Winkel_Plus2 = 0.94
                    Minus2WertMinderung = Winkel_Minus2_Minder = 0.96
                    Minus1WertMinderung = Winkel_Minus1_Minder = 0.97
                    PlusWert1Minderung = Winkel_Plus1_Minder = 0.98
                    PlusWert2Minderung = Winkel_Plus2_Minder = 0.98
                    ' Same lift of E_m to 300 as in the other classes.
                    E_m = 300
                    E_m_zwi1 = 300
                    E_m_zwi3 = 0
                End If
                '300è E_m è 500
                If E_m >= 300 And E_m <= 500 Then
                    'Ausgabe 0,5
                    Minus2Wert = 0.5
                    'Ausgabe 0,78
                    Minus1Wert = 0.78
                    'Ausgabe 0,9
                    PlusWert1 = 0.9
                    'Ausgabe 0,94
                    PlusWert2 = 0.94
                    'Ausgabe 0,96
                    Minus2WertMinderung = 0.96
                    'Ausgabe 0,97
                    Minus1WertMinderung = 0.97
                    'Ausgabe 0,98
                    PlusWert1Minderung = 0.98
                    'Ausgabe 0,98
                    PlusWert2Minderung = 0.98
                    'Ausgabe 0,39
                    Winkel_Minus2 = 0.39
                    'Ausgabe 0,64
                    Winkel_Minus1 = 0.64
                    'Ausgabe 0,76
                    Winkel_Plus1 = 0.76
                    'Ausgabe 0,84
                    Winkel_Plus2 = 0.84
                    'Ausgabe 0,88
                    Winkel_Minus2_Minder = 0.88
                    'Ausgabe 0,91
                    Winkel_Minus1_Minder = 0.91
                    'Ausgabe 0,93
                    Winkel_Plus1_Minder = 0.93
                    'Ausgabe 0,95
                    Winkel_Plus2_Minder = 0.95
                    'Ausgabe 300
                    E_m_zwi1 = 300
                    'Ausgabe 200
                    E_m_zwi3 = 200
                End If
                '500 è E_m è 750
                If E_m >= 500 And E_m <= 750 Then
                    'Ausgabe 0,39
                    Minus2Wert = 0.39
                    'Ausgabe 0,64
                    Minus1Wert = 0.64
                    'Ausgabe 0,76
                    PlusWert1 = 0.76
                    'Ausgabe 0,84
                    PlusWert2 = 0.84
                    'Ausgabe 0,88
                    Minus2WertMinderung = 0.88
                    'Ausgabe 0,91
                    Minus1WertMinderung = 0.91
                    'Ausgabe 0,93
                    PlusWert1Minderung = 0.93
                    'Ausgabe 0,95
                    PlusWert2Minderung = 0.95
                    'Ausgabe 0,28
                    Winkel_Minus2 = 0.28
                    'Ausgabe 0,48
                    Winkel_Minus1 = 0.48
                    'Ausgabe 0,62
                    Winkel_Plus1 = 0.62
                    'Ausgabe 0,72
                    Winkel_Plus2 = 0.72
                    'Ausgabe 0,79
                    Winkel_Minus2_Minder = 0.79
                    'Ausgabe 0,84
                    Winkel_Minus1_Minder = 0.84
                    'Ausgabe 0,88
                    Winkel_Plus1_Minder = 0.88
                    'Ausgabe 0,91
                    Winkel_Plus2_Minder = 0.91
                    'Ausgabe 500
                    E_m_zwi1 = 500
                    'Ausgabe 250
                    E_m_zwi3 = 250
                End If
                'E_m > 750
                If E_m > 750 Then
                    Minus2Wert = Winkel_Minus2 = 0.28
                    Minus1Wert = Winkel_Minus1 = 0.48
                    PlusWert1 = Winkel_Plus1 = 0.62
                    PlusWert2 = Winkel_Plus2 = 0.72
                    Minus2WertMinderung = Winkel_Minus2_Minder = 0.79
                    Minus1WertMinderung = Winkel_Minus1_Minder = 0.84
                    PlusWert1Minderung = Winkel_Plus1_Minder = 0.88
                    PlusWert2Minderung = Winkel_Plus2_Minder = 0.91
                    E_m = 750
                    E_m_zwi1 = 750
                    E_m_zwi3 = 0
                End If
        End Select

        'Zwischenwerte für die Interpolation
        Dim xa, x, ya, y, m, Epsilon, Epsilon_Ausgabe_1, Epsilon_Ausgabe_2 As Single
        'teta_eff_SNA berechnen
        teta_eff_SNA = teta_eff_SNA * 100
        ' The parameter is passed by value, so scaling it by 100 leaves the caller's value
        ' unchanged. The inclusive To ranges let a boundary such as 20 fall into the lower step,
        ' and a value above 80 matches no case and returns 0.
        Select Case teta_eff_SNA
            ' Below 10 the factor is 0.
            Case Is < 10
                Tabelle_9_Sued = 0
            ' Step 10–20 uses the first two columns, Minus2 and Minus1, at band start and band
            ' end.
            Case 10 To 20 'teta_eff_SNA
                'E_m interpolieren
                xa = Minus2Wert
                x = Winkel_Minus2
                ya = Minus1Wert
                y = Winkel_Minus1
                m = E_m_zwi3
                Epsilon = 10
                ' Each column is first interpolated over E_m, e.g. class 1 with E_m 400: 0.2 −
                ' (0.04 / 200 × 100) = 0.18 and 0.39 − (0.09 / 200 × 100) = 0.345; the two are
                ' then blended linearly over (teta − 10) / 10.
                Epsilon_Ausgabe_1 = xa - ((xa - x) / m * (E_m - E_m_zwi1))
                Epsilon_Ausgabe_2 = ya - ((ya - y) / m * (E_m - E_m_zwi1))
                'Epislon Interpolieren und Berechnen
                Tabelle_9_Sued = Epsilon_Ausgabe_2 - ((Epsilon_Ausgabe_2 - Epsilon_Ausgabe_1) / Epsilon * (teta_eff_SNA - 10))
                ' A negative blend is turned positive.
                If Tabelle_9_Sued < 0 Then
                    Tabelle_9_Sued = Tabelle_9_Sued * -1
                End If
            ' Step 20–30 moves one column on: Minus1 and Plus1.
            Case 20 To 30 'teta_eff_SNA
                'E_m interpolieren
                xa = Minus1Wert
                x = Winkel_Minus1
                ya = PlusWert1
                y = Winkel_Plus1
                m = E_m_zwi3
                Epsilon = 10
                Epsilon_Ausgabe_1 = xa - ((xa - x) / m * (E_m - E_m_zwi1))
                Epsilon_Ausgabe_2 = ya - ((ya - y) / m * (E_m - E_m_zwi1))
                'Epislon Interpolieren und Berechnen
                Tabelle_9_Sued = Epsilon_Ausgabe_2 - ((Epsilon_Ausgabe_2 - Epsilon_Ausgabe_1) / Epsilon * (teta_eff_SNA - 20))
                If Tabelle_9_Sued < 0 Then
                    Tabelle_9_Sued = Tabelle_9_Sued * -1
                End If
            ' Step 30–40: Plus1 and Plus2 of the first column group.
            Case 30 To 40 'teta_eff_SNA
                'E_m interpolieren
                xa = PlusWert1
                x = Winkel_Plus1
                ya = PlusWert2
                y = Winkel_Plus2
                m = E_m_zwi3
                Epsilon = 10
                Epsilon_Ausgabe_1 = xa - ((xa - x) / m * (E_m - E_m_zwi1))
                Epsilon_Ausgabe_2 = ya - ((ya - y) / m * (E_m - E_m_zwi1))
                'Epislon Interpolieren und Berechnen
                Tabelle_9_Sued = Epsilon_Ausgabe_2 - ((Epsilon_Ausgabe_2 - Epsilon_Ausgabe_1) / Epsilon * (teta_eff_SNA - 30))
                If Tabelle_9_Sued < 0 Then
                    Tabelle_9_Sued = Tabelle_9_Sued * -1
                End If
            ' Step 40–50 bridges the two column groups: Plus2 and Minus2WertMinderung.
            Case 40 To 50 'teta_eff_SNA
                'E_m interpolieren
                xa = PlusWert2
                x = Winkel_Plus2
                ya = Minus2WertMinderung
                y = Winkel_Minus2_Minder
                m = E_m_zwi3
                Epsilon = 10
                Epsilon_Ausgabe_1 = xa - ((xa - x) / m * (E_m - E_m_zwi1))
                Epsilon_Ausgabe_2 = ya - ((ya - y) / m * (E_m - E_m_zwi1))
                'Epislon Interpolieren und Berechnen
                Tabelle_9_Sued = Epsilon_Ausgabe_2 - ((Epsilon_Ausgabe_2 - Epsilon_Ausgabe_1) / Epsilon * (teta_eff_SNA - 40))
                If Tabelle_9_Sued < 0 Then
                    Tabelle_9_Sued = Tabelle_9_Sued * -1
                End If
            ' Step 50–60: Minus2 and Minus1 of the second group.
            Case 50 To 60 'teta_eff_SNA
                'E_m interpolieren
                xa = Minus2WertMinderung
                x = Winkel_Minus2_Minder
                ya = Minus1WertMinderung
                y = Winkel_Minus1_Minder
                m = E_m_zwi3
                Epsilon = 10
                Epsilon_Ausgabe_1 = xa - ((xa - x) / m * (E_m - E_m_zwi1))
                Epsilon_Ausgabe_2 = ya - ((ya - y) / m * (E_m - E_m_zwi1))
                'Epislon Interpolieren und Berechnen
                Tabelle_9_Sued = Epsilon_Ausgabe_2 - ((Epsilon_Ausgabe_2 - Epsilon_Ausgabe_1) / Epsilon * (teta_eff_SNA - 50))
                If Tabelle_9_Sued < 0 Then
                    Tabelle_9_Sued = Tabelle_9_Sued * -1
                End If
            ' Step 60–70: Minus1 and Plus1 of the second group.
            Case 60 To 70 'teta_eff_SNA
                'E_m interpolieren
                xa = Minus1WertMinderung
                x = Winkel_Minus1_Minder
                ya = PlusWert1Minderung
                y = Winkel_Plus1_Minder
                m = E_m_zwi3
                Epsilon = 10
                Epsilon_Ausgabe_1 = xa - ((xa - x) / m * (E_m - E_m_zwi1))
                Epsilon_Ausgabe_2 = ya - ((ya - y) / m * (E_m - E_m_zwi1))
                'Epislon Interpolieren und Berechnen
                Tabelle_9_Sued = Epsilon_Ausgabe_2 - ((Epsilon_Ausgabe_2 - Epsilon_Ausgabe_1) / Epsilon * (teta_eff_SNA - 60))
                If Tabelle_9_Sued < 0 Then
                    Tabelle_9_Sued = Tabelle_9_Sued * -1
                End If
            ' Step 70–80: Plus1 and Plus2 of the second group, the last columns.
            Case 70 To 80 'teta_eff_SNA
                'E_m interpolieren
                xa = PlusWert1Minderung
                x = Winkel_Plus1_Minder
                ya = PlusWert2Minderung
                y = Winkel_Plus2_Minder
                m = E_m_zwi3
                Epsilon = 10
                Epsilon_Ausgabe_1 = xa - ((xa - x) / m * (E_m - E_m_zwi1))
                Epsilon_Ausgabe_2 = ya - ((ya - y) / m * (E_m - E_m_zwi1))
                'Epislon Interpolieren und Berechnen
                Tabelle_9_Sued = Epsilon_Ausgabe_2 - ((Epsilon_Ausgabe_2 - Epsilon_Ausgabe_1) / Epsilon * (teta_eff_SNA - 70))
                If Tabelle_9_Sued < 0 Then
                    Tabelle_9_Sued = Tabelle_9_Sued * -1
                End If
        End Select
    End Function
    ''' <summary>
    '''Berechnung des Tageslichtversorgungsfaktor für den Normalbetrieb und den Überhitzungsschutzbetrieb für die Ausrichtung "Ost" oder "West"
    ''' </summary>
    ''' <param name="Klassifizierung">Klassifiziert den Tageslichttransmissiongrad</param>
    ''' <param name="E_m">mittlere arbeitsplatzebeleuchtungsniveau</param>
    ''' <param name="teta_eff_SNA">Sonnen-Nacht-Schutz</param>
    ''' <returns></returns>
    Function Tabelle_9_OstWest(ByVal Klassifizierung As Single, ByVal E_m As Single, ByVal teta_eff_SNA As Single) As Single
        'Minderung A_Minus2, Minus1, Plus1 und Plus2
        Dim Minus2Wert, Minus1Wert, PlusWert1, PlusWert2 As Single
        'Minderung C_Minus2, Minus1, Plus1 und Plus2
        Dim Minus2WertMinderung, Minus1WertMinderung, PlusWert1Minderung, PlusWert2Minderung As Single
        'Zwischenspeicher 1 & 2 für E_m Wert
        Dim E_m_zwi1, E_m_zwi3 As Single
        'Winkel Minus2, Minus1, Plus1 und Plus2 aus Tabelle 9
        Dim Winkel_Minus2, Winkel_Minus1, Winkel_Plus1, Winkel_Plus2 As Single
        'Minderng für Winkel Minus2, Minus1, Plus1 und Plus2 aus Tabelle 9
        Dim Winkel_Minus2_Minder, Winkel_Minus1_Minder, Winkel_Plus1_Minder, Winkel_Plus2_Minder As Single
        ' Same two-step interpolation as Tabelle_9_Sued with its own table; e.g. class 1 up to E_m
        ' 300 starts at 0.17 where the south table has 0.2.
        Select Case Klassifizierung
            Case 0
                Minus2Wert = Winkel_Minus2 = 0
                Minus1Wert = Winkel_Minus1 = 0
                PlusWert1 = Winkel_Plus1 = 0
                PlusWert2 = Winkel_Plus2 = 0
                Minus2WertMinderung = Winkel_Minus2_Minder = 0
                Minus1WertMinderung = Winkel_Minus1_Minder = 0
                PlusWert1Minderung = Winkel_Plus1_Minder = 0
                PlusWert2Minderung = Winkel_Plus2_Minder = 0
                'Ausgabe 0
                E_m = 0
                'Ausgabe 0
                E_m_zwi1 = 0
                'Ausgabe 0
                E_m_zwi3 = 0
            ' Class 1 row, with bands 300–500 and 500–750 sharing their values at 500.
            Case 1
                'E_m è 300
                If E_m < 300 Then
                    Minus2Wert = Winkel_Minus2 = 0.17
                    Minus1Wert = Winkel_Minus1 = 0.34
                    PlusWert1 = Winkel_Plus1 = 0.48
                    PlusWert2 = Winkel_Plus2 = 0.6
                    Minus2WertMinderung = Winkel_Minus2_Minder = 0.69
                    Minus1WertMinderung = Winkel_Minus1_Minder = 0.76
                    PlusWert1Minderung = Winkel_Plus1_Minder = 0.82
                    PlusWert2Minderung = Winkel_Plus2_Minder = 0.86
                    ' Raising E_m to 300 makes the 300–500 test below true, so that band supplies
                    ' the values for inputs under 300.
                    E_m = 300
                    E_m_zwi1 = 300
                    E_m_zwi3 = 0
                End If
                '300 è E_m è 500
                If E_m >= 300 And E_m <= 500 Then
                    'Ausgabe 0,17
                    Minus2Wert = 0.17
                    'Ausgabe 0,34
                    Minus1Wert = 0.34
                    'Ausgabe 0,48
                    PlusWert1 = 0.48
                    'Ausgabe 0,6
                    PlusWert2 = 0.6
                    'Ausgabe 0,69
                    Minus2WertMinderung = 0.69
                    'Ausgabe 0,76
                    Minus1WertMinderung = 0.76
                    'Ausgabe 0,82
                    PlusWert1Minderung = 0.82
                    'Ausgabe 0,86
                    PlusWert2Minderung = 0.86
                    'Ausgabe 0,14
                    Winkel_Minus2 = 0.14
                    'Ausgabe 0.26
                    Winkel_Minus1 = 0.26
                    'Ausgabe 0.38
                    Winkel_Plus1 = 0.38
                    'Ausgabe 0.47
                    Winkel_Plus2 = 0.47
                    'Ausgabe 0,55
                    Winkel_Minus2_Minder = 0.55
                    'Ausgabe 0,62
                    Winkel_Minus1_Minder = 0.62
                    'Ausgabe 0,67
                    Winkel_Plus1_Minder = 0.67
                    'Ausgabe 0,72
                    Winkel_Plus2_Minder = 0.72
                    'Ausgabe 300
                    E_m_zwi1 = 300
                    'Ausgabe 200
                    E_m_zwi3 = 200
                End If
                '500 è E_m è 750
                If E_m >= 500 And E_m <= 750 Then
                    'Ausgabe 0.14
                    Minus2Wert = 0.14
                    'Ausgabe 0.26
                    Minus1Wert = 0.26
                    'Ausgabe 0.38
                    PlusWert1 = 0.38
                    'Ausgabe 0.47
                    PlusWert2 = 0.47
                    'Ausgabe 0.55
                    Minus2WertMinderung = 0.55
                    'Ausgabe 0.62
                    Minus1WertMinderung = 0.62
                    'Ausgabe 0.67
                    PlusWert1Minderung = 0.67
                    'Ausgabe 0.72
                    PlusWert2Minderung = 0.72
                    'Ausgabe 0.09
                    Winkel_Minus2 = 0.09
                    'Ausgabe 0.18
                    Winkel_Minus1 = 0.18
                    'Ausgabe 0.27
                    Winkel_Plus1 = 0.27
                    'Ausgabe 0.34
                    Winkel_Plus2 = 0.34
                    'Ausgabe 0.41
                    Winkel_Minus2_Minder = 0.41
                    'Ausgabe 0.47
                    Winkel_Minus1_Minder = 0.47
                    'Ausgabe 0.52
                    Winkel_Plus1_Minder = 0.52
                    'Ausgabe 0.57
                    Winkel_Plus2_Minder = 0.57
                    'Ausgabe 500
                    E_m_zwi1 = 500
                    'Ausgabe 250
                    E_m_zwi3 = 250
                End If
                'E_m > 750
                If E_m > 750 Then
                    Minus2Wert = Winkel_Minus2 = 0.09
                    Minus1Wert = Winkel_Minus1 = 0.18
                    PlusWert1 = Winkel_Plus1 = 0.27
                    PlusWert2 = Winkel_Plus2 = 0.34
                    Minus2WertMinderung = Winkel_Minus2_Minder = 0.41
                    Minus1WertMinderung = Winkel_Minus1_Minder = 0.47
                    PlusWert1Minderung = Winkel_Plus1_Minder = 0.52
                    PlusWert2Minderung = Winkel_Plus2_Minder = 0.57
                    E_m = 750
                    E_m_zwi1 = 750
                    E_m_zwi3 = 0
                End If
            ' Class 2 row; column by column its values lie above class 1.
            Case 2
                'E_m è 300
                If E_m < 300 Then
                    Minus2Wert = Winkel_Minus2 = 0.29
                    Minus1Wert = Winkel_Minus1 = 0.52
                    PlusWert1 = Winkel_Plus1 = 0.69
                    PlusWert2 = Winkel_Plus2 = 0.8
                    Minus2WertMinderung = Winkel_Minus2_Minder = 0.87
                    Minus1WertMinderung = Winkel_Minus1_Minder = 0.91
                    PlusWert1Minderung = Winkel_Plus1_Minder = 0.93
                    PlusWert2Minderung = Winkel_Plus2_Minder = 0.95
                    ' Same lift of E_m to 300 as in class 1.
                    E_m = 300
                    E_m_zwi1 = 300
                    E_m_zwi3 = 0
                End If
                '300 è E_m è 500
                If E_m >= 300 And E_m <= 500 Then
                    'Ausgabe 0,29
                    Minus2Wert = 0.29
                    'Ausgabe 0,52
                    Minus1Wert = 0.52
                    'Ausgabe 0,69
                    PlusWert1 = 0.69
                    'Ausgabe 0,8
                    PlusWert2 = 0.8
                    'Ausgabe 0,87
                    Minus2WertMinderung = 0.87
                    'Ausgabe 0,91
                    Minus1WertMinderung = 0.91
                    'Ausgabe 0,93
                    PlusWert1Minderung = 0.93
                    'Ausgabe 0,95
                    PlusWert2Minderung = 0.95
                    'Ausgabe 0,22
                    Winkel_Minus2 = 0.22
                    'Ausgabe 0.41
                    Winkel_Minus1 = 0.41
                    'Ausgabe 0.55
                    Winkel_Plus1 = 0.55
                    'Ausgabe 0.66
                    Winkel_Plus2 = 0.66
                    'Ausgabe 0,73
                    Winkel_Minus2_Minder = 0.73
                    'Ausgabe 0,78
                    Winkel_Minus1_Minder = 0.78
                    'Ausgabe 0,82
                    Winkel_Plus1_Minder = 0.82
                    'Ausgabe 0,85
                    Winkel_Plus2_Minder = 0.85
                    'Ausgabe 300
                    E_m_zwi1 = 300
                    'Ausgabe 200
                    E_m_zwi3 = 200
                End If
                '500 è E_m è 750
                If E_m >= 500 And E_m <= 750 Then
                    'Ausgabe 0.22
                    Minus2Wert = 0.22
                    'Ausgabe 0.41
                    Minus1Wert = 0.41
                    'Ausgabe 0.55
                    PlusWert1 = 0.55
                    'Ausgabe 0.66
                    PlusWert2 = 0.66
                    'Ausgabe 0.73
                    Minus2WertMinderung = 0.73
                    'Ausgabe 0.78
                    Minus1WertMinderung = 0.78
                    'Ausgabe 0.82
                    PlusWert1Minderung = 0.82
                    'Ausgabe 0.85
                    PlusWert2Minderung = 0.85
                    'Ausgabe 0.15
                    Winkel_Minus2 = 0.15
                    'Ausgabe 0.29
                    Winkel_Minus1 = 0.29
                    'Ausgabe 0.41
                    Winkel_Plus1 = 0.41
                    'Ausgabe 0.5
                    Winkel_Plus2 = 0.5
                    'Ausgabe 0.58
                    Winkel_Minus2_Minder = 0.58
                    'Ausgabe 0.64
                    Winkel_Minus1_Minder = 0.64
                    'Ausgabe 0.7
                    Winkel_Plus1_Minder = 0.7
                    'Ausgabe 0.74
                    Winkel_Plus2_Minder = 0.74
                    'Ausgabe 500
                    E_m_zwi1 = 500
                    'Ausgabe 250
                    E_m_zwi3 = 250
                End If
                'E_m > 750
                If E_m > 750 Then
                    Minus2Wert = Winkel_Minus2 = 0.15
                    Minus1Wert = Winkel_Minus1 = 0.29
                    PlusWert1 = Winkel_Plus1 = 0.41
                    PlusWert2 = Winkel_Plus2 = 0.5
                    Minus2WertMinderung = Winkel_Minus2_Minder = 0.58
                    Minus1WertMinderung = Winkel_Minus1_Minder = 0.64
                    PlusWert1Minderung = Winkel_Plus1_Minder = 0.7
                    PlusWert2Minderung = Winkel_Plus2_Minder = 0.74
                    E_m = 750
                    E_m_zwi1 = 750
                    E_m_zwi3 = 0
                End If
            ' Class 3 row, the highest values in this table.
            Case 3
                'E_m è 300
                If E_m < 300 Then
                    Minus2Wert = Winkel_Minus2 = 0.44
                    Minus1Wert = Winkel_Minus1 = 0.72
                    PlusWert1 = Winkel_Plus1 = 0.86
                    PlusWert2 = Winkel_Plus2 = 0.92
                    Minus2WertMinderung = Winkel_Minus2_Minder = 0.95
                    Minus1WertMinderung = Winkel_Minus1_Minder = 0.96
                    PlusWert1Minderung = Winkel_Plus1_Minder = 0.97
                    PlusWert2Minderung = Winkel_Plus2_Minder = 0.98
                    ' Same lift of E_m to 300 as in the other classes.
                    E_m = 300
                    E_m_zwi1 = 300
                    E_m_zwi3 = 0
                End If
                '300 è E_m è 500
                If E_m >= 300 And E_m <= 500 Then
                    'Ausgabe 0,44
                    Minus2Wert = 0.44
                    'Ausgabe 0,72
                    Minus1Wert = 0.72
                    'Ausgabe 0,86
                    PlusWert1 = 0.86
                    'Ausgabe 0,92
                    PlusWert2 = 0.92
                    'Ausgabe 0,95
                    Minus2WertMinderung = 0.95
                    'Ausgabe 0,96
                    Minus1WertMinderung = 0.96
                    'Ausgabe 0,97
                    PlusWert1Minderung = 0.97
                    'Ausgabe 0,98
                    PlusWert2Minderung = 0.98
                    'Ausgabe 0,34
                    Winkel_Minus2 = 0.34
                    'Ausgabe 0.58
                    Winkel_Minus1 = 0.58
                    'Ausgabe 0.72
                    Winkel_Plus1 = 0.72
                    'Ausgabe 0.8
                    Winkel_Plus2 = 0.8
                    'Ausgabe 0,85
                    Winkel_Minus2_Minder = 0.85
                    'Ausgabe 0,89
                    Winkel_Minus1_Minder = 0.89
                    'Ausgabe 0,91
                    Winkel_Plus1_Minder = 0.91
                    'Ausgabe 0,93
                    Winkel_Plus2_Minder = 0.93
                    'Ausgabe 300
                    E_m_zwi1 = 300
                    'Ausgabe 200
                    E_m_zwi3 = 200
                End If
                '500 è E_m è 750
                If E_m >= 500 And E_m <= 750 Then
                    'Ausgabe 0,34
                    Minus2Wert = 0.34
                    'Ausgabe 0,58
                    Minus1Wert = 0.58
                    'Ausgabe 0,72
                    PlusWert1 = 0.72
                    'Ausgabe 0,8
                    PlusWert2 = 0.8
                    'Ausgabe 0,85
                    Minus2WertMinderung = 0.85
                    'Ausgabe 0,89
                    Minus1WertMinderung = 0.89
                    'Ausgabe 0,91
                    PlusWert1Minderung = 0.91
                    'Ausgabe 0,93
                    PlusWert2Minderung = 0.93
                    'Ausgabe 0,24
                    Winkel_Minus2 = 0.24
                    'Ausgabe 0,43
                    Winkel_Minus1 = 0.43
                    'Ausgabe 0,57
                    Winkel_Plus1 = 0.57
                    'Ausgabe 0,67
                    Winkel_Plus2 = 0.67
                    'Ausgabe 0,74
                    Winkel_Minus2_Minder = 0.74
                    'Ausgabe 0,8
                    Winkel_Minus1_Minder = 0.8
                    'Ausgabe 0,84
                    Winkel_Plus1_Minder = 0.84
                    'Ausgabe 0,87
                    Winkel_Plus2_Minder = 0.87
                    'Ausgabe 500
                    E_m_zwi1 = 500
                    'Ausgabe 250
                    E_m_zwi3 = 250
                End If
                'E_m > 750
                If E_m > 750 Then
                    Minus2Wert = Winkel_Minus2 = 0.24
                    Minus1Wert = Winkel_Minus1 = 0.43
                    PlusWert1 = Winkel_Plus1 = 0.57
                    PlusWert2 = Winkel_Plus2 = 0.67
                    Minus2WertMinderung = Winkel_Minus2_Minder = 0.74
                    Minus1WertMinderung = Winkel_Minus1_Minder = 0.8
                    PlusWert1Minderung = Winkel_Plus1_Minder = 0.84
                    PlusWert2Minderung = Winkel_Plus2_Minder = 0.87
                    E_m = 750
                    E_m_zwi1 = 750
                    E_m_zwi3 = 0
                End If
        End Select

        'Zwischenwerte für die Interpolation
        Dim xa, x, ya, y, m, Epsilon, Epsilon_Ausgabe_1, Epsilon_Ausgabe_2 As Single
        'teta_eff_SNA berechnen
        teta_eff_SNA = teta_eff_SNA * 100
        ' The scaled angle is binned as in Tabelle_9_Sued: below 10 gives 0, boundaries fall into
        ' the lower step, and values above 80 return 0.
        Select Case teta_eff_SNA
            Case Is < 10
                Tabelle_9_OstWest = 0
            ' Step 10–20 uses the Minus2 and Minus1 columns.
            Case 10 To 20 'teta_eff_SNA
                'E_m interpolieren
                xa = Minus2Wert
                x = Winkel_Minus2
                ya = Minus1Wert
                y = Winkel_Minus1
                m = E_m_zwi3
                Epsilon = 10
                ' E.g. class 1 with E_m 400: 0.17 − (0.03 / 200 × 100) = 0.155 and 0.34 − (0.08 /
                ' 200 × 100) = 0.3, blended over (teta − 10) / 10.
                Epsilon_Ausgabe_1 = xa - ((xa - x) / m * (E_m - E_m_zwi1))
                Epsilon_Ausgabe_2 = ya - ((ya - y) / m * (E_m - E_m_zwi1))
                'Epislon Interpolieren und Berechnen
                Tabelle_9_OstWest = Epsilon_Ausgabe_2 - ((Epsilon_Ausgabe_2 - Epsilon_Ausgabe_1) / Epsilon * (teta_eff_SNA - 10))
                If Tabelle_9_OstWest < 0 Then
                    Tabelle_9_OstWest = Tabelle_9_OstWest * -1
                End If
            ' Step 20–30: Minus1 and Plus1.
            Case 20 To 30 'teta_eff_SNA
                'E_m interpolieren
                xa = Minus1Wert
                x = Winkel_Minus1
                ya = PlusWert1
                y = Winkel_Plus1
                m = E_m_zwi3
                Epsilon = 10
                Epsilon_Ausgabe_1 = xa - ((xa - x) / m * (E_m - E_m_zwi1))
                Epsilon_Ausgabe_2 = ya - ((ya - y) / m * (E_m - E_m_zwi1))
                'Epislon Interpolieren und Berechnen
                Tabelle_9_OstWest = Epsilon_Ausgabe_2 - ((Epsilon_Ausgabe_2 - Epsilon_Ausgabe_1) / Epsilon * (teta_eff_SNA - 20))
                If Tabelle_9_OstWest < 0 Then
                    Tabelle_9_OstWest = Tabelle_9_OstWest * -1
                End If
            ' Step 30–40: Plus1 and Plus2.
            Case 30 To 40 'teta_eff_SNA
                'E_m interpolieren
                xa = PlusWert1
                x = Winkel_Plus1
                ya = PlusWert2
                y = Winkel_Plus2
                m = E_m_zwi3
                Epsilon = 10
                Epsilon_Ausgabe_1 = xa - ((xa - x) / m * (E_m - E_m_zwi1))
                Epsilon_Ausgabe_2 = ya - ((ya - y) / m * (E_m - E_m_zwi1))
                'Epislon Interpolieren und Berechnen
                Tabelle_9_OstWest = Epsilon_Ausgabe_2 - ((Epsilon_Ausgabe_2 - Epsilon_Ausgabe_1) / Epsilon * (teta_eff_SNA - 30))
                If Tabelle_9_OstWest < 0 Then
                    Tabelle_9_OstWest = Tabelle_9_OstWest * -1
                End If
            ' Step 40–50 bridges to the second column group.
            Case 40 To 50 'teta_eff_SNA
                'E_m interpolieren
                xa = PlusWert2
                x = Winkel_Plus2
                ya = Minus2WertMinderung
                y = Winkel_Minus2_Minder
                m = E_m_zwi3
                Epsilon = 10
                Epsilon_Ausgabe_1 = xa - ((xa - x) / m * (E_m - E_m_zwi1))
                Epsilon_Ausgabe_2 = ya - ((ya - y) / m * (E_m - E_m_zwi1))
                'Epislon Interpolieren und Berechnen
                Tabelle_9_OstWest = Epsilon_Ausgabe_2 - ((Epsilon_Ausgabe_2 - Epsilon_Ausgabe_1) / Epsilon * (teta_eff_SNA - 40))
                If Tabelle_9_OstWest < 0 Then
                    Tabelle_9_OstWest = Tabelle_9_OstWest * -1
                End If
            ' Step 50–60: Minus2 and Minus1 of the second group.
            Case 50 To 60 'teta_eff_SNA
                'E_m interpolieren
                xa = Minus2WertMinderung
                x = Winkel_Minus2_Minder
                ya = Minus1WertMinderung
                y = Winkel_Minus1_Minder
                m = E_m_zwi3
                Epsilon = 10
                Epsilon_Ausgabe_1 = xa - ((xa - x) / m * (E_m - E_m_zwi1))
                Epsilon_Ausgabe_2 = ya - ((ya - y) / m * (E_m - E_m_zwi1))
                'Epislon Interpolieren und Berechnen
                Tabelle_9_OstWest = Epsilon_Ausgabe_2 - ((Epsilon_Ausgabe_2 - Epsilon_Ausgabe_1) / Epsilon * (teta_eff_SNA - 50))
                If Tabelle_9_OstWest < 0 Then
                    Tabelle_9_OstWest = Tabelle_9_OstWest * -1
                End If
            ' Step 60–70: Minus1 and Plus1 of the second group.
            Case 60 To 70 'teta_eff_SNA
                'E_m interpolieren
                xa = Minus1WertMinderung
                x = Winkel_Minus1_Minder
                ya = PlusWert1Minderung
                y = Winkel_Plus1_Minder
                m = E_m_zwi3
                Epsilon = 10
                Epsilon_Ausgabe_1 = xa - ((xa - x) / m * (E_m - E_m_zwi1))
                Epsilon_Ausgabe_2 = ya - ((ya - y) / m * (E_m - E_m_zwi1))
                'Epislon Interpolieren und Berechnen
                Tabelle_9_OstWest = Epsilon_Ausgabe_2 - ((Epsilon_Ausgabe_2 - Epsilon_Ausgabe_1) / Epsilon * (teta_eff_SNA - 60))
                If Tabelle_9_OstWest < 0 Then
                    Tabelle_9_OstWest = Tabelle_9_OstWest * -1
                End If
            ' Step 70–80: Plus1 and Plus2 of the second group.
            Case 70 To 80 'teta_eff_SNA
                'E_m interpolieren
                xa = PlusWert1Minderung
                x = Winkel_Plus1_Minder
                ya = PlusWert2Minderung
                y = Winkel_Plus2_Minder
                m = E_m_zwi3
                Epsilon = 10
                Epsilon_Ausgabe_1 = xa - ((xa - x) / m * (E_m - E_m_zwi1))
                Epsilon_Ausgabe_2 = ya - ((ya - y) / m * (E_m - E_m_zwi1))
                'Epislon Interpolieren und Berechnen
                Tabelle_9_OstWest = Epsilon_Ausgabe_2 - ((Epsilon_Ausgabe_2 - Epsilon_Ausgabe_1) / Epsilon * (teta_eff_SNA - 70))
                If Tabelle_9_OstWest < 0 Then
                    Tabelle_9_OstWest = Tabelle_9_OstWest * -1
                End If
        End Select
    End Function
    ''' <summary>
    '''Berechnung des Tageslichtversorgungsfaktor für den Normalbetrieb und den Überhitzungsschutzbetrieb für die Ausrichtung "Nord"
    ''' </summary>
    ''' <param name="Klassifizierung">Klassifiziert den Tageslichttransmissiongrad</param>
    ''' <param name="E_m">mittlere arbeitsplatzebeleuchtungsniveau</param>
    ''' <param name="teta_eff_SNA">Sonnen-Nacht-Schutz</param>
    ''' <returns></returns>
    Function Tabelle_9_Nord(ByVal Klassifizierung As Single, ByVal E_m As Single, ByVal teta_eff_SNA As Single) As Single
        'Minderung A_Minus2, Minus1, Plus1 und Plus2
        Dim Minus2Wert, Minus1Wert, PlusWert1, PlusWert2 As Single
        'Minderung C_Minus2, Minus1, Plus1 und Plus2
        Dim Minus2WertMinderung, Minus1WertMinderung, PlusWert1Minderung, PlusWert2Minderung As Single
        'Zwischenspeicher 1 & 2 für E_m Wert
        Dim E_m_zwi1, E_m_zwi3 As Single
        'Winkel Minus2, Minus1, Plus1 und Plus2 (A-Wert) aus Tabelle 9
        Dim Winkel_Minus2, Winkel_Minus1, Winkel_Plus1, Winkel_Plus2 As Single
        'Minderng für Winkel Minus2, Minus1, Plus1 und Plus2 (B-Wert) aus Tabelle 9
        Dim Winkel_Minus2_Minder, Winkel_Minus1_Minder, Winkel_Plus1_Minder, Winkel_Plus2_Minder As Single

        ' Same scheme again with its own table; e.g. class 1 up to E_m 300 starts at 0.15.
        Select Case Klassifizierung
            Case 0
                Minus2Wert = Winkel_Minus2 = 0
                Minus1Wert = Winkel_Minus1 = 0
                PlusWert1 = Winkel_Plus1 = 0
                PlusWert2 = Winkel_Plus2 = 0
                Minus2WertMinderung = Winkel_Minus2_Minder = 0
                Minus1WertMinderung = Winkel_Minus1_Minder = 0
                PlusWert1Minderung = Winkel_Plus1_Minder = 0
                PlusWert2Minderung = Winkel_Plus2_Minder = 0
                'Ausgabe 0
                E_m = 0
                'Ausgabe 0
                E_m_zwi1 = 0
                'Ausgabe 0
                E_m_zwi3 = 0
            ' Class 1 row, with bands 300–500 and 500–750 sharing their values at 500.
            Case 1
                'E_m è 300
                If E_m < 300 Then
                    Minus2Wert = Winkel_Minus2 = 0.15
                    Minus1Wert = Winkel_Minus1 = 0.3
                    PlusWert1 = Winkel_Plus1 = 0.43
                    PlusWert2 = Winkel_Plus2 = 0.55
                    Minus2WertMinderung = Winkel_Minus2_Minder = 0.64
                    Minus1WertMinderung = Winkel_Minus1_Minder = 0.71
                    PlusWert1Minderung = Winkel_Plus1_Minder = 0.77
                    PlusWert2Minderung = Winkel_Plus2_Minder = 0.82
                    ' Raising E_m to 300 makes the 300–500 test below true, so that band supplies
                    ' the values for inputs under 300.
                    E_m = 300
                    E_m_zwi1 = 300
                    E_m_zwi3 = 0
                End If
                '300 è E_m è 500
                If E_m >= 300 And E_m <= 500 Then
                    'Ausgabe 0,15
                    Minus2Wert = 0.15
                    'Ausgabe 0,3
                    Minus1Wert = 0.3
                    'Ausgabe 0,43
                    PlusWert1 = 0.43
                    'Ausgabe 0,55
                    PlusWert2 = 0.55
                    'Ausgabe 0,64
                    Minus2WertMinderung = 0.64
                    'Ausgabe 0,71
                    Minus1WertMinderung = 0.71
                    'Ausgabe 0,77
                    PlusWert1Minderung = 0.77
                    'Ausgabe 0,82
                    PlusWert2Minderung = 0.82
                    'Ausgabe 0,12
                    Winkel_Minus2 = 0.12
                    'Ausgabe 0.23
                    Winkel_Minus1 = 0.23
                    'Ausgabe 0.34
                    Winkel_Plus1 = 0.34
                    'Ausgabe 0.43
                    Winkel_Plus2 = 0.43
                    'Ausgabe 0,51
                    Winkel_Minus2_Minder = 0.51
                    'Ausgabe 0,57
                    Winkel_Minus1_Minder = 0.57
                    'Ausgabe 0,63
                    Winkel_Plus1_Minder = 0.63
                    'Ausgabe 0,68
                    Winkel_Plus2_Minder = 0.68
                    'Ausgabe 300
                    E_m_zwi1 = 300
                    'Ausgabe 200
                    E_m_zwi3 = 200
                End If
                '500 è E_m è 750
                If E_m >= 500 And E_m <= 750 Then
                    'Ausgabe 0.12
                    Minus2Wert = 0.12
                    'Ausgabe 0.23
                    Minus1Wert = 0.23
                    'Ausgabe 0.34
                    PlusWert1 = 0.34
                    'Ausgabe 0.43
                    PlusWert2 = 0.43
                    'Ausgabe 0.51
                    Minus2WertMinderung = 0.51
                    'Ausgabe 0.57
                    Minus1WertMinderung = 0.57
                    'Ausgabe 0.63
                    PlusWert1Minderung = 0.63
                    'Ausgabe 0.68
                    PlusWert2Minderung = 0.68
                    'Ausgabe 0.08
                    Winkel_Minus2 = 0.08
                    'Ausgabe 0.16
                    Winkel_Minus1 = 0.16
                    'Ausgabe 0.24
                    Winkel_Plus1 = 0.24
                    'Ausgabe 0.31
                    Winkel_Plus2 = 0.31
                    'Ausgabe 0.37
                    Winkel_Minus2_Minder = 0.37
                    'Ausgabe 0.43
                    Winkel_Minus1_Minder = 0.43
                    'Ausgabe 0.48
                    Winkel_Plus1_Minder = 0.48
                    'Ausgabe 0.52
                    Winkel_Plus2_Minder = 0.52
                    'Ausgabe 500
                    E_m_zwi1 = 500
                    'Ausgabe 250
                    E_m_zwi3 = 250
                End If
                'E_m > 750
                If E_m > 750 Then
                    Minus2Wert = Winkel_Minus2 = 0.08
                    Minus1Wert = Winkel_Minus1 = 0.16
                    PlusWert1 = Winkel_Plus1 = 0.24
                    PlusWert2 = Winkel_Plus2 = 0.31
                    Minus2WertMinderung = Winkel_Minus2_Minder = 0.37
                    Minus1WertMinderung = Winkel_Minus1_Minder = 0.43
                    PlusWert1Minderung = Winkel_Plus1_Minder = 0.48
                    PlusWert2Minderung = Winkel_Plus2_Minder = 0.52
                    E_m = 750
                    E_m_zwi1 = 750
                    E_m_zwi3 = 0
                End If
            ' Class 2 row; column by column its values lie above class 1.
            Case 2
                'E_m è 300
                If E_m < 300 Then
                    Minus2Wert = Winkel_Minus2 = 0.25
                    Minus1Wert = Winkel_Minus1 = 0.47
                    PlusWert1 = Winkel_Plus1 = 0.64
                    PlusWert2 = Winkel_Plus2 = 0.76
                    Minus2WertMinderung = Winkel_Minus2_Minder = 0.83
                    Minus1WertMinderung = Winkel_Minus1_Minder = 0.88
                    PlusWert1Minderung = Winkel_Plus1_Minder = 0.91
                    PlusWert2Minderung = Winkel_Plus2_Minder = 0.93
                    ' Same lift of E_m to 300 as in class 1.
                    E_m = 300
                    E_m_zwi1 = 300
                    E_m_zwi3 = 0
                End If
                '300 è E_m è 500
                If E_m >= 300 And E_m <= 500 Then
                    'Ausgabe 0,25
                    Minus2Wert = 0.25
                    'Ausgabe 0,47
                    Minus1Wert = 0.47
                    'Ausgabe 0,64
                    PlusWert1 = 0.64
                    'Ausgabe 0,76
                    PlusWert2 = 0.76
                    'Ausgabe 0,83
                    Minus2WertMinderung = 0.83
                    'Ausgabe 0,88
                    Minus1WertMinderung = 0.88
                    'Ausgabe 0,91
                    PlusWert1Minderung = 0.91
                    'Ausgabe 0,93
                    PlusWert2Minderung = 0.93
                    'Ausgabe 0,2
                    Winkel_Minus2 = 0.2
                    'Ausgabe 0.37
                    Winkel_Minus1 = 0.37
                    'Ausgabe 0.51
                    Winkel_Plus1 = 0.51
                    'Ausgabe 0.61
                    Winkel_Plus2 = 0.61
                    'Ausgabe 0,69
                    Winkel_Minus2_Minder = 0.69
                    'Ausgabe 0,75
                    Winkel_Minus1_Minder = 0.75
                    'Ausgabe 0,79
                    Winkel_Plus1_Minder = 0.79
                    'Ausgabe 0,82
                    Winkel_Plus2_Minder = 0.82
                    'Ausgabe 300
                    E_m_zwi1 = 300
                    'Ausgabe 200
                    E_m_zwi3 = 200
                End If
                '500 è E_m è 750
                If E_m >= 500 And E_m <= 750 Then
                    'Ausgabe 0.2
                    Minus2Wert = 0.2
                    'Ausgabe 0.37
                    Minus1Wert = 0.37
                    'Ausgabe 0.51
                    PlusWert1 = 0.51
                    'Ausgabe 0.61
                    PlusWert2 = 0.61
                    'Ausgabe 0.69
                    Minus2WertMinderung = 0.69
                    'Ausgabe 0.75
                    Minus1WertMinderung = 0.75
                    'Ausgabe 0.79
                    PlusWert1Minderung = 0.79
                    'Ausgabe 0.82
                    PlusWert2Minderung = 0.82
                    'Ausgabe 0.14
                    Winkel_Minus2 = 0.14
                    'Ausgabe 0.26
                    Winkel_Minus1 = 0.26
                    'Ausgabe 0.37
                    Winkel_Plus1 = 0.37
                    'Ausgabe 0.46
                    Winkel_Plus2 = 0.46
                    'Ausgabe 0.54
                    Winkel_Minus2_Minder = 0.54
                    'Ausgabe 0.6
                    Winkel_Minus1_Minder = 0.6
                    'Ausgabe 0.65
                    Winkel_Plus1_Minder = 0.65
                    'Ausgabe 0.7
                    Winkel_Plus2_Minder = 0.7
                    'Ausgabe 500
                    E_m_zwi1 = 500
                    'Ausgabe 250
                    E_m_zwi3 = 250
                End If
                'E_m > 750
                If E_m > 750 Then
                    Minus2Wert = Winkel_Minus2 = 0.14
                    Minus1Wert = Winkel_Minus1 = 0.26
                    PlusWert1 = Winkel_Plus1 = 0.37
                    PlusWert2 = Winkel_Plus2 = 0.46
                    Minus2WertMinderung = Winkel_Minus2_Minder = 0.54
                    Minus1WertMinderung = Winkel_Minus1_Minder = 0.6
                    PlusWert1Minderung = Winkel_Plus1_Minder = 0.65
                    PlusWert2Minderung = Winkel_Plus2_Minder = 0.7
                    E_m = 750
                    E_m_zwi1 = 750
                    E_m_zwi3 = 0
                End If
            ' Class 3 row, the highest values in this table.
            Case 3
                'E_m è 300
                If E_m < 300 Then
                    Minus2Wert = Winkel_Minus2 = 0.39
                    Minus1Wert = Winkel_Minus1 = 0.67
                    PlusWert1 = Winkel_Plus1 = 0.82
                    PlusWert2 = Winkel_Plus2 = 0.9
                    Minus2WertMinderung = Winkel_Minus2_Minder = 0.93
                    Minus1WertMinderung = Winkel_Minus1_Minder = 0.95
                    PlusWert1Minderung = Winkel_Plus1_Minder = 0.96
                    PlusWert2Minderung = Winkel_Plus2_Minder = 0.97
                    ' Same lift of E_m to 300 as in the other classes.
                    E_m = 300
                    E_m_zwi1 = 300
                    E_m_zwi3 = 0
                End If
                '300 è E_m è 500
                If E_m >= 300 And E_m <= 500 Then
                    'Ausgabe 0,39
                    Minus2Wert = 0.39
                    'Ausgabe 0,67
                    Minus1Wert = 0.67
                    'Ausgabe 0,82
                    PlusWert1 = 0.82
                    'Ausgabe 0,9
                    PlusWert2 = 0.9
                    'Ausgabe 0,93
                    Minus2WertMinderung = 0.93
                    'Ausgabe 0,95
                    Minus1WertMinderung = 0.95
                    'Ausgabe 0,96
                    PlusWert1Minderung = 0.96
                    'Ausgabe 0,97
                    PlusWert2Minderung = 0.97
                    'Ausgabe 0,3
                    Winkel_Minus2 = 0.3
                    'Ausgabe 0.53
                    Winkel_Minus1 = 0.53
                    'Ausgabe 0.68
                    Winkel_Plus1 = 0.68
                    'Ausgabe 0.76
                    Winkel_Plus2 = 0.76
                    'Ausgabe 0,82
                    Winkel_Minus2_Minder = 0.82
                    'Ausgabe 0,86
                    Winkel_Minus1_Minder = 0.86
                    'Ausgabe 0,89
                    Winkel_Plus1_Minder = 0.89
                    'Ausgabe 0,91
                    Winkel_Plus2_Minder = 0.91
                    'Ausgabe 300
                    E_m_zwi1 = 300
                    'Ausgabe 200
                    E_m_zwi3 = 200
                End If
                '500 è E_m è 750
                If E_m >= 500 And E_m <= 750 Then
                    'Ausgabe 0,3
                    Minus2Wert = 0.3
                    'Ausgabe 0,53
                    Minus1Wert = 0.53
                    'Ausgabe 0,68
                    PlusWert1 = 0.68
                    'Ausgabe 0,76
                    PlusWert2 = 0.76
                    'Ausgabe 0,82
                    Minus2WertMinderung = 0.82
                    'Ausgabe 0,86
                    Minus1WertMinderung = 0.86
                    'Ausgabe 0,89
                    PlusWert1Minderung = 0.89
                    'Ausgabe 0,91
                    PlusWert2Minderung = 0.91
                    'Ausgabe 0,21
                    Winkel_Minus2 = 0.21
                    'Ausgabe 0,39
                    Winkel_Minus1 = 0.39
                    'Ausgabe 0,52
                    Winkel_Plus1 = 0.52
                    'Ausgabe 0,62
                    Winkel_Plus2 = 0.62
                    'Ausgabe 0,7
                    Winkel_Minus2_Minder = 0.7
                    'Ausgabe 0,76
                    Winkel_Minus1_Minder = 0.76
                    'Ausgabe 0,81
                    Winkel_Plus1_Minder = 0.81
                    'Ausgabe 0,84
                    Winkel_Plus2_Minder = 0.84
                    'Ausgabe 500
                    E_m_zwi1 = 500
                    'Ausgabe 250
                    E_m_zwi3 = 250
                End If
                'E_m > 750
                If E_m > 750 Then
                    Minus2Wert = Winkel_Minus2 = 0.21
                    Minus1Wert = Winkel_Minus1 = 0.39
                    PlusWert1 = Winkel_Plus1 = 0.52
                    PlusWert2 = Winkel_Plus2 = 0.62
                    Minus2WertMinderung = Winkel_Minus2_Minder = 0.7
                    Minus1WertMinderung = Winkel_Minus1_Minder = 0.76
                    PlusWert1Minderung = Winkel_Plus1_Minder = 0.81
                    PlusWert2Minderung = Winkel_Plus2_Minder = 0.84
                    E_m = 750
                    E_m_zwi1 = 750
                    E_m_zwi3 = 0
                End If
        End Select

        'Zwischenwerte für die Interpolation
        Dim xa, x, ya, y, m, Epsilon, Epsilon_Ausgabe_1, Epsilon_Ausgabe_2 As Single
        'teta_eff_SNA berechnen
        teta_eff_SNA = teta_eff_SNA * 100
        ' Binning as in the other two tables: below 10 gives 0, boundaries fall into the lower
        ' step, and values above 80 return 0.
        Select Case teta_eff_SNA
            Case Is < 10
                Tabelle_9_Nord = 0
            Case 10 To 20 'teta_eff_SNA
                'E_m interpolieren
                xa = Minus2Wert
                x = Winkel_Minus2
                ya = Minus1Wert
                y = Winkel_Minus1
                m = E_m_zwi3
                Epsilon = 10
                ' E.g. class 1 with E_m 400: 0.15 − (0.03 / 200 × 100) = 0.135 and 0.3 − (0.07 /
                ' 200 × 100) = 0.265, blended over (teta − 10) / 10.
                Epsilon_Ausgabe_1 = xa - ((xa - x) / m * (E_m - E_m_zwi1))
                Epsilon_Ausgabe_2 = ya - ((ya - y) / m * (E_m - E_m_zwi1))
                'Epislon Interpolieren und Berechnen
                Tabelle_9_Nord = Epsilon_Ausgabe_2 - ((Epsilon_Ausgabe_2 - Epsilon_Ausgabe_1) / Epsilon * (teta_eff_SNA - 10))
                If Tabelle_9_Nord < 0 Then
                    Tabelle_9_Nord = Tabelle_9_Nord * -1
                End If
            ' Step 20–30: Minus1 and Plus1.
            Case 20 To 30 'teta_eff_SNA
                'E_m interpolieren
                xa = Minus1Wert
                x = Winkel_Minus1
                ya = PlusWert1
                y = Winkel_Plus1
                m = E_m_zwi3
                Epsilon = 10
                Epsilon_Ausgabe_1 = xa - ((xa - x) / m * (E_m - E_m_zwi1))
                Epsilon_Ausgabe_2 = ya - ((ya - y) / m * (E_m - E_m_zwi1))
                'Epislon Interpolieren und Berechnen
                Tabelle_9_Nord = Epsilon_Ausgabe_2 - ((Epsilon_Ausgabe_2 - Epsilon_Ausgabe_1) / Epsilon * (teta_eff_SNA - 20))
                If Tabelle_9_Nord < 0 Then
                    Tabelle_9_Nord = Tabelle_9_Nord * -1
                End If
            Case 30 To 40 'teta_eff_SNA
                'E_m interpolieren
                xa = PlusWert1
                x = Winkel_Plus1
                ya = PlusWert2
                y = Winkel_Plus2
                m = E_m_zwi3
                Epsilon = 10
                Epsilon_Ausgabe_1 = xa - ((xa - x) / m * (E_m - E_m_zwi1))
                Epsilon_Ausgabe_2 = ya - ((ya - y) / m * (E_m - E_m_zwi1))
                'Epislon Interpolieren und Berechnen
                Tabelle_9_Nord = Epsilon_Ausgabe_2 - ((Epsilon_Ausgabe_2 - Epsilon_Ausgabe_1) / Epsilon * (teta_eff_SNA - 30))
                If Tabelle_9_Nord < 0 Then
                    Tabelle_9_Nord = Tabelle_9_Nord * -1
                End If
            ' Step 40–50 bridges to the second column group.
            Case 40 To 50 'teta_eff_SNA
                'E_m interpolieren
                xa = PlusWert2
                x = Winkel_Plus2
                ya = Minus2WertMinderung
                y = Winkel_Minus2_Minder
                m = E_m_zwi3
                Epsilon = 10
                Epsilon_Ausgabe_1 = xa - ((xa - x) / m * (E_m - E_m_zwi1))
                Epsilon_Ausgabe_2 = ya - ((ya - y) / m * (E_m - E_m_zwi1))
                'Epislon Interpolieren und Berechnen
                Tabelle_9_Nord = Epsilon_Ausgabe_2 - ((Epsilon_Ausgabe_2 - Epsilon_Ausgabe_1) / Epsilon * (teta_eff_SNA - 40))
                If Tabelle_9_Nord < 0 Then
                    Tabelle_9_Nord = Tabelle_9_Nord * -1
                End If
            Case 50 To 60 'teta_eff_SNA
                'E_m interpolieren
                xa = Minus2WertMinderung
                x = Winkel_Minus2_Minder
                ya = Minus1WertMinderung
                y = Winkel_Minus1_Minder
                m = E_m_zwi3
                Epsilon = 10
                Epsilon_Ausgabe_1 = xa - ((xa - x) / m * (E_m - E_m_zwi1))
                Epsilon_Ausgabe_2 = ya - ((ya - y) / m * (E_m - E_m_zwi1))
                'Epislon Interpolieren und Berechnen
                Tabelle_9_Nord = Epsilon_Ausgabe_2 - ((Epsilon_Ausgabe_2 - Epsilon_Ausgabe_1) / Epsilon * (teta_eff_SNA - 50))
                If Tabelle_9_Nord < 0 Then
                    Tabelle_9_Nord = Tabelle_9_Nord * -1
                End If
            Case 60 To 70 'teta_eff_SNA
                'E_m interpolieren
                xa = Minus1WertMinderung
                x = Winkel_Minus1_Minder
                ya = PlusWert1Minderung
                y = Winkel_Plus1_Minder
                m = E_m_zwi3
                Epsilon = 10
                Epsilon_Ausgabe_1 = xa - ((xa - x) / m * (E_m - E_m_zwi1))
                Epsilon_Ausgabe_2 = ya - ((ya - y) / m * (E_m - E_m_zwi1))
                'Epislon Interpolieren und Berechnen
                Tabelle_9_Nord = Epsilon_Ausgabe_2 - ((Epsilon_Ausgabe_2 - Epsilon_Ausgabe_1) / Epsilon * (teta_eff_SNA - 60))
                If Tabelle_9_Nord < 0 Then
                    Tabelle_9_Nord = Tabelle_9_Nord * -1
                End If
            ' Step 70–80: the last two columns of the second group.
            Case 70 To 80 'teta_eff_SNA
                'E_m interpolieren
                xa = PlusWert1Minderung
                x = Winkel_Plus1_Minder
                ya = PlusWert2Minderung
                y = Winkel_Plus2_Minder
                m = E_m_zwi3
                Epsilon = 10
                Epsilon_Ausgabe_1 = xa - ((xa - x) / m * (E_m - E_m_zwi1))
                Epsilon_Ausgabe_2 = ya - ((ya - y) / m * (E_m - E_m_zwi1))
                'Epislon Interpolieren und Berechnen
                Tabelle_9_Nord = Epsilon_Ausgabe_2 - ((Epsilon_Ausgabe_2 - Epsilon_Ausgabe_1) / Epsilon * (teta_eff_SNA - 70))
                If Tabelle_9_Nord < 0 Then
                    Tabelle_9_Nord = Tabelle_9_Nord * -1
                End If
        End Select
    End Function
    ''' <summary>
    ''' Scales all thirteen fields, Jahr included, by one factor; a series whose Jahr equals its
    ''' month sum keeps that property.
    ''' </summary>
    Function Multiplizieren(ByVal Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Multiplikator As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        Multiplizieren.Januar = Wert_1.Januar * Multiplikator
        Multiplizieren.Februar = Wert_1.Februar * Multiplikator
        Multiplizieren.Maerz = Wert_1.Maerz * Multiplikator
        Multiplizieren.April = Wert_1.April * Multiplikator
        Multiplizieren.Mai = Wert_1.Mai * Multiplikator
        Multiplizieren.Juni = Wert_1.Juni * Multiplikator
        Multiplizieren.Juli = Wert_1.Juli * Multiplikator
        Multiplizieren.August = Wert_1.August * Multiplikator
        Multiplizieren.September = Wert_1.September * Multiplikator
        Multiplizieren.Oktober = Wert_1.Oktober * Multiplikator
        Multiplizieren.November = Wert_1.November * Multiplikator
        Multiplizieren.Dezember = Wert_1.Dezember * Multiplikator
        Multiplizieren.Jahr = Wert_1.Jahr * Multiplikator
    End Function
    ''' <summary>
    ''' Selects the use for the Nutzung parameter of the calculation methods; the aliases give the
    ''' same values 1 and 2 under longer names.
    ''' </summary>
    Public Enum VarNutzung As Long
        Nutz = 1
        Normalnutzung = Nutz
        WE = 2
        Wohnungsnutzung = WE
    End Enum
End Class
