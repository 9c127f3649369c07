''' <summary>
''' Computes the monthly and yearly lighting electricity demand of one zone, run once per call for
''' either the Normal or the WE pass selected by VarNutzung. The caller fills DLL_Zone, the window
''' array sized by Clear, the profile numbers and Konstante, then calls Berechnung. Berechnung can
''' first force reference lighting settings, then runs the daylight and power-density calculation in
''' Berechnung_Teil_4, and finally converts that demand to final and primary energy in
''' Berechnung_Endenergie. Intermediate factors and results go to DLL_Zone_Ergebnisse, while the
''' zone's own Q_l_b fields are overwritten along the way. The other functions are table lookups,
''' interpolations, factor formulas and month-by-month arithmetic on VarErgebnisse values.
''' </summary>
Public Class Class_18599_4_2018

    ' Datenobjekt Konstante
    Public Konstante As DLL_Structure.Class_Structure.VarKonstante

    ' *** Berechnungsparameter Beleuchtung ***
    Private Anzahl_Bauteil_Fenster As Single = 500
    ' *** Datenübergabeobjekt Zone ( Array - Anzahl: Anzahl_Zone ) ***
    Public DLL_Zone As DLL_Structure.Class_Structure.VarZonen
    ' *** Datenübergabeobjekt Zone Ergebnisse ( Array - Anzahl: Anzahl_Zone ) ***
    Public DLL_Zone_Ergebnisse As DLL_Structure.Class_Structure.VarBeleuchtungErgebnisse
    ' *** Datenübergabeobjekt Nutzungsrandbedingungen  ***
    Public DLL_Nutzungsrandbedingung_Normal As Single
    ''' <summary>
    ''' Profile number for the WE pass, like the Normal field above it. The code only compares these
    ''' two values against fixed numbers: 14, 15 and 22 for the reference power-density factor, and
    ''' 4, 15 to 19, 21 and 31 for forcing a presence detector in the reference setup. They are
    ''' stored as Single but used as whole numbers.
    ''' </summary>
    Public DLL_Nutzungsrandbedingung_WE As Single
    ' *** Datenübergabeobjekt Bauteil Fenster (Anzahl_Zone: Anzahl_Bauteil_Fenster) ***
    Public DLL_Bauteil_Fenster() As DLL_Structure.Class_Structure.VarBTFenster
    ' *** Datenübergabeobjekt Referenzgebäude ***
    Public DLL_Referenzgebaeude As Boolean = False

    ' *** Deklaration der Datenblätter *** ' *** Erstellt einen neuen Datenstamm ***
    Public Sub Clear()
        ' ReDim with the bound 500 creates 501 elements, indices 0 to 500, which is exactly the
        ' range both window loops in Berechnung_Teil_4 walk with their inclusive For. Without
        ' Preserve, every earlier window entry is dropped. Clear must therefore run before the
        ' windows are filled and before any calculation; otherwise those loops hit an empty or too
        ' short array, and the error ends up in the message box.
        ReDim DLL_Bauteil_Fenster(Anzahl_Bauteil_Fenster)
    End Sub

    ' *** Berechnung für Normal bzw. WE ***
    Public Sub Berechnung(Nutzung As VarNutzung)
        ' The zone's incoming demand arrays are copied into the results object before anything is
        ' recalculated. Berechnung_Teil_4 and Berechnung_Endenergie overwrite
        ' DLL_Zone.Q_l_b_Normal and Q_l_b_WE in place, so this copy keeps the values the zone held
        ' when the call started.
        DLL_Zone_Ergebnisse.Q_l_b_Normal = DLL_Zone.Q_l_b_Normal
        DLL_Zone_Ergebnisse.Q_l_b_WE = DLL_Zone.Q_l_b_WE
        ' For the reference building, the zone's lighting settings are replaced first, so
        ' Berechnung_Teil_4 reads the reference system instead of the entered one. The replacement
        ' stays in DLL_Zone after the call returns.
        If DLL_Referenzgebaeude Then Einstellung_Referenzanlage(Nutzung)
        ' The order matters here. Berechnung_Teil_4 writes the zone demand Q_l_b for the chosen
        ' pass, and Berechnung_Endenergie reads exactly that value to derive final and primary
        ' energy. Swapping the two calls would convert the numbers left by the previous run.
        Berechnung_Teil_4(Nutzung)
        Berechnung_Endenergie(Nutzung)
        Berechnung_EE_Klassen(Nutzung)
        ' Zones without lighting are not skipped beforehand. Their demand is computed like any
        ' other and only afterwards replaced by zeros, so messages from the calculation can still
        ' appear for such zones.
        With DLL_Zone
            Select Case Nutzung
                Case VarNutzung.Nutz
                    ' *** keine Beleuchtung ***
                    If .Beleuchtung_Nr = 0 Then
                        ' Beleuchtung_Nr 0 marks a zone without lighting for the Normal pass. The
                        ' zone demand and the three monthly result arrays become all-zero
                        ' VarErgebnisse via Nullnummer(0), Jahr included, and each scalar
                        ' diagnostic is reset, so no value from the computation leaks into the
                        ' output. A_TL and A_KTL, written in Berechnung_Teil_4, are not reset
                        ' here.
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
                    ' *** keine Beleuchtung ***
                    If Not (.Beleuchtung_WE_eingeschaltet) Or .Beleuchtung_Nr = 0 Then
                        ' The WE pass is zeroed the same way, and also when
                        ' Beleuchtung_WE_eingeschaltet is False even though a lighting number is
                        ' set. Not applies to the flag alone and Or evaluates both sides, so
                        ' either condition is enough to zero the results.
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

    ' *** Berechnung des Strombedarfs der Beleuchtung ***
    Public Sub Berechnung_Teil_4(Nutzung As VarNutzung)
        ' Any exception inside the calculation is caught and shown as a message box with its
        ' message and stack trace. It is not rethrown, so Berechnung carries on with
        ' Berechnung_Endenergie using whatever fields were written before the failure.
        Try
            Dim Zaehlvariable_Bauteil_Fenster As Single
            With DLL_Zone
                ' *** Anteil an der Bilanzzone ***
                .Bilanzanteil_Normal = .Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365
                .Bilanzanteil_WE = 1 - .Bilanzanteil_Normal

                ' *** Nutzfläche unter Berücksichtigung der Lichtverhältnisse in Zonen mit Fenstern ***
                Dim d_eff As Single
                Dim h_n_BT As Single
                Dim a_b_2 As Single
                Dim h_e_FB As Single
                Dim h_n_Rt As Single
                ' A_Fb2 collects the total area of the counted windows. It later becomes the
                ' denominator that splits the daylight area among the windows in proportion to
                ' their Flaeche.
                Dim A_Fb2 As Single = 0 ' Fensterfläche zur Berücksichtigung von Lichtverhältnissen
                ' First pass over the 501 window slots. Only entries with Zone_Bauteillage = 1
                ' count; for those, the loop sums window area into A_Fb2 and daylight-area
                ' contributions into d_eff. Slots with any other Zone_Bauteillage value are
                ' ignored in both passes.
                For Zaehlvariable_Bauteil_Fenster = 0 To Anzahl_Bauteil_Fenster
                    If DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Zone_Bauteillage = 1 Then
                        ' *** Summierung der Flächen aller vorhandenen Tageslichtbereiche ***
                        A_Fb2 += DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Flaeche
                        ' *** Korrekturberechnung der Tageslichtbereichtiefe und Tageslichtbereichfläche ***
                        h_e_FB = DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Bruestungshoehe + DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Fensterhoehe

                        ' Berechnungsart 2 replaces the sill-plus-window height with a fixed 2.5,
                        ' so the detailed window geometry is ignored for those entries. The same
                        ' substitution is repeated in the second loop so both passes use the same
                        ' head height.
                        If DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Berechnungsart = 2 Then h_e_FB = 2.5
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                ' The daylight depth is 2.5 times the height of the window head
                                ' above the work plane of the active pass. Example: sill 0.9 plus
                                ' window 1.5 gives 2.4; with a work plane of 0.8 the depth is 2.5
                                ' × 1.6 = 4.0. A head below the work plane gives a negative depth
                                ' and therefore a negative contribution to d_eff.
                                h_n_Rt = 2.5 * (h_e_FB - .Nutzungsprofil_Normal.Hoehe_der_Nutzebene)
                            Case VarNutzung.WE
                                h_n_Rt = 2.5 * (h_e_FB - .Nutzungsprofil_WE.Hoehe_der_Nutzebene)
                        End Select
                        ' The depth is capped at the entered Tageslichtbereich_Tiefe. In the
                        ' example, a Tiefe of 3.5 cuts 4.0 down to 3.5.
                        If h_n_Rt > DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Tageslichtbereich_Tiefe Then _
                            h_n_Rt = DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Tageslichtbereich_Tiefe
                        ' d_eff accumulates an area, width times capped depth, for every counted
                        ' window. It is this area that is stored as A_TL in the results. Example:
                        ' width 5 and depth 3.5 add 17.5.
                        d_eff += DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Tageslichtbereich_Breite * h_n_Rt
                    End If
                Next Zaehlvariable_Bauteil_Fenster

                ' *** Prüfung der Differenzierung in Tageslicht- und Kunstlichtbereich ***
                If .Beleuchtung_Detailwerte.Tageslichtbereich_Aktiv Then d_eff = .Beleuchtung_Detailwerte.Tageslichtbereich_ATL

                ' *** Prüfung, ob der Tageslichtbereich größer als die Nettofläche ist ***
                If d_eff > .Nettoflaeche Then d_eff = .Nettoflaeche

                ' *** Nutzfläche ohne Tageslichtbereich (Kunstlichtbereich) ***
                Dim A_KTL = .Nettoflaeche - d_eff
                ' Just before this point, d_eff is replaced by the entered daylight area when the
                ' detail switch is on, and is then limited to the net floor area. A_KTL is the
                ' rest of the floor, lit only artificially, and the clamp keeps it non-negative.
                ' Example: net area 100 and d_eff 17.5 give A_KTL 82.5.
                If A_KTL < 0 Then A_KTL = 0

                ' *** Berechnung des Strombedarfs der Beleuchtung ***
                ' *** Leistungsdichte der Beleuchtung ***
                Dim P_LN1_BZ As Single, LI_TG_Wert As Single, F_L_A_LN1_TG As Single, F_L_S_LN1_TG As Single, n_Raum_Wert As Single
                Dim P_LN2_BZ As Single, LI_NA_Wert As Single, F_L_A_LN2_TG As Single
                Dim P_LN3_BZ As Single, LI_KTL_Wert As Single, F_L_A_LN3_TG As Single
                Dim p_Zone_TG As Single
                ' Berechnungsart selects how p_Zone_TG is obtained. Value 0 computes it from the
                ' three table-based systems and 2 takes the entered Bewertungsleistung. Any other
                ' value, 1 included, assigns nothing and leaves p_Zone_TG at 0, which makes
                ' Q_l_b_a 0 unless an entered Nutzenergiebedarf later replaces the demand.
                Select Case .Beleuchtung.Berechnungsart
                    Case Is = 0
                        ' Tabelle_1 maps Beleuchtungsart_1 to its LI value, and Tabelle_2 maps
                        ' Lampenart_1 to its lamp factor. Codes outside these tables give 0 and so
                        ' remove this system's contribution.
                        LI_TG_Wert = Tabelle_1(.Beleuchtung.Beleuchtungsart_1)
                        F_L_A_LN1_TG = Tabelle_2(.Beleuchtung.Lampenart_1)
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                ' The room-index factor depends on the lighting type and on the
                                ' Raumindex of the active profile. Tabelle_3 interpolates between
                                ' tabulated room indices and returns 0 outside 0.6 to 5.
                                n_Raum_Wert = Tabelle_3(.Beleuchtung.Beleuchtungsart_1, .Nutzungsprofil_Normal.Raumindex)
                                ' Worked example for the reference system (type 1, lamp 2): LI
                                ' 0.06, lamp factor 1, Wartungswert 500, Minderungsfaktor 1, and
                                ' Raumindex 1.25 giving 0.79. The product is 0.06 × 500 × 1 × 1 ×
                                ' 0.79 = 23.7.
                                P_LN1_BZ = LI_TG_Wert * .Nutzungsprofil_Normal.Wartungswert_der_Beleuchtung_erforderlich *
                                                        .Nutzungsprofil_Normal.Minderungsfaktor *
                                                        F_L_A_LN1_TG * n_Raum_Wert
                            Case VarNutzung.WE
                                n_Raum_Wert = Tabelle_3(.Beleuchtung.Beleuchtungsart_1, .Nutzungsprofil_WE.Raumindex)
                                P_LN1_BZ = LI_TG_Wert * .Nutzungsprofil_WE.Wartungswert_der_Beleuchtung_erforderlich *
                                                        .Nutzungsprofil_WE.Minderungsfaktor *
                                                        F_L_A_LN1_TG * n_Raum_Wert
                        End Select
                        ' The second system is computed exactly like the first, from
                        ' Beleuchtungsart_2 and Lampenart_2. When Anteil_2 is 0, as in the
                        ' reference setup, its value is still calculated but carries no weight in
                        ' the mix.
                        LI_NA_Wert = Tabelle_1(.Beleuchtung.Beleuchtungsart_2)
                        F_L_A_LN2_TG = Tabelle_2(.Beleuchtung.Lampenart_2)
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                n_Raum_Wert = Tabelle_3(.Beleuchtung.Beleuchtungsart_2, .Nutzungsprofil_Normal.Raumindex)
                                P_LN2_BZ = LI_NA_Wert * .Nutzungsprofil_Normal.Wartungswert_der_Beleuchtung_erforderlich *
                                                        .Nutzungsprofil_Normal.Minderungsfaktor *
                                                        F_L_A_LN2_TG * n_Raum_Wert
                            Case VarNutzung.WE
                                n_Raum_Wert = Tabelle_3(.Beleuchtung.Beleuchtungsart_2, .Nutzungsprofil_WE.Raumindex)
                                P_LN2_BZ = LI_NA_Wert * .Nutzungsprofil_WE.Wartungswert_der_Beleuchtung_erforderlich *
                                                    .Nutzungsprofil_WE.Minderungsfaktor *
                                                    F_L_A_LN2_TG * n_Raum_Wert
                        End Select
                        ' The third system follows the same scheme with Beleuchtungsart_3,
                        ' Lampenart_3 and the active profile.
                        LI_KTL_Wert = Tabelle_1(.Beleuchtung.Beleuchtungsart_3)
                        F_L_A_LN3_TG = Tabelle_2(.Beleuchtung.Lampenart_3)
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                n_Raum_Wert = Tabelle_3(.Beleuchtung.Beleuchtungsart_3, .Nutzungsprofil_Normal.Raumindex)
                                P_LN3_BZ = LI_KTL_Wert * .Nutzungsprofil_Normal.Wartungswert_der_Beleuchtung_erforderlich *
                                                        .Nutzungsprofil_Normal.Minderungsfaktor *
                                                        F_L_A_LN3_TG * n_Raum_Wert
                            Case VarNutzung.WE
                                n_Raum_Wert = Tabelle_3(.Beleuchtung.Beleuchtungsart_3, .Nutzungsprofil_WE.Raumindex)
                                P_LN3_BZ = LI_KTL_Wert * .Nutzungsprofil_WE.Wartungswert_der_Beleuchtung_erforderlich *
                                                        .Nutzungsprofil_WE.Minderungsfaktor *
                                                        F_L_A_LN3_TG * n_Raum_Wert
                        End Select
                        ' The zone power density is the share-weighted mix of the three systems,
                        ' with shares given in percent. Example: 23.7 at 60 % and 15 at 40 % give
                        ' 14.22 + 6 = 20.22. Nothing here normalises the shares, so shares that do
                        ' not sum to 100 scale the result proportionally.
                        p_Zone_TG = P_LN1_BZ * .Beleuchtung.Anteil_1 / 100 +
                                    P_LN2_BZ * .Beleuchtung.Anteil_2 / 100 +
                                    P_LN3_BZ * .Beleuchtung.Anteil_3 / 100

                        ' The reference building scales the table-based density by profile number:
                        ' 1.12 for profiles 14, 15 and 22, and 0.84 for every other profile. With
                        ' the 23.7 from above, that gives 26.544 or 19.908.
                        If DLL_Referenzgebaeude Then
                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    Select Case DLL_Nutzungsrandbedingung_Normal
                                        Case Is = 14, 15, 22
                                            p_Zone_TG = p_Zone_TG * 1.12
                                        Case Else
                                            p_Zone_TG = p_Zone_TG * 0.84
                                    End Select
                                Case VarNutzung.WE
                                    ' The WE pass applies the same two factors, chosen by its own
                                    ' profile number.
                                    Select Case DLL_Nutzungsrandbedingung_WE
                                        Case Is = 14, 15, 22
                                            p_Zone_TG = p_Zone_TG * 1.12
                                        Case Else
                                            p_Zone_TG = p_Zone_TG * 0.84
                                    End Select
                            End Select
                        End If

                    Case Is = 1

                    Case Is = 2
                        ' Berechnungsart 2 uses the entered Bewertungsleistung unchanged; the
                        ' reference factors above are not applied on this path.
                        p_Zone_TG = .Beleuchtung.Bewertungsleistung

                End Select

                ' *** Berechnung des Tageslichtversorgungsfaktors C_TL_Vers für jede Kombination aus Raumtyp und Bauteil ***
                Dim Relative_Abwesenheit As Single, Jaehrliche_Nutzungsstunden_Tag As Single, Jaehrliche_Nutzungsstunden_Nacht As Single
                ' F_Prae reduces the operating times below for absence. It is 1 minus relative
                ' absence times a minimum factor, which is 0.95 with a presence detector and 0.5
                ' without.
                Dim F_Prae As Single, F_Prae_Min As Single
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' The yearly day and night operating hours come from the profile of the
                        ' active pass and feed the three effective times computed after the window
                        ' loop.
                        Jaehrliche_Nutzungsstunden_Tag = .Nutzungsprofil_Normal.Jaehrliche_Nutzungsstunden_Tag
                        Jaehrliche_Nutzungsstunden_Nacht = .Nutzungsprofil_Normal.Jaehrliche_Nutzungsstunden_Nacht
                    Case VarNutzung.WE
                        Jaehrliche_Nutzungsstunden_Tag = .Nutzungsprofil_WE.Jaehrliche_Nutzungsstunden_Tag
                        Jaehrliche_Nutzungsstunden_Nacht = .Nutzungsprofil_WE.Jaehrliche_Nutzungsstunden_Nacht
                End Select
                F_Prae = 1
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        Relative_Abwesenheit = .Nutzungsprofil_Normal.relative_Abwesenheit
                    Case VarNutzung.WE
                        Relative_Abwesenheit = .Nutzungsprofil_WE.relative_Abwesenheit
                End Select
                Select Case .Beleuchtung.Praesenzmelder
                    Case False : F_Prae_Min = 0.5
                    Case True : F_Prae_Min = 0.95
                End Select
                ' A relative absence of 0.9 or more forces the 0.95 factor even without a
                ' detector.
                If Relative_Abwesenheit >= 0.9 Then F_Prae_Min = 0.95
                ' Example: absence 0.3 without a detector gives 1 − 0.3 × 0.5 = 0.85, and with a
                ' detector 1 − 0.3 × 0.95 = 0.715. Absence 0.9 gives 1 − 0.855 = 0.145 in both
                ' cases.
                F_Prae = 1 - Relative_Abwesenheit * F_Prae_Min

                ' *** Summation der C_TL_Vers-Faktoren für die Zone ***
                Dim C_TL_Vers_Summe As Single, C_Kon_Summe As Single
                ' Both sums are area-weighted averages over the windows: each window adds its
                ' factor times its share a_b_2/d_eff of the daylight area. a_b_2 splits d_eff by
                ' Flaeche/A_Fb2 over the same windows counted in A_Fb2. The weights therefore add
                ' up to 1 when every counted window passes the a_b_2 > 0 test.
                C_TL_Vers_Summe = 0
                C_Kon_Summe = 0

                ' Second pass over the same slots with the same Zone_Bauteillage filter. For each
                ' window it computes the daylight geometry, D_Rb and the two daylight factors, and
                ' stores these intermediate values back into the window entry.
                For Zaehlvariable_Bauteil_Fenster = 0 To Anzahl_Bauteil_Fenster
                    If DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Zone_Bauteillage = 1 Then
                        ' *** Effektive Tageslichtbereichtiefe eines Bauteils, ermitteln ***
                        h_e_FB = DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Bruestungshoehe + DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Fensterhoehe
                        ' The height substitution from the first pass is repeated, because h_e_FB
                        ' still holds the last window's value from that loop.
                        If DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Berechnungsart = 2 Then h_e_FB = 2.5
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                ' The depth is computed as in the first pass. h_n_BT then becomes
                                ' the effective window area: width × number of windows × the
                                ' height above the work plane from Fensterhoehe_eff. Example:
                                ' width 1.2, 3 windows, height 1.5, sill 0.6 and work plane 0.8
                                ' give 1.2 × 3 × 1.3 = 4.68.
                                h_n_Rt = 2.5 * (h_e_FB - .Nutzungsprofil_Normal.Hoehe_der_Nutzebene)
                                ' *** Effektive Fensterfläche ermitteln ***
                                h_n_BT = DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Fensterbreite * DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Fensteranzahl *
                                         Fensterhoehe_eff(DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Fensterhoehe, DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Bruestungshoehe, .Nutzungsprofil_Normal.Hoehe_der_Nutzebene)
                                ' For Berechnungsart 2, the effective window area is 80 % of the
                                ' entered Flaeche instead of the geometric product. Example:
                                ' Flaeche 6 gives 4.8.
                                If DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Berechnungsart = 2 Then h_n_BT = 0.8 * DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Flaeche
                            Case VarNutzung.WE
                                h_n_Rt = 2.5 * (h_e_FB - .Nutzungsprofil_WE.Hoehe_der_Nutzebene)
                                ' *** Effektive Fensterfläche ermitteln ***
                                h_n_BT = DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Fensterbreite * DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Fensteranzahl *
                                         Fensterhoehe_eff(DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Fensterhoehe, DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Bruestungshoehe, .Nutzungsprofil_WE.Hoehe_der_Nutzebene)
                                If DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Berechnungsart = 2 Then h_n_BT = 0.8 * DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Flaeche
                        End Select
                        ' The depth is capped with the same Tiefe as in the first pass, so this
                        ' window's depth matches the one that went into d_eff.
                        If h_n_Rt > DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Tageslichtbereich_Tiefe Then _
                            h_n_Rt = DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Tageslichtbereich_Tiefe

                        ' *** Teilfläche eines Tageslichtbereichs je Fenster ***
                        a_b_2 = d_eff * (DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).Flaeche / A_Fb2)
                        ' a_b_2 is this window's slice of the daylight area, d_eff × Flaeche /
                        ' A_Fb2; for example, d_eff 40 and a window of 6 out of a total of 10 give
                        ' 24. A window whose slice is 0 or less skips every factor calculation and
                        ' adds nothing to either sum. Its stored I_Tr, D_Rb and factors are not
                        ' reassigned in that case.
                        If a_b_2 > 0 Then
                            ' *** Tageslichtquotienten ***
                            DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).I_Tr = h_n_BT / a_b_2
                            ' I_Tr is the effective window area over the window's slice, for
                            ' example 4.68 / 24 = 0.195. I_Rt is the depth over the head height
                            ' above the work plane; without the cap this is exactly 2.5, and a
                            ' capped depth lowers it, for example 3.5 / 1.6 = 2.19. A head at or
                            ' below the work plane gives I_Rt = 0.
                            Select Case Nutzung
                                Case VarNutzung.Nutz
                                    If h_e_FB - .Nutzungsprofil_Normal.Hoehe_der_Nutzebene > 0 Then
                                        DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).I_Rt = h_n_Rt / (h_e_FB - .Nutzungsprofil_Normal.Hoehe_der_Nutzebene)
                                    Else
                                        DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).I_Rt = 0
                                    End If
                                Case VarNutzung.WE
                                    If h_e_FB - .Nutzungsprofil_WE.Hoehe_der_Nutzebene > 0 Then
                                        DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).I_Rt = h_n_Rt / (h_e_FB - .Nutzungsprofil_WE.Hoehe_der_Nutzebene)
                                    Else
                                        DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).I_Rt = 0
                                    End If
                            End Select
                            With DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster)
                                ' I_V multiplies the factors from I_V_IV, I_V_hA and I_V_vA for
                                ' the window's codes Faktor_F_h, Faktor_F_o and Faktor_F_f.
                                ' Example: codes 2, 1 and 0 give cos(30°) × cos(39.9°) × 1 ≈ 0.866
                                ' × 0.767 = 0.664.
                                .I_V = I_V_IV(.Faktor_F_h) * I_V_hA(.Faktor_F_o) * I_V_vA(.Faktor_F_f)
                            End With

                            ' *** Beleuchtungskennwert ***
                            With DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster)
                                ' D_Rb combines the two ratios linearly and scales the result by
                                ' I_V. Example: I_Tr 0.3, I_Rt 2.5 and I_V 1 give 4.13 + 6 − 3.4 =
                                ' 6.73; with I_V 0.664 it drops to about 4.47. D_Rb sets the class
                                ' in Funktion_C_TL_kon and the steepness in
                                ' Funktion_C_TL_Vers_SNA.
                                .D_Rb = (4.13 + 20 * .I_Tr - 1.36 * .I_Rt) * .I_V
                            End With

                            ' *** Tageslichtversorgungsfaktor ***
                            ' *** Funktion C_TL_Vers_SNA ***
                            ' *** Funktion C_TL_Vers_SA ***

                            If Not (DLL_Referenzgebaeude) Then
                                ' Outside the reference case, the window's own teta_eff_SNA,
                                ' t_TL_SNA, t_TL_SA and C_TL_Vers_SA are used. The reference
                                ' branch uses their _Referenz counterparts, so both sets must be
                                ' filled on the window entries beforehand. C_TL_Vers_SA is read
                                ' from the entry and not computed here.
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        With DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster)
                                            ' The Wartungswert of the active profile is passed as
                                            ' E_m, so the Normal and WE passes can yield different
                                            ' factors for the same window.
                                            .C_TL_Vers_SNA = Funktion_C_TL_Vers_SNA(.Himmelsrichtung_Berechnung, .D_Rb, DLL_Zone.Nutzungsprofil_Normal.Wartungswert_der_Beleuchtung_erforderlich, .teta_eff_SNA)
                                        End With
                                    Case VarNutzung.WE
                                        With DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster)
                                            .C_TL_Vers_SNA = Funktion_C_TL_Vers_SNA(.Himmelsrichtung_Berechnung, .D_Rb, DLL_Zone.Nutzungsprofil_WE.Wartungswert_der_Beleuchtung_erforderlich, .teta_eff_SNA)
                                        End With
                                End Select
                                With DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster)
                                    ' The window's daylight supply factor blends the two factors
                                    ' with the weights t_TL_SNA/24 and t_TL_SA/24. Example: 16 and
                                    ' 8 hours with factors 0.71 and 0.5 give 0.667 × 0.71 + 0.333
                                    ' × 0.5 ≈ 0.64.
                                    .C_TL_Vers = .t_TL_SNA / 24 * .C_TL_Vers_SNA + .t_TL_SA / 24 * .C_TL_Vers_SA
                                End With
                            Else
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        With DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster)
                                            ' In the reference case the call is the same, but with
                                            ' teta_eff_SNA_Referenz.
                                            .C_TL_Vers_SNA = Funktion_C_TL_Vers_SNA(.Himmelsrichtung_Berechnung, .D_Rb, DLL_Zone.Nutzungsprofil_Normal.Wartungswert_der_Beleuchtung_erforderlich, .teta_eff_SNA_Referenz)
                                        End With
                                    Case VarNutzung.WE
                                        With DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster)
                                            .C_TL_Vers_SNA = Funktion_C_TL_Vers_SNA(.Himmelsrichtung_Berechnung, .D_Rb, DLL_Zone.Nutzungsprofil_WE.Wartungswert_der_Beleuchtung_erforderlich, .teta_eff_SNA_Referenz)
                                        End With
                                End Select
                                With DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster)
                                    ' The reference blend uses the _Referenz hours and the stored
                                    ' C_TL_Vers_SA_Referenz.
                                    .C_TL_Vers = .t_TL_SNA_Referenz / 24 * .C_TL_Vers_SNA + .t_TL_SA_Referenz / 24 * .C_TL_Vers_SA_Referenz
                                End With
                            End If

                            ' Weighting by a_b_2/d_eff turns the window's factor into its share of
                            ' the zone average. For example, a slice of 24 out of d_eff 40 adds
                            ' 0.6 × 0.64 = 0.384.
                            If d_eff > 0 Then
                                C_TL_Vers_Summe += DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).C_TL_Vers * (a_b_2 / d_eff)
                            End If

                            ' *** Beleuchtungskontrollsystemfaktor ***
                            ' *** Funktion C_Kon ***
                            Select Case Nutzung
                                ' The control-system factor uses the zone's Kontrollsystem code
                                ' together with this window's D_Rb and the active profile's
                                ' Wartungswert. Funktion_C_TL_kon returns 0 for D_Rb below 2, so
                                ' poorly daylit windows add nothing to C_Kon_Summe.
                                Case VarNutzung.Nutz
                                    With DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster)
                                        .C_TL_kon = Funktion_C_TL_kon(DLL_Zone.Beleuchtung.Kontrollsystem, .D_Rb, DLL_Zone.Nutzungsprofil_Normal.Wartungswert_der_Beleuchtung_erforderlich)
                                    End With
                                Case VarNutzung.WE
                                    With DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster)
                                        .C_TL_kon = Funktion_C_TL_kon(DLL_Zone.Beleuchtung.Kontrollsystem, .D_Rb, DLL_Zone.Nutzungsprofil_WE.Wartungswert_der_Beleuchtung_erforderlich)
                                    End With
                            End Select

                            ' This is weighted into the zone average the same way as C_TL_Vers.
                            If d_eff > 0 Then
                                C_Kon_Summe += DLL_Bauteil_Fenster(Zaehlvariable_Bauteil_Fenster).C_TL_kon * (a_b_2 / d_eff)
                            End If
                        End If
                    End If
                Next Zaehlvariable_Bauteil_Fenster

                ' *** Übernahme der Detailwerte für Tageslichtversorgungs- und Kontrollsystemfaktor ***
                If .Beleuchtung_Detailwerte.Tageslichtversorgungsfaktor_Aktiv Then
                    ' With the detail switch on, both averaged factors are replaced by the entered
                    ' zone values after the loop. The per-window values are still computed and
                    ' stored, but they do not reach the demand.
                    C_TL_Vers_Summe = .Beleuchtung_Detailwerte.Tageslichtversorgungsfaktor
                    C_Kon_Summe = .Beleuchtung_Detailwerte.Beleuchtungskontrollsystemfaktor
                End If

                ' The result is the fraction of daytime in the daylight area that still needs
                ' artificial light, 1 − C_TL_Vers × C_Kon. Example: 0.64 and 0.5 give 0.68. With
                ' no counted windows both sums stay 0 and the fraction is 1.
                F_L_S_LN1_TG = 1 - C_TL_Vers_Summe * C_Kon_Summe

                ' *** Effektive Nutzungszeiten ***
                Dim t_eff_Tag_TL, t_eff_Tag_KTL, t_eff_Nacht As Single
                ' Effective yearly hours: daytime in the daylight area is reduced by both daylight
                ' and absence, while daytime in the artificial area and all night hours are
                ' reduced by absence only. Example: 2000 day hours and 500 night hours with F_TL
                ' 0.68 and F_Prae 0.85 give 1156, 1700 and 425.
                t_eff_Tag_TL = Jaehrliche_Nutzungsstunden_Tag * F_L_S_LN1_TG * F_Prae
                t_eff_Tag_KTL = Jaehrliche_Nutzungsstunden_Tag * F_Prae
                t_eff_Nacht = Jaehrliche_Nutzungsstunden_Nacht * F_Prae

                ' *** Jahressumme des Strombedarfs für die Beleuchtung ***
                Dim Q_l_b_a As Single
                ' The daylight area runs for its reduced day hours plus night hours, and the rest
                ' of the floor runs for full day hours plus night hours. Example with p 10, A_TL
                ' 40 and A_KTL 60: 10 × (40 × 1581 + 60 × 2125) = 10 × (63240 + 127500) =
                ' 1,907,400. This becomes 1907.4 after the later division by 1000.
                Q_l_b_a = p_Zone_TG * (d_eff * (t_eff_Tag_TL + t_eff_Nacht) + A_KTL * (t_eff_Tag_KTL + t_eff_Nacht))

                ' Both passes share this one pair of area fields, so the pass run last decides
                ' what remains in them.
                DLL_Zone_Ergebnisse.A_TL = d_eff
                DLL_Zone_Ergebnisse.A_KTL = A_KTL

                ' *** Monatsverteilung des Strombedarfs für die Beleuchtung in kWh ***
                Dim F_Monat_Wert As DLL_Structure.Class_Structure.VarErgebnisse

                ' Monatsverteilung 0 spreads the year by day count alone, using a factor of 1 in
                ' every month from Nullnummer(1). Value 1 applies the fixed month weights below on
                ' top of the day count. Any other value leaves every factor of the local structure
                ' at 0 and the monthly demand at 0.
                Select Case .Beleuchtung.Monatsverteilung
                    Case Is = 0
                        F_Monat_Wert = Nullnummer(1)
                    Case Is = 1
                        ' The weights are above 1 from October to February and below 1 from March
                        ' to September. Example: with a January day count of 31, January gets
                        ' 1.1764706 × 31/365 ≈ 0.0999 of the yearly demand instead of 0.0849.
                        F_Monat_Wert.Januar = 1.1764706
                        F_Monat_Wert.Februar = 1.0309278
                        F_Monat_Wert.Maerz = 0.9433962
                        F_Monat_Wert.April = 0.89285713
                        F_Monat_Wert.Mai = 0.86206895
                        F_Monat_Wert.Juni = 0.85470086
                        F_Monat_Wert.Juli = 0.8695652
                        F_Monat_Wert.August = 0.9009009
                        F_Monat_Wert.September = 0.96153843
                        F_Monat_Wert.Oktober = 1.0638298
                        F_Monat_Wert.November = 1.2345679
                        F_Monat_Wert.Dezember = 1.5151515
                End Select

                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Each month is the yearly demand × month weight × the month's share of
                        ' 365 days, divided by 1000 and multiplied by the pass's balance share.
                        ' Example: 1,907,400 with weight 1, 31 days and share 0.685 gives
                        ' 1,907,400 × 31/365 / 1000 × 0.685 ≈ 110.97.
                        .Q_l_b_Normal.Januar = Q_l_b_a * F_Monat_Wert.Januar * (Konstante.Anzahl_Tage.Januar / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.Februar = Q_l_b_a * F_Monat_Wert.Februar * (Konstante.Anzahl_Tage.Februar / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.Maerz = Q_l_b_a * F_Monat_Wert.Maerz * (Konstante.Anzahl_Tage.Maerz / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.April = Q_l_b_a * F_Monat_Wert.April * (Konstante.Anzahl_Tage.April / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.Mai = Q_l_b_a * F_Monat_Wert.Mai * (Konstante.Anzahl_Tage.Mai / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.Juni = Q_l_b_a * F_Monat_Wert.Juni * (Konstante.Anzahl_Tage.Juni / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.Juli = Q_l_b_a * F_Monat_Wert.Juli * (Konstante.Anzahl_Tage.Juli / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.August = Q_l_b_a * F_Monat_Wert.August * (Konstante.Anzahl_Tage.August / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.September = Q_l_b_a * F_Monat_Wert.September * (Konstante.Anzahl_Tage.September / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.Oktober = Q_l_b_a * F_Monat_Wert.Oktober * (Konstante.Anzahl_Tage.Oktober / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.November = Q_l_b_a * F_Monat_Wert.November * (Konstante.Anzahl_Tage.November / 365) / 1000 * .Bilanzanteil_Normal
                        .Q_l_b_Normal.Dezember = Q_l_b_a * F_Monat_Wert.Dezember * (Konstante.Anzahl_Tage.Dezember / 365) / 1000 * .Bilanzanteil_Normal
                        ' Jahr is rebuilt as the sum of the twelve months rather than taken from
                        ' Q_l_b_a, so it reflects the month weights and the balance share.
                        .Q_l_b_Normal.Jahr = .Q_l_b_Normal.Januar + .Q_l_b_Normal.Februar + .Q_l_b_Normal.Maerz +
                                            .Q_l_b_Normal.April + .Q_l_b_Normal.Mai + .Q_l_b_Normal.Juni +
                                            .Q_l_b_Normal.Juli + .Q_l_b_Normal.August + .Q_l_b_Normal.September +
                                            .Q_l_b_Normal.Oktober + .Q_l_b_Normal.November + .Q_l_b_Normal.Dezember
                        ' The whole VarErgebnisse is copied into Q_l_f_BW_Normal as a provisional
                        ' value; Berechnung_Endenergie overwrites each month and Jahr of it when
                        ' it runs next. The scalars below keep the factors of this pass as
                        ' diagnostics.
                        DLL_Zone_Ergebnisse.Q_l_f_BW_Normal = .Q_l_b_Normal
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_p_j = p_Zone_TG
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_F_Prae = F_Prae
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_C_TL_Vers = C_TL_Vers_Summe
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_C_TL_kon = C_Kon_Summe
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_F_TL = F_L_S_LN1_TG
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_t_eff_Tag_TL = t_eff_Tag_TL
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_t_eff_Tag_KTL = t_eff_Tag_KTL
                        DLL_Zone_Ergebnisse.Q_l_b_Normal_t_eff_Nacht = t_eff_Nacht

                    Case VarNutzung.WE
                        ' The WE branch mirrors the Normal one, using the WE balance share and the
                        ' WE result fields.
                        .Q_l_b_WE.Januar = Q_l_b_a * F_Monat_Wert.Januar * (Konstante.Anzahl_Tage.Januar / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.Februar = Q_l_b_a * F_Monat_Wert.Februar * (Konstante.Anzahl_Tage.Februar / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.Maerz = Q_l_b_a * F_Monat_Wert.Maerz * (Konstante.Anzahl_Tage.Maerz / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.April = Q_l_b_a * F_Monat_Wert.April * (Konstante.Anzahl_Tage.April / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.Mai = Q_l_b_a * F_Monat_Wert.Mai * (Konstante.Anzahl_Tage.Mai / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.Juni = Q_l_b_a * F_Monat_Wert.Juni * (Konstante.Anzahl_Tage.Juni / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.Juli = Q_l_b_a * F_Monat_Wert.Juli * (Konstante.Anzahl_Tage.Juli / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.August = Q_l_b_a * F_Monat_Wert.August * (Konstante.Anzahl_Tage.August / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.September = Q_l_b_a * F_Monat_Wert.September * (Konstante.Anzahl_Tage.September / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.Oktober = Q_l_b_a * F_Monat_Wert.Oktober * (Konstante.Anzahl_Tage.Oktober / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.November = Q_l_b_a * F_Monat_Wert.November * (Konstante.Anzahl_Tage.November / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.Dezember = Q_l_b_a * F_Monat_Wert.Dezember * (Konstante.Anzahl_Tage.Dezember / 365) / 1000 * .Bilanzanteil_WE
                        .Q_l_b_WE.Jahr = .Q_l_b_WE.Januar + .Q_l_b_WE.Februar + .Q_l_b_WE.Maerz +
                                            .Q_l_b_WE.April + .Q_l_b_WE.Mai + .Q_l_b_WE.Juni +
                                            .Q_l_b_WE.Juli + .Q_l_b_WE.August + .Q_l_b_WE.September +
                                            .Q_l_b_WE.Oktober + .Q_l_b_WE.November + .Q_l_b_WE.Dezember
                        DLL_Zone_Ergebnisse.Q_l_f_BW_WE = .Q_l_b_WE
                        DLL_Zone_Ergebnisse.Q_l_b_WE_p_j = p_Zone_TG
                        DLL_Zone_Ergebnisse.Q_l_b_WE_F_Prae = F_Prae
                        DLL_Zone_Ergebnisse.Q_l_b_WE_C_TL_Vers = C_TL_Vers_Summe
                        DLL_Zone_Ergebnisse.Q_l_b_WE_C_TL_kon = C_Kon_Summe
                        DLL_Zone_Ergebnisse.Q_l_b_WE_F_TL = F_L_S_LN1_TG
                        DLL_Zone_Ergebnisse.Q_l_b_WE_t_eff_Tag_TL = t_eff_Tag_TL
                        DLL_Zone_Ergebnisse.Q_l_b_WE_t_eff_Tag_KTL = t_eff_Tag_KTL
                        DLL_Zone_Ergebnisse.Q_l_b_WE_t_eff_Nacht = t_eff_Nacht
                End Select
            End With
        Catch ex As Exception
            ' The message text and stack trace are shown in a modal box, and the calculation
            ' continues once it is closed.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ' *** Einstellungen bei Referenzgebäude vornehmen ***
    Public Sub Einstellung_Referenzanlage(Nutzung As VarNutzung)
        ' These assignments write into DLL_Zone.Beleuchtung and are never undone. A later
        ' calculation of the same zone with DLL_Referenzgebaeude False therefore still reads the
        ' reference system unless the zone data is loaded again.
        With DLL_Zone
            .Beleuchtung.Aktiv = True
            .Beleuchtung.Bezeichnung = "Referenzanlage"
            ' Berechnungsart 0 routes Berechnung_Teil_4 through the table-based power density,
            ' where the reference factor of 1.12 or 0.84 is applied. Bewertungsleistung is cleared
            ' because that path does not read it.
            .Beleuchtung.Berechnungsart = 0
            .Beleuchtung.Bewertungsleistung = 0
            Select Case Nutzung
                Case VarNutzung.Nutz
                    ' A presence detector is assumed for profile numbers 4, 15 to 19, 21 and 31,
                    ' and none otherwise; the detector changes F_Prae_Min from 0.5 to 0.95 in
                    ' Berechnung_Teil_4. The WE branch decides the same way using its own profile
                    ' number.
                    Select Case DLL_Nutzungsrandbedingung_Normal
                        Case Is = 4, 15, 16, 17, 18, 19, 21
                            .Beleuchtung.Praesenzmelder = True
                        Case Is = 31
                            .Beleuchtung.Praesenzmelder = True
                        Case Else
                            .Beleuchtung.Praesenzmelder = False
                    End Select
                Case VarNutzung.WE
                    Select Case DLL_Nutzungsrandbedingung_WE
                        Case Is = 4, 15, 16, 17, 18, 19, 21
                            .Beleuchtung.Praesenzmelder = True
                        Case Is = 31
                            .Beleuchtung.Praesenzmelder = True
                        Case Else
                            .Beleuchtung.Praesenzmelder = False
                    End Select
            End Select
            ' The reference lighting is a single system at 100 % with lighting type 1 (LI 0.06)
            ' and lamp code 2 (factor 1). Systems 2 and 3 get zero share, so their table values do
            ' not count.
            .Beleuchtung.Anteil_1 = 100
            .Beleuchtung.Beleuchtungsart_1 = 1
            .Beleuchtung.Lampenart_1 = 2
            .Beleuchtung.Anteil_2 = 0
            .Beleuchtung.Beleuchtungsart_2 = 0
            .Beleuchtung.Lampenart_2 = 0
            .Beleuchtung.Anteil_3 = 0
            .Beleuchtung.Beleuchtungsart_3 = 0
            .Beleuchtung.Lampenart_3 = 0
            ' Control system 0 selects the TAG_Wo_Nord columns in Funktion_C_TL_kon, and
            ' Monatsverteilung 0 distributes the year by day count only.
            .Beleuchtung.Kontrollsystem = 0
            .Beleuchtung.Monatsverteilung = 0
        End With
    End Sub

    ' *** Einstellung Klassen Referenzanlage ***
    Public Sub Korrektur_Referenzanlage(Nutzung As VarNutzung)
        With DLL_Zone
        End With
    End Sub

    ' *** Berechnung von Heizwert und Endenergie ***
    Public Sub Berechnung_Endenergie(Nutzung As VarNutzung)
        ' As in Berechnung_Teil_4, every exception is caught and shown, and the results then hold
        ' whatever was assigned before the failure.
        Try
            With DLL_Zone
                ' *** Bereitstellung des Detailwertes ***
                If Not (DLL_Referenzgebaeude) Then
                    ' When the reference building is not being computed, an entered
                    ' Nutzenergiebedarf replaces the demand from Berechnung_Teil_4 for the active
                    ' pass. Jahr is recomputed from the entered months, so whatever yearly value
                    ' was entered is not used.
                    If .Beleuchtung_Detailwerte.Nutzenergiebedarf_Aktiv Then
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                .Q_l_b_Normal = .Beleuchtung_Detailwerte.Nutzenergiebedarf
                                .Q_l_b_Normal.Jahr = Jahressumme(.Q_l_b_Normal)
                            Case VarNutzung.WE
                                .Q_l_b_WE = .Beleuchtung_Detailwerte.Nutzenergiebedarf
                                .Q_l_b_WE.Jahr = Jahressumme(.Q_l_b_WE)
                        End Select
                    End If
                End If

                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' *** Monatwerte Nutzenergiebedarf für Beleuchtung unter Berücksichtigung aller wesentlichen Faktoren (Q_l_f_BW) ***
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
                        ' Jahr is summed from the new months rather than scaled.
                        DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_l_f_BW_Normal)
                        ' The reduced demand is written back into the zone, so after Berechnung
                        ' the zone's Q_l_b carries the reduced value. Calling this method twice
                        ' without Berechnung_Teil_4 in between would apply the factor twice.
                        .Q_l_b_Normal = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal
                    Case VarNutzung.WE
                        ' *** Monatwerte Nutzenergiebedarf für Beleuchtung unter Berücksichtigung aller wesentlichen Faktoren (Q_l_f_BW) ***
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

                ' *** Heizwertbezogener Primärenergiefaktor Strommix gesamt, erneuerbar  ***
                Dim f_HS_HI, PE_erneuerbar As Single
                ' Both factors come from entry 10 of Konstante.Primaerenergiefaktor. f_HS_HI
                ' divides the demand for the Heizwert result, and PE_erneuerbar / f_HS_HI scales
                ' it to primary energy. A zero f_HS_HI produces infinite or undefined Single
                ' values here rather than an exception.
                f_HS_HI = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                PE_erneuerbar = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil
                ' *** Berechnung von Heizwert und Endenergie ***
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Berechnung_Heizwert divides every month by f_HS_HI and sums Jahr again;
                        ' the WE branch does the same for the WE arrays.
                        DLL_Zone_Ergebnisse.Q_l_f_HW_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_l_f_BW_Normal, f_HS_HI)
                    Case VarNutzung.WE
                        DLL_Zone_Ergebnisse.Q_l_f_HW_WE = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_l_f_BW_WE, f_HS_HI)
                End Select

                ' *** Monatwerte Primärenergiebedarf für die Beleuchtung (Q_l_p) ***
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Primary energy per month is final energy × PE_erneuerbar / f_HS_HI.
                        ' Example: 99.87 with 1.8 and 1.0 gives 179.77.
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Januar = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Januar * (PE_erneuerbar / f_HS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Februar = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Februar * (PE_erneuerbar / f_HS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Maerz = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Maerz * (PE_erneuerbar / f_HS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.April = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.April * (PE_erneuerbar / f_HS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Mai = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Mai * (PE_erneuerbar / f_HS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Juni = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Juni * (PE_erneuerbar / f_HS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Juli = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Juli * (PE_erneuerbar / f_HS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.August = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.August * (PE_erneuerbar / f_HS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.September = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.September * (PE_erneuerbar / f_HS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Oktober = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Oktober * (PE_erneuerbar / f_HS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.November = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.November * (PE_erneuerbar / f_HS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Dezember = DLL_Zone_Ergebnisse.Q_l_f_BW_Normal.Dezember * (PE_erneuerbar / f_HS_HI)
                        ' Jahr is again the sum of the months, computed via Jahressumme.
                        DLL_Zone_Ergebnisse.Q_l_p_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_l_p_Normal)
                    Case VarNutzung.WE
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Januar = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Januar * (PE_erneuerbar / f_HS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Februar = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Februar * (PE_erneuerbar / f_HS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Maerz = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Maerz * (PE_erneuerbar / f_HS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.April = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.April * (PE_erneuerbar / f_HS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Mai = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Mai * (PE_erneuerbar / f_HS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Juni = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Juni * (PE_erneuerbar / f_HS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Juli = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Juli * (PE_erneuerbar / f_HS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.August = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.August * (PE_erneuerbar / f_HS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.September = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.September * (PE_erneuerbar / f_HS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Oktober = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Oktober * (PE_erneuerbar / f_HS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.November = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.November * (PE_erneuerbar / f_HS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Dezember = DLL_Zone_Ergebnisse.Q_l_f_BW_WE.Dezember * (PE_erneuerbar / f_HS_HI)
                        DLL_Zone_Ergebnisse.Q_l_p_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_l_p_WE)

                End Select
            End With
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ' *** EE-Klassen gemäß Anhang A.6 ***
    Public Sub Berechnung_EE_Klassen(Nutzung As VarNutzung)
    End Sub

    ' *** Gibt eine Jahresaufschlüsselung mit einheitlichem Wert zurück ***
    Public Function Nullnummer(Wert As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        ' The function name serves as the return variable. All twelve months and Jahr get the same
        ' value, so Nullnummer(0) is an all-zero result and Nullnummer(1) a factor of 1 per month,
        ' whose Jahr is 1 rather than 12.
        With Nullnummer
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
    End Function

    ' *** LI_Wert nach Tabelle_1 Anhang A.4.2-2  ***
    '  0 = sehr indirekt
    '  1 = direkte Teil
    '  2 = direkt mit IR Sensor
    Public Function Tabelle_1(Nr As Single) As Single
        Try
            ' Maps a lighting-type code to its LI value: 0 gives 0.05, 1 gives 0.06 and 2 gives
            ' 0.1. Any other code matches no case and returns 0, which zeroes the power density of
            ' that system.
            Select Case Nr
                Case Is = 0 : Tabelle_1 = 0.05
                Case Is = 1 : Tabelle_1 = 0.06
                Case Is = 2 : Tabelle_1 = 0.1
            End Select
        Catch ex As Exception
        End Try
    End Function

    ' *** F_La_Wert nach Tabelle_2 Anhang A.4.2-2 ***
    '   0 = Halogenlampe
    '   1 = Leuchtstoffröhre in Standardlampe
    '   2 = Verdunstungsfreie Leuchtstoffröhre
    '   3 = Verdunstungsfreie Leuchtstoffröhre mit elektronischem Vorschaltgerät
    '   4 = Sparlampe Allgemeinbeleuchtung
    '   5 = Leuchtstofflampe mit X-3-Band-Leuchtstoffröhre
    '   6 = Kompaktleuchtstofflampe für Wohngebäude
    '   7 = Helle Halogenmetalldampflampe
    '   8 = Helle metallhalogenidlampe
    '   9 = LED-Lampe
    '  10 = LED-Modul (Leuchtmittelträger mit LED-Lampe als nicht austauschbares Leuchtmittel)
    '  11 = LED-Leuchte
    '  12 = Leuchtstoffröhre mit Elektronischem Vorschaltgerät
    '  13 = Kompaktleuchtstofflampe mit elektronischem Vorschaltgerät
    '  14 = Leuchtstoffröhre mit Dreibandenleuchtstoff
    Public Function Tabelle_2(Nr As Single) As Single
        Try
            ' Maps lamp codes 0 to 14 to their lamp factors; codes outside that range return 0.
            ' Fractional codes also match nothing, because each case compares for equality.
            Select Case Nr
                Case Is = 0 : Tabelle_2 = 6
                Case Is = 1 : Tabelle_2 = 5
                Case Is = 2 : Tabelle_2 = 1
                Case Is = 3 : Tabelle_2 = 1.14
                Case Is = 4 : Tabelle_2 = 1.24
                Case Is = 5 : Tabelle_2 = 1.2
                Case Is = 6 : Tabelle_2 = 1.4
                Case Is = 7 : Tabelle_2 = 1.5
                Case Is = 8 : Tabelle_2 = 1.6
                Case Is = 9 : Tabelle_2 = 0.86
                Case Is = 10 : Tabelle_2 = 1
                Case Is = 11 : Tabelle_2 = 0.8
                Case Is = 12 : Tabelle_2 = 1.7
                Case Is = 13 : Tabelle_2 = 1.5
                Case Is = 14 : Tabelle_2 = 1.1
            End Select
        Catch ex As Exception
        End Try
    End Function


    ' *** Minderungsfaktoren für die Raumbezogenen Leuchtdichten Tabelle_3 Anhang A.4.2-4 Spalte 3***
    Public Function Tabelle_3(Nr As Single, Raumindex As Single) As Single
        ' Returns the room-index factor for lighting types 0 to 2, linearly interpolated between
        ' twelve tabulated room indices from 0.6 to 5. Each Wert_nn name carries its index, for
        ' example Wert_12 for 1.25 and Wert_15 for 1.5, as the bands below show.
        Try
            Dim Wert_06 As Single, Wert_07 As Single, Wert_08 As Single, Wert_09 As Single, Wert_10 As Single, Wert_12 As Single
            Dim Wert_15 As Single, Wert_20 As Single, Wert_25 As Single, Wert_30 As Single, Wert_40 As Single, Wert_50 As Single
            ' An unknown type leaves all twelve support values at 0, so the result is 0 for every
            ' room index.
            Select Case Nr
                Case Is = 0
                    Wert_06 = 1.08
                    Wert_07 = 0.97
                    Wert_08 = 0.89
                    Wert_09 = 0.82
                    Wert_10 = 0.77
                    Wert_12 = 0.68
                    Wert_15 = 0.63
                    Wert_20 = 0.58
                    Wert_25 = 0.55
                    Wert_30 = 0.53
                    Wert_40 = 0.51
                    Wert_50 = 0.48
                Case Is = 1
                    Wert_06 = 1.3
                    Wert_07 = 1.17
                    Wert_08 = 1.06
                    Wert_09 = 0.97
                    Wert_10 = 0.9
                    Wert_12 = 0.79
                    Wert_15 = 0.72
                    Wert_20 = 0.64
                    Wert_25 = 0.58
                    Wert_30 = 0.56
                    Wert_40 = 0.53
                    Wert_50 = 0.53
                Case Is = 2
                    Wert_06 = 1.46
                    Wert_07 = 1.25
                    Wert_08 = 1.08
                    Wert_09 = 0.95
                    Wert_10 = 0.85
                    Wert_12 = 0.69
                    Wert_15 = 0.6
                    Wert_20 = 0.52
                    Wert_25 = 0.47
                    Wert_30 = 0.44
                    Wert_40 = 0.42
                    Wert_50 = 0.39
            End Select
            Dim X_Wert_HP As Single, Y_Wert_HP As Single, HP_Werteabstand As Single
            ' Exactly one band below matches a room index between 0.6 and 5. An index outside that
            ' range matches none, and the function returns 0.
            X_Wert_HP = 0 : Y_Wert_HP = 0 : HP_Werteabstand = 0
            ' Each band interpolates linearly from its lower support X toward its upper support Y
            ' across the band width. Example, type 1 at room index 0.65: 1.3 − (1.3 − 1.17)/0.1 ×
            ' 0.05 = 1.235.
            If Raumindex >= 0.6 And Raumindex < 0.7 Then X_Wert_HP = Wert_06 : Y_Wert_HP = Wert_07 : HP_Werteabstand = 0.1 : _
                                    Tabelle_3 = X_Wert_HP - ((X_Wert_HP - Y_Wert_HP) / HP_Werteabstand * (Raumindex - 0.6))
            If Raumindex >= 0.7 And Raumindex < 0.8 Then X_Wert_HP = Wert_07 : Y_Wert_HP = Wert_08 : HP_Werteabstand = 0.1 : _
                                    Tabelle_3 = X_Wert_HP - ((X_Wert_HP - Y_Wert_HP) / HP_Werteabstand * (Raumindex - 0.7))
            If Raumindex >= 0.8 And Raumindex < 0.9 Then X_Wert_HP = Wert_08 : Y_Wert_HP = Wert_09 : HP_Werteabstand = 0.1 : _
                                    Tabelle_3 = X_Wert_HP - ((X_Wert_HP - Y_Wert_HP) / HP_Werteabstand * (Raumindex - 0.8))
            If Raumindex >= 0.9 And Raumindex < 1 Then X_Wert_HP = Wert_09 : Y_Wert_HP = Wert_10 : HP_Werteabstand = 0.1 : _
                                    Tabelle_3 = X_Wert_HP - ((X_Wert_HP - Y_Wert_HP) / HP_Werteabstand * (Raumindex - 0.9))
            ' From 1 upward the bands widen to 0.25, then 0.5, then 1. Example, type 1 at room
            ' index 1.1: 0.9 − (0.9 − 0.79)/0.25 × 0.1 = 0.856.
            If Raumindex >= 1 And Raumindex < 1.25 Then X_Wert_HP = Wert_10 : Y_Wert_HP = Wert_12 : HP_Werteabstand = 0.25 : _
                                    Tabelle_3 = X_Wert_HP - ((X_Wert_HP - Y_Wert_HP) / HP_Werteabstand * (Raumindex - 1))
            If Raumindex >= 1.25 And Raumindex < 1.5 Then X_Wert_HP = Wert_12 : Y_Wert_HP = Wert_15 : HP_Werteabstand = 0.25 : _
                                    Tabelle_3 = X_Wert_HP - ((X_Wert_HP - Y_Wert_HP) / HP_Werteabstand * (Raumindex - 1.25))
            If Raumindex >= 1.5 And Raumindex < 2 Then X_Wert_HP = Wert_15 : Y_Wert_HP = Wert_20 : HP_Werteabstand = 0.5 : _
                                    Tabelle_3 = X_Wert_HP - ((X_Wert_HP - Y_Wert_HP) / HP_Werteabstand * (Raumindex - 1.5))
            If Raumindex >= 2 And Raumindex < 2.5 Then X_Wert_HP = Wert_20 : Y_Wert_HP = Wert_25 : HP_Werteabstand = 0.5 : _
                                    Tabelle_3 = X_Wert_HP - ((X_Wert_HP - Y_Wert_HP) / HP_Werteabstand * (Raumindex - 2))
            If Raumindex >= 2.5 And Raumindex < 3 Then X_Wert_HP = Wert_25 : Y_Wert_HP = Wert_30 : HP_Werteabstand = 0.5 : _
                                    Tabelle_3 = X_Wert_HP - ((X_Wert_HP - Y_Wert_HP) / HP_Werteabstand * (Raumindex - 2.5))
            If Raumindex >= 3 And Raumindex < 4 Then X_Wert_HP = Wert_30 : Y_Wert_HP = Wert_40 : HP_Werteabstand = 1 : _
                                    Tabelle_3 = X_Wert_HP - ((X_Wert_HP - Y_Wert_HP) / HP_Werteabstand * (Raumindex - 3))
            ' The last band includes 5 itself, so room index 5 returns the Wert_50 support, while
            ' 5.01 already returns 0.
            If Raumindex >= 4 And Raumindex <= 5 Then X_Wert_HP = Wert_40 : Y_Wert_HP = Wert_50 : HP_Werteabstand = 1 : _
                                    Tabelle_3 = X_Wert_HP - ((X_Wert_HP - Y_Wert_HP) / HP_Werteabstand * (Raumindex - 4))
        Catch ex As Exception
        End Try
    End Function

    ' *** Berechnet die Jahressumme aus den Monatswerten ***
    Public Function Jahressumme(Wert As DLL_Structure.Class_Structure.VarErgebnisse) As Single
        ' Adds only the twelve months and ignores the input's Jahr field, which lets callers
        ' rebuild a consistent yearly total after changing months.
        Jahressumme = Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni +
        Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember
    End Function

    ' *** Berechnung des Heizwertes aus Monatswert und Faktor Heizwertbezogener Primärenergiefaktor des Strommixes (f_HS/HI) ***
    Public Function Berechnung_Heizwert(Wert As DLL_Structure.Class_Structure.VarErgebnisse, Faktor As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        ' Divides each month by the factor; a factor of 0 gives infinite or undefined Single
        ' values rather than an exception.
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
        ' Jahr is rebuilt from the divided months by reading the return value, which holds all
        ' twelve months by this point.
        Berechnung_Heizwert.Jahr = Jahressumme(Berechnung_Heizwert)
    End Function

    ' *** Funktion Fensterhoehe_eff ***
    Public Function Fensterhoehe_eff(Fensterhoehe As Single, Bruestungshoehe As Single, Hoehe_der_Nutzebene As Single) As Single
        ' Counts only the window height above the work plane. A sill above the work plane keeps
        ' the full height; otherwise the part below the plane is cut off. Example: window 1.5,
        ' sill 0.6 and work plane 0.8 give 1.3. A sill exactly at the plane gives the full height,
        ' and a window wholly below the plane gives a negative height.
        If Bruestungshoehe > Hoehe_der_Nutzebene Then
            Fensterhoehe_eff = Fensterhoehe
        Else
            Fensterhoehe_eff = Fensterhoehe + Bruestungshoehe - Hoehe_der_Nutzebene
        End If
    End Function

    ' *** Funktion I_V_IV ***
    Public Function I_V_IV(Horizontwinkel As Single) As Single
        Dim Horizontwinkel_Grad As Double
        ' Codes 0 to 4 map to 0° to 40° in 10° steps; any other code keeps 0° and yields a factor
        ' of 1.
        Select Case Horizontwinkel
            Case 0 : Horizontwinkel_Grad = 0
            Case 1 : Horizontwinkel_Grad = 10
            Case 2 : Horizontwinkel_Grad = 20
            Case 3 : Horizontwinkel_Grad = 30
            Case 4 : Horizontwinkel_Grad = 40
        End Select
        If Horizontwinkel_Grad < 60 Then
            ' The factor is cos(1.5 × angle); for example, code 3 gives 30°, so cos 45° ≈ 0.707.
            I_V_IV = Math.Cos(1.5 * Horizontwinkel_Grad * Math.PI / 180)
        Else
            I_V_IV = 0
        End If
    End Function

    ' *** Funktion I_V_hA ***
    Public Function I_V_hA(Ueberhangwinkel As Single) As Single
        Dim hA_Grad As Double
        ' Codes 0 to 3 map to 0°, 30°, 45° and 60°; other codes give 0° and a factor of 1.
        Select Case Ueberhangwinkel
            Case 0 : hA_Grad = 0
            Case 1 : hA_Grad = 30
            Case 2 : hA_Grad = 45
            Case 3 : hA_Grad = 60
        End Select
        If hA_Grad < 67.5 Then
            ' The factor is cos(1.33 × angle): 45° gives cos 59.85° ≈ 0.502, and 60° gives cos
            ' 79.8° ≈ 0.177.
            I_V_hA = Math.Cos(1.33 * hA_Grad * Math.PI / 180)
        Else
            I_V_hA = 0
        End If
    End Function

    ' *** Funktion I_V_vA ***
    Public Function I_V_vA(Seitenwinkel As Single) As Single
        Dim vA_Grad As Double
        ' Codes 0 to 3 are used as the value itself; other codes give 0.
        Select Case Seitenwinkel
            Case 0 : vA_Grad = 0
            Case 1 : vA_Grad = 1
            Case 2 : vA_Grad = 2
            Case 3 : vA_Grad = 3
        End Select
        ' Each code step lowers the factor by 1/300, so the result only ranges from 1 down to 0.99
        ' for code 3.
        I_V_vA = 1 - (vA_Grad / 300)
    End Function

    ' *** Funktion C_Kon nach DIN V 18599-4 Anhang A.4.2-9 ***
    ' Himmelsrichtung nach DIN V 18599-4 Anhang A.4.2-1
    Public Function Funktion_C_TL_kon(Kontrollsystem As Single, D_Rb As Single, E_m As Single) As Single
        Dim Klassifizierung As Single
        Dim TAG_Wo_Nord_Mittel As Single, TAG_Wo_Sued_Mittel As Single, TAG_Wo_Ostwest_Mittel As Single
        Dim TAG_Wo_Nord_Gering As Single, TAG_Wo_Sued_Gering As Single, TAG_Wo_Ostwest_Gering As Single
        Dim minmalwert_knickpunkt As Single, Minimalwert As Single
        Dim TAG_Hoch As Single, TAG_Gering As Single, summand_2 As Single
        ' D_Rb is sorted into classes: below 2 gives 0, 2 to under 4 gives 1, 4 to under 6 gives
        ' 2, and 6 or more gives 3. Class 0 sets no table values, and the last statement of the
        ' function forces the result to 0 for it.
        If D_Rb < 2 Then Klassifizierung = 0
        If D_Rb >= 2 And D_Rb < 4 Then Klassifizierung = 1
        If D_Rb >= 4 And D_Rb < 6 Then Klassifizierung = 2
        If D_Rb >= 6 Then Klassifizierung = 3

        ' Each class fills one pair of columns for each of three groups, plus the interpolation
        ' base: minmalwert_knickpunkt is the illuminance where the band starts, and Minimalwert is
        ' the band width. The If blocks run in sequence, so a later matching block overwrites an
        ' earlier one.
        Select Case Klassifizierung
            Case Is = 1  ' Gering
                ' Below 300 the illuminance is raised to 300. The following 300-to-500 block then
                ' also matches and overwrites these values, so any E_m under 300 returns the value
                ' at 300.
                If E_m < 300 Then
                    TAG_Wo_Nord_Mittel = 0.5
                    TAG_Wo_Nord_Gering = 0.5
                    TAG_Wo_Sued_Mittel = 0.65
                    TAG_Wo_Sued_Gering = 0.65
                    TAG_Wo_Ostwest_Mittel = 0.71
                    TAG_Wo_Ostwest_Gering = 0.71
                    E_m = 300
                    minmalwert_knickpunkt = 300
                    Minimalwert = 0
                End If
                ' At exactly 500, both this block and the next match, and the next one wins. It
                ' gives the start value of the upper band, which equals the end value of this
                ' band, so the result stays continuous.
                If E_m >= 300 And E_m <= 500 Then
                    TAG_Wo_Nord_Mittel = 0.5
                    TAG_Wo_Sued_Mittel = 0.65
                    TAG_Wo_Ostwest_Mittel = 0.71
                    TAG_Wo_Nord_Gering = 0.47
                    TAG_Wo_Sued_Gering = 0.7
                    TAG_Wo_Ostwest_Gering = 0.74
                    minmalwert_knickpunkt = 300
                    Minimalwert = 200
                End If
                If E_m >= 500 And E_m <= 750 Then
                    TAG_Wo_Nord_Mittel = 0.47
                    TAG_Wo_Sued_Mittel = 0.7
                    TAG_Wo_Ostwest_Mittel = 0.74
                    TAG_Wo_Nord_Gering = 0.44
                    TAG_Wo_Sued_Gering = 0.73
                    TAG_Wo_Ostwest_Gering = 0.76
                    minmalwert_knickpunkt = 500
                    Minimalwert = 250
                End If
                ' Above 750 the illuminance is fixed at 750, and Minimalwert 0 marks the case, so
                ' the result is TAG_Hoch without interpolation. For class 1 with the Nord column
                ' this is 0.44, which matches the 500-to-750 band at 750.
                If E_m > 750 Then
                    TAG_Wo_Nord_Mittel = 0.44
                    TAG_Wo_Nord_Gering = 0.44
                    TAG_Wo_Sued_Mittel = 0.73
                    TAG_Wo_Sued_Gering = 0.73
                    TAG_Wo_Ostwest_Mittel = 0.76
                    TAG_Wo_Ostwest_Gering = 0.76
                    E_m = 750
                    minmalwert_knickpunkt = 750
                    Minimalwert = 0
                End If
            ' Class 2 follows the same scheme with higher values.
            Case Is = 2  ' Mittel
                If E_m < 300 Then
                    TAG_Wo_Nord_Mittel = 0.55
                    TAG_Wo_Nord_Gering = 0.55
                    TAG_Wo_Sued_Mittel = 0.7
                    TAG_Wo_Sued_Gering = 0.7
                    TAG_Wo_Ostwest_Mittel = 0.77
                    TAG_Wo_Ostwest_Gering = 0.77
                    E_m = 300
                    minmalwert_knickpunkt = 300
                    Minimalwert = 0
                End If
                If E_m >= 300 And E_m <= 500 Then
                    TAG_Wo_Nord_Mittel = 0.55
                    TAG_Wo_Sued_Mittel = 0.7
                    TAG_Wo_Ostwest_Mittel = 0.77
                    TAG_Wo_Nord_Gering = 0.52
                    TAG_Wo_Sued_Gering = 0.73
                    TAG_Wo_Ostwest_Gering = 0.78
                    minmalwert_knickpunkt = 300
                    Minimalwert = 200
                End If
                If E_m >= 500 And E_m <= 750 Then
                    TAG_Wo_Nord_Mittel = 0.52
                    TAG_Wo_Sued_Mittel = 0.73
                    TAG_Wo_Ostwest_Mittel = 0.78
                    TAG_Wo_Nord_Gering = 0.49
                    TAG_Wo_Sued_Gering = 0.75
                    TAG_Wo_Ostwest_Gering = 0.79
                    minmalwert_knickpunkt = 500
                    Minimalwert = 250
                End If
                If E_m > 750 Then
                    TAG_Wo_Nord_Mittel = 0.49
                    TAG_Wo_Nord_Gering = 0.49
                    TAG_Wo_Sued_Mittel = 0.75
                    TAG_Wo_Sued_Gering = 0.75
                    TAG_Wo_Ostwest_Mittel = 0.79
                    TAG_Wo_Ostwest_Gering = 0.79
                    E_m = 750
                    minmalwert_knickpunkt = 750
                    Minimalwert = 0
                End If
            ' Class 3 follows the same scheme.
            Case Is = 3 'Hoch
                If E_m < 300 Then
                    TAG_Wo_Nord_Mittel = 0.6
                    TAG_Wo_Nord_Gering = 0.6
                    TAG_Wo_Sued_Mittel = 0.73
                    TAG_Wo_Sued_Gering = 0.73
                    TAG_Wo_Ostwest_Mittel = 0.81
                    TAG_Wo_Ostwest_Gering = 0.81
                    E_m = 300
                    minmalwert_knickpunkt = 300
                    Minimalwert = 0
                End If
                If E_m >= 300 And E_m <= 500 Then
                    TAG_Wo_Nord_Mittel = 0.6
                    TAG_Wo_Sued_Mittel = 0.73
                    TAG_Wo_Ostwest_Mittel = 0.81
                    TAG_Wo_Nord_Gering = 0.57
                    TAG_Wo_Sued_Gering = 0.75
                    TAG_Wo_Ostwest_Gering = 0.81
                    minmalwert_knickpunkt = 300
                    Minimalwert = 200
                End If
                If E_m >= 500 And E_m <= 750 Then
                    TAG_Wo_Nord_Mittel = 0.57
                    TAG_Wo_Sued_Mittel = 0.75
                    TAG_Wo_Ostwest_Mittel = 0.81
                    TAG_Wo_Nord_Gering = 0.54
                    TAG_Wo_Sued_Gering = 0.76
                    TAG_Wo_Ostwest_Gering = 0.81
                    minmalwert_knickpunkt = 500
                    Minimalwert = 250
                End If
                If E_m > 750 Then
                    TAG_Wo_Nord_Mittel = 0.54
                    TAG_Wo_Nord_Gering = 0.54
                    TAG_Wo_Sued_Mittel = 0.76
                    TAG_Wo_Sued_Gering = 0.76
                    TAG_Wo_Ostwest_Mittel = 0.81
                    TAG_Wo_Ostwest_Gering = 0.81
                    E_m = 750
                    minmalwert_knickpunkt = 750
                    Minimalwert = 0
                End If
        End Select

        ' Kontrollsystem picks the column group: 0 the TAG_Wo_Nord pair, 1 the TAG_Wo_Sued pair
        ' and 2 the TAG_Wo_Ostwest pair. Any other code returns 0.
        Select Case Kontrollsystem
            Case Is = 0
                TAG_Hoch = TAG_Wo_Nord_Mittel
                TAG_Gering = TAG_Wo_Nord_Gering
                summand_2 = Minimalwert
                ' Interpolates linearly from TAG_Hoch at the band start to TAG_Gering at the band
                ' end. Example, class 1, code 0, E_m 400: 0.5 − (0.5 − 0.47)/200 × 100 = 0.485.
                Funktion_C_TL_kon = TAG_Hoch - ((TAG_Hoch - TAG_Gering) / summand_2 * (E_m - minmalwert_knickpunkt))
                ' Anpassung Funktion_C_TL_kon, wenn E_m größer 750 lx oder kleiner 300 lx
                If Funktion_C_TL_kon < 0 Then
                    Funktion_C_TL_kon = -1 * Funktion_C_TL_kon
                End If
                ' A zero band width marks E_m above 750; the interpolated value is discarded and
                ' TAG_Hoch is returned.
                If Minimalwert = 0 Then
                    Funktion_C_TL_kon = TAG_Hoch
                End If

            ' Code 1 uses the TAG_Wo_Sued pair. Example, class 3, E_m 400: 0.73 − (0.73 −
            ' 0.75)/200 × 100 = 0.74.
            Case Is = 1
                TAG_Hoch = TAG_Wo_Sued_Mittel
                TAG_Gering = TAG_Wo_Sued_Gering
                summand_2 = Minimalwert
                Funktion_C_TL_kon = TAG_Hoch - ((TAG_Hoch - TAG_Gering) / summand_2 * (E_m - minmalwert_knickpunkt))
                ' Anpassung Funktion_C_TL_kon, wenn E_m größer 750 lx oder kleiner 300 lx
                If Funktion_C_TL_kon < 0 Then
                    Funktion_C_TL_kon = -1 * Funktion_C_TL_kon
                End If
                If Minimalwert = 0 Then
                    Funktion_C_TL_kon = TAG_Hoch
                End If

            ' Code 2 uses the TAG_Wo_Ostwest pair. For class 3 both columns are 0.81 in every
            ' band, so the result is 0.81 at any illuminance.
            Case Is = 2
                TAG_Hoch = TAG_Wo_Ostwest_Mittel
                TAG_Gering = TAG_Wo_Ostwest_Gering
                summand_2 = Minimalwert
                Funktion_C_TL_kon = TAG_Hoch - ((TAG_Hoch - TAG_Gering) / summand_2 * (E_m - minmalwert_knickpunkt))
                ' Anpassung Funktion_C_TL_kon, wenn E_m größer 750 lx oder kleiner 300 lx
                If Funktion_C_TL_kon < 0 Then
                    Funktion_C_TL_kon = -1 * Funktion_C_TL_kon
                End If
                If Minimalwert = 0 Then
                    Funktion_C_TL_kon = TAG_Hoch
                End If

        End Select
        ' *** Wenn Klassifizierung = 0 --> Funktion_C_TL_kon = 0
        If Klassifizierung = 0 Then Funktion_C_TL_kon = 0
    End Function

    ' *** Funktion C_TL_Vers_SNA nach DIN V 18599-4 Anhang A.4.2-6 ***
    ' Himmelsrichtung nach DIN V 18599-4 Anhang A.4.2-1
    Public Function Funktion_C_TL_Vers_SNA(Himmelsrichtung As Single, D_Rb As Single, E_m As Single, teta_eff_SNA As Single) As Single
        Dim C_TL_Vers_Basis_06 As Single, C_TL_Vers_Zusatz_06 As Single
        Dim HP_Abstand As Single, HP_Wert_06 As Single, HP_Wert_07 As Single, HP_Zusatz_06 As Single, HP_Zusatz_07 As Single
        Dim Klasse_SNA As Single
        ' Two coefficients depend on E_m. The base weight falls from 0.89 at 300 to 0.58 at 500
        ' and 0.26 at 750, while the additional weight rises from 0.1 to 0.4 and 0.7. Values
        ' outside 300 to 750 take the end values.
        If E_m < 300 Then C_TL_Vers_Basis_06 = 0.89 : C_TL_Vers_Zusatz_06 = 0.1
        If E_m >= 300 And E_m <= 500 Then
            HP_Wert_06 = 0.89 : HP_Wert_07 = 0.58 : HP_Zusatz_06 = 0.1 : HP_Zusatz_07 = 0.4 : HP_Abstand = 200
            ' Linear interpolation within 300 to 500. Example, E_m 400: base 0.89 − 0.31/200 × 100
            ' = 0.735, and additional 0.1 + 0.3/200 × 100 = 0.25.
            C_TL_Vers_Basis_06 = HP_Wert_06 - ((HP_Wert_06 - HP_Wert_07) / HP_Abstand * (E_m - 300))
            C_TL_Vers_Zusatz_06 = HP_Zusatz_06 - ((HP_Zusatz_06 - HP_Zusatz_07) / HP_Abstand * (E_m - 300))
            If C_TL_Vers_Basis_06 < 0 Then C_TL_Vers_Basis_06 = -1 * C_TL_Vers_Basis_06
            If C_TL_Vers_Zusatz_06 < 0 Then C_TL_Vers_Zusatz_06 = -1 * C_TL_Vers_Zusatz_06
        End If
        ' The 500-to-750 band; at exactly 500 both bands run and give the same 0.58 and 0.4.
        If E_m >= 500 And E_m <= 750 Then
            HP_Wert_06 = 0.58 : HP_Wert_07 = 0.26 : HP_Zusatz_06 = 0.4 : HP_Zusatz_07 = 0.7 : HP_Abstand = 250
            C_TL_Vers_Basis_06 = HP_Wert_06 - ((HP_Wert_06 - HP_Wert_07) / HP_Abstand * (E_m - 500))
            C_TL_Vers_Zusatz_06 = HP_Zusatz_06 - ((HP_Zusatz_06 - HP_Zusatz_07) / HP_Abstand * (E_m - 500))
            If C_TL_Vers_Basis_06 < 0 Then C_TL_Vers_Basis_06 = -1 * C_TL_Vers_Basis_06
            If C_TL_Vers_Zusatz_06 < 0 Then C_TL_Vers_Zusatz_06 = -1 * C_TL_Vers_Zusatz_06
        End If
        If E_m > 750 Then C_TL_Vers_Basis_06 = 0.26 : C_TL_Vers_Zusatz_06 = 0.7
        ' Himmelsrichtung codes map to a scaling class: −7, −3 and −1 give 0.75; −6 and −4 give
        ' 0.85; −5, −2 and 0 give 1. Any other code leaves 0, which makes both exponential terms 0
        ' and the whole factor 0.
        Select Case Himmelsrichtung
            Case Is = -7, -3, -1 : Klasse_SNA = 0.75
            Case Is = -6, -4 : Klasse_SNA = 0.85
            Case Is = -5, -2, 0 : Klasse_SNA = 1
        End Select

        ' Sums two saturating terms of the form 2/(1 + e^(−k·x)) − 1 with x = D_Rb × teta_eff_SNA
        ' × class, each rising from 0 at x = 0 toward 1 for positive x, weighted by the two
        ' coefficients. Example, x = 2 and E_m 500: 0.58 × 0.905 + 0.4 × 0.462 ≈ 0.71.
        Funktion_C_TL_Vers_SNA = C_TL_Vers_Basis_06 * ((2 / (1 + Math.Exp(-1.5 * D_Rb * teta_eff_SNA * Klasse_SNA))) - 1) +
                                 C_TL_Vers_Zusatz_06 * ((2 / (1 + Math.Exp(-0.5 * D_Rb * teta_eff_SNA * Klasse_SNA))) - 1)

    End Function

    ' *** Tabelle 9 A.4.2.-8 Tageslichtversorgungsfaktoren ***
    ' *** Himmelsrichtung (klassifiziert) Süd bzw. Südwest bis Südost ***
    ' Tageslichtversorgungsfaktoren C_Tl_Vers_SA
    Public Function Tabelle_9_Sued(Klassifizierung As Single, E_m As Single, teta_eff_SNA As Single) As Single
        ' Class 0 returns 0 at once. Otherwise the function reads two rows of support values per
        ' class, one for each end of the illuminance band, and interpolates first over E_m and
        ' then over the angle.
        If Klassifizierung = 0 Then Exit Function
        ' Illuminance above 750 is capped before the class tables are read.
        If E_m > 750 Then E_m = 750
        Dim Klasse_SA_06 As Single, Klasse_SA_07 As Single, Klasse_SA_08 As Single, Klasse_SA_09 As Single, Klasse_SA_10 As Single, Klasse_SA_12 As Single, Klasse_SA_15 As Single, Klasse_SA_20 As Single

        ' *** Festlegung Anteil Arbeitszeit, an dem im Nutzungsprofil Beleuchtung erforderlich ist ***
        Dim E_m_HP_06 As Single, E_m_HP_07 As Single, E_m_HP_08 As Single, E_m_HP_09 As Single, E_m_HP_10 As Single, E_m_HP_12 As Single, E_m_HP_15 As Single, E_m_HP_20 As Single
        Dim E_m_HP_Wert As Single, E_m_HP_Werteabstand As Single
        Select Case Klassifizierung
            Case Is = 0
                E_m_HP_06 = Klasse_SA_06 = 0
                E_m_HP_07 = Klasse_SA_07 = 0
                E_m_HP_08 = Klasse_SA_08 = 0
                E_m_HP_09 = Klasse_SA_09 = 0
                E_m_HP_10 = Klasse_SA_10 = 0
                E_m_HP_12 = Klasse_SA_12 = 0
                E_m_HP_15 = Klasse_SA_15 = 0
                E_m_HP_20 = Klasse_SA_20 = 0
                E_m = 0
                E_m_HP_Wert = 0
                E_m_HP_Werteabstand = 0

            Case Is = 1
                If E_m < 300 Then
                    E_m_HP_06 = Klasse_SA_06 = 0.2
                    E_m_HP_07 = Klasse_SA_07 = 0.39
                    E_m_HP_08 = Klasse_SA_08 = 0.55
                    E_m_HP_09 = Klasse_SA_09 = 0.67
                    E_m_HP_10 = Klasse_SA_10 = 0.76
                    E_m_HP_12 = Klasse_SA_12 = 0.82
                    E_m_HP_15 = Klasse_SA_15 = 0.87
                    E_m_HP_20 = Klasse_SA_20 = 0.9
                    E_m = 300
                    E_m_HP_Wert = 300
                    E_m_HP_Werteabstand = 0
                End If
                ' In the 300-to-500 band, the E_m_HP_nn values hold the row at 300 and the
                ' Klasse_SA_nn values the row at 500, with E_m_HP_Wert 300 as the start and 200 as
                ' the width. Values below 300 are set to 300 in the block above, so they also land
                ' here.
                If E_m >= 300 And E_m <= 500 Then
                    E_m_HP_06 = 0.2
                    E_m_HP_07 = 0.39
                    E_m_HP_08 = 0.55
                    E_m_HP_09 = 0.67
                    E_m_HP_10 = 0.76
                    E_m_HP_12 = 0.82
                    E_m_HP_15 = 0.87
                    E_m_HP_20 = 0.9
                    Klasse_SA_06 = 0.16
                    Klasse_SA_07 = 0.3
                    Klasse_SA_08 = 0.43
                    Klasse_SA_09 = 0.53
                    Klasse_SA_10 = 0.61
                    Klasse_SA_12 = 0.68
                    Klasse_SA_15 = 0.72
                    Klasse_SA_20 = 0.76
                    E_m_HP_Wert = 300
                    E_m_HP_Werteabstand = 200
                End If
                ' The 500-to-750 band uses the rows at 500 and 750, with start 500 and width 250.
                ' At exactly 500 this block replaces the previous one.
                If E_m >= 500 And E_m <= 750 Then
                    E_m_HP_06 = 0.16
                    E_m_HP_07 = 0.3
                    E_m_HP_08 = 0.43
                    E_m_HP_09 = 0.53
                    E_m_HP_10 = 0.61
                    E_m_HP_12 = 0.68
                    E_m_HP_15 = 0.72
                    E_m_HP_20 = 0.76
                    Klasse_SA_06 = 0.11
                    Klasse_SA_07 = 0.21
                    Klasse_SA_08 = 0.31
                    Klasse_SA_09 = 0.39
                    Klasse_SA_10 = 0.46
                    Klasse_SA_12 = 0.52
                    Klasse_SA_15 = 0.58
                    Klasse_SA_20 = 0.62
                    E_m_HP_Wert = 500
                    E_m_HP_Werteabstand = 250
                End If
                If E_m > 750 Then
                    E_m_HP_06 = Klasse_SA_06 = 0.11
                    E_m_HP_07 = Klasse_SA_07 = 0.21
                    E_m_HP_08 = Klasse_SA_08 = 0.31
                    E_m_HP_09 = Klasse_SA_09 = 0.39
                    E_m_HP_10 = Klasse_SA_10 = 0.46
                    E_m_HP_12 = Klasse_SA_12 = 0.52
                    E_m_HP_15 = Klasse_SA_15 = 0.58
                    E_m_HP_20 = Klasse_SA_20 = 0.62
                    E_m = 750
                    E_m_HP_Wert = 750
                    E_m_HP_Werteabstand = 0
                End If

            Case Is = 2
                If E_m < 300 Then
                    E_m_HP_06 = Klasse_SA_06 = 0.33
                    E_m_HP_07 = Klasse_SA_07 = 0.59
                    E_m_HP_08 = Klasse_SA_08 = 0.76
                    E_m_HP_09 = Klasse_SA_09 = 0.85
                    E_m_HP_10 = Klasse_SA_10 = 0.9
                    E_m_HP_12 = Klasse_SA_12 = 0.93
                    E_m_HP_15 = Klasse_SA_15 = 0.95
                    E_m_HP_20 = Klasse_SA_20 = 0.96
                    E_m = 300
                    E_m_HP_Wert = 300
                    E_m_HP_Werteabstand = 0
                End If
                If E_m >= 300 And E_m <= 500 Then
                    E_m_HP_06 = 0.33
                    E_m_HP_07 = 0.59
                    E_m_HP_08 = 0.76
                    E_m_HP_09 = 0.85
                    E_m_HP_10 = 0.9
                    E_m_HP_12 = 0.93
                    E_m_HP_15 = 0.95
                    E_m_HP_20 = 0.96
                    Klasse_SA_06 = 0.26
                    Klasse_SA_07 = 0.47
                    Klasse_SA_08 = 0.61
                    Klasse_SA_09 = 0.71
                    Klasse_SA_10 = 0.78
                    Klasse_SA_12 = 0.82
                    Klasse_SA_15 = 0.86
                    Klasse_SA_20 = 0.88
                    E_m_HP_Wert = 300
                    E_m_HP_Werteabstand = 200
                End If
                If E_m >= 500 And E_m <= 750 Then
                    E_m_HP_06 = 0.26
                    E_m_HP_07 = 0.47
                    E_m_HP_08 = 0.61
                    E_m_HP_09 = 0.71
                    E_m_HP_10 = 0.78
                    E_m_HP_12 = 0.82
                    E_m_HP_15 = 0.86
                    E_m_HP_20 = 0.88
                    Klasse_SA_06 = 0.18
                    Klasse_SA_07 = 0.34
                    Klasse_SA_08 = 0.46
                    Klasse_SA_09 = 0.56
                    Klasse_SA_10 = 0.64
                    Klasse_SA_12 = 0.7
                    Klasse_SA_15 = 0.75
                    Klasse_SA_20 = 0.79
                    E_m_HP_Wert = 500
                    E_m_HP_Werteabstand = 250
                End If
                If E_m > 750 Then
                    E_m_HP_06 = Klasse_SA_06 = 0.18
                    E_m_HP_07 = Klasse_SA_07 = 0.34
                    E_m_HP_08 = Klasse_SA_08 = 0.46
                    E_m_HP_09 = Klasse_SA_09 = 0.56
                    E_m_HP_10 = Klasse_SA_10 = 0.64
                    E_m_HP_12 = Klasse_SA_12 = 0.7
                    E_m_HP_15 = Klasse_SA_15 = 0.75
                    E_m_HP_20 = Klasse_SA_20 = 0.79
                    E_m = 750
                    E_m_HP_Wert = 750
                    E_m_HP_Werteabstand = 0
                End If

            Case Is = 3
                If E_m < 300 Then
                    E_m_HP_06 = Klasse_SA_06 = 0.5
                    E_m_HP_07 = Klasse_SA_07 = 0.78
                    E_m_HP_08 = Klasse_SA_08 = 0.9
                    E_m_HP_09 = Klasse_SA_09 = 0.94
                    E_m_HP_10 = Klasse_SA_10 = 0.96
                    E_m_HP_12 = Klasse_SA_12 = 0.97
                    E_m_HP_15 = Klasse_SA_15 = 0.98
                    E_m_HP_20 = Klasse_SA_20 = 0.98
                    E_m = 300
                    E_m_HP_Wert = 300
                    E_m_HP_Werteabstand = 0
                End If
                If E_m >= 300 And E_m <= 500 Then
                    E_m_HP_06 = 0.5
                    E_m_HP_07 = 0.78
                    E_m_HP_08 = 0.9
                    E_m_HP_09 = 0.94
                    E_m_HP_10 = 0.96
                    E_m_HP_12 = 0.97
                    E_m_HP_15 = 0.98
                    E_m_HP_20 = 0.98
                    Klasse_SA_06 = 0.39
                    Klasse_SA_07 = 0.64
                    Klasse_SA_08 = 0.76
                    Klasse_SA_09 = 0.84
                    Klasse_SA_10 = 0.88
                    Klasse_SA_12 = 0.91
                    Klasse_SA_15 = 0.93
                    Klasse_SA_20 = 0.95
                    E_m_HP_Wert = 300
                    E_m_HP_Werteabstand = 200
                End If
                If E_m >= 500 And E_m <= 750 Then
                    E_m_HP_06 = 0.39
                    E_m_HP_07 = 0.64
                    E_m_HP_08 = 0.76
                    E_m_HP_09 = 0.84
                    E_m_HP_10 = 0.88
                    E_m_HP_12 = 0.91
                    E_m_HP_15 = 0.93
                    E_m_HP_20 = 0.95
                    Klasse_SA_06 = 0.28
                    Klasse_SA_07 = 0.48
                    Klasse_SA_08 = 0.62
                    Klasse_SA_09 = 0.72
                    Klasse_SA_10 = 0.79
                    Klasse_SA_12 = 0.84
                    Klasse_SA_15 = 0.88
                    Klasse_SA_20 = 0.91
                    E_m_HP_Wert = 500
                    E_m_HP_Werteabstand = 250
                End If
                If E_m > 750 Then
                    E_m_HP_06 = Klasse_SA_06 = 0.28
                    E_m_HP_07 = Klasse_SA_07 = 0.48
                    E_m_HP_08 = Klasse_SA_08 = 0.62
                    E_m_HP_09 = Klasse_SA_09 = 0.72
                    E_m_HP_10 = Klasse_SA_10 = 0.79
                    E_m_HP_12 = Klasse_SA_12 = 0.84
                    E_m_HP_15 = Klasse_SA_15 = 0.88
                    E_m_HP_20 = Klasse_SA_20 = 0.91
                    E_m = 750
                    E_m_HP_Wert = 750
                    E_m_HP_Werteabstand = 0
                End If
        End Select

        ' *** Festlegung von Abschirmwinkel in Grad, des effektiven Abschirmwinkels: Sonnenschutzmaßnahmen. Aus DIN V 18599-4 Tabelle 32 ***
        teta_eff_SNA *= 100

        ' Bestimmung der Stützstellen für den Bereich 300 bis 750 LUX
        Dim X_Wert_06_HP As Single, Y_Wert_06_HP As Single, X_Wert_07_HP As Single, Y_Wert_07_HP As Single, HP_Abstand As Single, teta_Abstand As Single
        Dim C_TL_Vers_SA_06 As Single, C_TL_Vers_SA_07 As Single

        ' The angle was multiplied by 100 just above, so a stored 0.35 becomes 35 and selects the
        ' 30-to-40 case. Values below 10 return 0, and values above 80 match no case and also
        ' return 0. A boundary value such as 20 goes to the lower case, because Select Case takes
        ' the first match.
        Select Case teta_eff_SNA
            Case Is < 10
                Tabelle_9_Sued = 0
            Case 10 To 20
                X_Wert_06_HP = E_m_HP_06 : X_Wert_07_HP = Klasse_SA_06 : Y_Wert_06_HP = E_m_HP_07 : Y_Wert_07_HP = Klasse_SA_07 : HP_Abstand = E_m_HP_Werteabstand : teta_Abstand = 10
                ' Each case first interpolates two adjacent columns over illuminance:
                ' C_TL_Vers_SA_06 for the lower column and C_TL_Vers_SA_07 for the next, with
                ' E_m_HP_Wert as the start and E_m_HP_Werteabstand as the width.
                C_TL_Vers_SA_06 = X_Wert_06_HP - ((X_Wert_06_HP - X_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                C_TL_Vers_SA_07 = Y_Wert_06_HP - ((Y_Wert_06_HP - Y_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                ' The two column values are then blended linearly across the 10-unit angle step of
                ' this case.
                Tabelle_9_Sued = C_TL_Vers_SA_07 - ((C_TL_Vers_SA_07 - C_TL_Vers_SA_06) / teta_Abstand * (teta_eff_SNA - 10))

                If Tabelle_9_Sued < 0 Then Tabelle_9_Sued = -1 * Tabelle_9_Sued
            Case 20 To 30
                ' Each following angle step shifts one column to the right; the 70-to-80 case
                ' finally pairs the columns for 15 and 20.
                X_Wert_06_HP = E_m_HP_07 : X_Wert_07_HP = Klasse_SA_07 : Y_Wert_06_HP = E_m_HP_08 : Y_Wert_07_HP = Klasse_SA_08 : HP_Abstand = E_m_HP_Werteabstand : teta_Abstand = 10
                C_TL_Vers_SA_06 = X_Wert_06_HP - ((X_Wert_06_HP - X_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                C_TL_Vers_SA_07 = Y_Wert_06_HP - ((Y_Wert_06_HP - Y_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                Tabelle_9_Sued = C_TL_Vers_SA_07 - ((C_TL_Vers_SA_07 - C_TL_Vers_SA_06) / teta_Abstand * (teta_eff_SNA - 20))

                If Tabelle_9_Sued < 0 Then Tabelle_9_Sued = -1 * Tabelle_9_Sued
            Case 30 To 40
                X_Wert_06_HP = E_m_HP_08 : X_Wert_07_HP = Klasse_SA_08 : Y_Wert_06_HP = E_m_HP_09 : Y_Wert_07_HP = Klasse_SA_09 : HP_Abstand = E_m_HP_Werteabstand : teta_Abstand = 10
                C_TL_Vers_SA_06 = X_Wert_06_HP - ((X_Wert_06_HP - X_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                C_TL_Vers_SA_07 = Y_Wert_06_HP - ((Y_Wert_06_HP - Y_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                Tabelle_9_Sued = C_TL_Vers_SA_07 - ((C_TL_Vers_SA_07 - C_TL_Vers_SA_06) / teta_Abstand * (teta_eff_SNA - 30))

                If Tabelle_9_Sued < 0 Then Tabelle_9_Sued = -1 * Tabelle_9_Sued
            Case 40 To 50
                X_Wert_06_HP = E_m_HP_09 : X_Wert_07_HP = Klasse_SA_09 : Y_Wert_06_HP = E_m_HP_10 : Y_Wert_07_HP = Klasse_SA_10 : HP_Abstand = E_m_HP_Werteabstand : teta_Abstand = 10
                C_TL_Vers_SA_06 = X_Wert_06_HP - ((X_Wert_06_HP - X_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                C_TL_Vers_SA_07 = Y_Wert_06_HP - ((Y_Wert_06_HP - Y_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                Tabelle_9_Sued = C_TL_Vers_SA_07 - ((C_TL_Vers_SA_07 - C_TL_Vers_SA_06) / teta_Abstand * (teta_eff_SNA - 40))

                If Tabelle_9_Sued < 0 Then Tabelle_9_Sued = -1 * Tabelle_9_Sued
            Case 50 To 60
                X_Wert_06_HP = E_m_HP_10 : X_Wert_07_HP = Klasse_SA_10 : Y_Wert_06_HP = E_m_HP_12 : Y_Wert_07_HP = Klasse_SA_12 : HP_Abstand = E_m_HP_Werteabstand : teta_Abstand = 10
                C_TL_Vers_SA_06 = X_Wert_06_HP - ((X_Wert_06_HP - X_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                C_TL_Vers_SA_07 = Y_Wert_06_HP - ((Y_Wert_06_HP - Y_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                Tabelle_9_Sued = C_TL_Vers_SA_07 - ((C_TL_Vers_SA_07 - C_TL_Vers_SA_06) / teta_Abstand * (teta_eff_SNA - 50))

                If Tabelle_9_Sued < 0 Then Tabelle_9_Sued = -1 * Tabelle_9_Sued
            Case 60 To 70
                X_Wert_06_HP = E_m_HP_12 : X_Wert_07_HP = Klasse_SA_12 : Y_Wert_06_HP = E_m_HP_15 : Y_Wert_07_HP = Klasse_SA_15 : HP_Abstand = E_m_HP_Werteabstand : teta_Abstand = 10
                C_TL_Vers_SA_06 = X_Wert_06_HP - ((X_Wert_06_HP - X_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                C_TL_Vers_SA_07 = Y_Wert_06_HP - ((Y_Wert_06_HP - Y_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                Tabelle_9_Sued = C_TL_Vers_SA_07 - ((C_TL_Vers_SA_07 - C_TL_Vers_SA_06) / teta_Abstand * (teta_eff_SNA - 60))

                If Tabelle_9_Sued < 0 Then Tabelle_9_Sued = -1 * Tabelle_9_Sued
            Case 70 To 80
                X_Wert_06_HP = E_m_HP_15 : X_Wert_07_HP = Klasse_SA_15 : Y_Wert_06_HP = E_m_HP_20 : Y_Wert_07_HP = Klasse_SA_20 : HP_Abstand = E_m_HP_Werteabstand : teta_Abstand = 10
                C_TL_Vers_SA_06 = X_Wert_06_HP - ((X_Wert_06_HP - X_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                C_TL_Vers_SA_07 = Y_Wert_06_HP - ((Y_Wert_06_HP - Y_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                Tabelle_9_Sued = C_TL_Vers_SA_07 - ((C_TL_Vers_SA_07 - C_TL_Vers_SA_06) / teta_Abstand * (teta_eff_SNA - 70))

                If Tabelle_9_Sued < 0 Then Tabelle_9_Sued = -1 * Tabelle_9_Sued
        End Select

    End Function

    ' *** Tabelle 9 A.4.2.-8 Tageslichtversorgungsfaktoren ***
    ' *** Himmelsrichtung (klassifiziert) Ost bzw. Südosten bis Nordosten ***
    Public Function Tabelle_9_OstWest(Klassifizierung As Single, E_m As Single, teta_eff_SNA As Single) As Single
        ' Follows the same procedure as Tabelle_9_Sued with the support values of this orientation
        ' group. Class 0 returns 0, E_m is capped at 750 and raised to 300 when below it, and the
        ' result is interpolated over illuminance and over the angle scaled by 100.
        If Klassifizierung = 0 Then Exit Function
        If E_m > 750 Then E_m = 750
        Dim Klasse_SA_06 As Single, Klasse_SA_07 As Single, Klasse_SA_08 As Single, Klasse_SA_09 As Single, Klasse_SA_10 As Single, Klasse_SA_12 As Single, Klasse_SA_15 As Single, Klasse_SA_20 As Single

        ' *** Festlegung Anteil Arbeitszeit, an dem im Nutzungsprofil Beleuchtung erforderlich ist ***
        Dim E_m_HP_06 As Single, E_m_HP_07 As Single, E_m_HP_08 As Single, E_m_HP_09 As Single, E_m_HP_10 As Single, E_m_HP_12 As Single, E_m_HP_15 As Single, E_m_HP_20 As Single
        Dim E_m_HP_Wert As Single, E_m_HP_Werteabstand As Single
        Select Case Klassifizierung
            Case Is = 0
                E_m_HP_06 = Klasse_SA_06 = 0
                E_m_HP_07 = Klasse_SA_07 = 0
                E_m_HP_08 = Klasse_SA_08 = 0
                E_m_HP_09 = Klasse_SA_09 = 0
                E_m_HP_10 = Klasse_SA_10 = 0
                E_m_HP_12 = Klasse_SA_12 = 0
                E_m_HP_15 = Klasse_SA_15 = 0
                E_m_HP_20 = Klasse_SA_20 = 0
                E_m = 0
                E_m_HP_Wert = 0
                E_m_HP_Werteabstand = 0

            Case Is = 1
                If E_m < 300 Then
                    E_m_HP_06 = Klasse_SA_06 = 0.17
                    E_m_HP_07 = Klasse_SA_07 = 0.34
                    E_m_HP_08 = Klasse_SA_08 = 0.48
                    E_m_HP_09 = Klasse_SA_09 = 0.6
                    E_m_HP_10 = Klasse_SA_10 = 0.69
                    E_m_HP_12 = Klasse_SA_12 = 0.76
                    E_m_HP_15 = Klasse_SA_15 = 0.82
                    E_m_HP_20 = Klasse_SA_20 = 0.86
                    E_m = 300
                    E_m_HP_Wert = 300
                    E_m_HP_Werteabstand = 0
                End If
                ' Class 1 rows at 300 and 500; the following blocks repeat this pattern for the
                ' 500-to-750 band and for classes 2 and 3.
                If E_m >= 300 And E_m <= 500 Then
                    E_m_HP_06 = 0.17
                    E_m_HP_07 = 0.34
                    E_m_HP_08 = 0.48
                    E_m_HP_09 = 0.6
                    E_m_HP_10 = 0.69
                    E_m_HP_12 = 0.76
                    E_m_HP_15 = 0.82
                    E_m_HP_20 = 0.86
                    Klasse_SA_06 = 0.14
                    Klasse_SA_07 = 0.26
                    Klasse_SA_08 = 0.38
                    Klasse_SA_09 = 0.47
                    Klasse_SA_10 = 0.55
                    Klasse_SA_12 = 0.62
                    Klasse_SA_15 = 0.67
                    Klasse_SA_20 = 0.72
                    E_m_HP_Wert = 300
                    E_m_HP_Werteabstand = 200
                End If
                If E_m >= 500 And E_m <= 750 Then
                    E_m_HP_06 = 0.14
                    E_m_HP_07 = 0.26
                    E_m_HP_08 = 0.38
                    E_m_HP_09 = 0.47
                    E_m_HP_10 = 0.55
                    E_m_HP_12 = 0.62
                    E_m_HP_15 = 0.67
                    E_m_HP_20 = 0.72
                    Klasse_SA_06 = 0.09
                    Klasse_SA_07 = 0.18
                    Klasse_SA_08 = 0.27
                    Klasse_SA_09 = 0.34
                    Klasse_SA_10 = 0.41
                    Klasse_SA_12 = 0.47
                    Klasse_SA_15 = 0.52
                    Klasse_SA_20 = 0.57
                    E_m_HP_Wert = 500
                    E_m_HP_Werteabstand = 250
                End If
                If E_m > 750 Then
                    E_m_HP_06 = Klasse_SA_06 = 0.09
                    E_m_HP_07 = Klasse_SA_07 = 0.18
                    E_m_HP_08 = Klasse_SA_08 = 0.27
                    E_m_HP_09 = Klasse_SA_09 = 0.34
                    E_m_HP_10 = Klasse_SA_10 = 0.41
                    E_m_HP_12 = Klasse_SA_12 = 0.47
                    E_m_HP_15 = Klasse_SA_15 = 0.52
                    E_m_HP_20 = Klasse_SA_20 = 0.57
                    E_m = 750
                    E_m_HP_Wert = 750
                    E_m_HP_Werteabstand = 0
                End If

            Case Is = 2
                If E_m < 300 Then
                    E_m_HP_06 = Klasse_SA_06 = 0.29
                    E_m_HP_07 = Klasse_SA_07 = 0.52
                    E_m_HP_08 = Klasse_SA_08 = 0.69
                    E_m_HP_09 = Klasse_SA_09 = 0.8
                    E_m_HP_10 = Klasse_SA_10 = 0.87
                    E_m_HP_12 = Klasse_SA_12 = 0.91
                    E_m_HP_15 = Klasse_SA_15 = 0.93
                    E_m_HP_20 = Klasse_SA_20 = 0.95
                    E_m = 300
                    E_m_HP_Wert = 300
                    E_m_HP_Werteabstand = 0
                End If
                If E_m >= 300 And E_m <= 500 Then
                    E_m_HP_06 = 0.29
                    E_m_HP_07 = 0.52
                    E_m_HP_08 = 0.69
                    E_m_HP_09 = 0.8
                    E_m_HP_10 = 0.87
                    E_m_HP_12 = 0.91
                    E_m_HP_15 = 0.93
                    E_m_HP_20 = 0.95
                    Klasse_SA_06 = 0.22
                    Klasse_SA_07 = 0.41
                    Klasse_SA_08 = 0.55
                    Klasse_SA_09 = 0.66
                    Klasse_SA_10 = 0.73
                    Klasse_SA_12 = 0.78
                    Klasse_SA_15 = 0.82
                    Klasse_SA_20 = 0.85
                    E_m_HP_Wert = 300
                    E_m_HP_Werteabstand = 200
                End If
                If E_m >= 500 And E_m <= 750 Then
                    E_m_HP_06 = 0.22
                    E_m_HP_07 = 0.41
                    E_m_HP_08 = 0.55
                    E_m_HP_09 = 0.66
                    E_m_HP_10 = 0.73
                    E_m_HP_12 = 0.78
                    E_m_HP_15 = 0.82
                    E_m_HP_20 = 0.85
                    Klasse_SA_06 = 0.15
                    Klasse_SA_07 = 0.29
                    Klasse_SA_08 = 0.41
                    Klasse_SA_09 = 0.5
                    Klasse_SA_10 = 0.58
                    Klasse_SA_12 = 0.64
                    Klasse_SA_15 = 0.7
                    Klasse_SA_20 = 0.74
                    E_m_HP_Wert = 500
                    E_m_HP_Werteabstand = 250
                End If
                If E_m > 750 Then
                    E_m_HP_06 = Klasse_SA_06 = 0.15
                    E_m_HP_07 = Klasse_SA_07 = 0.29
                    E_m_HP_08 = Klasse_SA_08 = 0.41
                    E_m_HP_09 = Klasse_SA_09 = 0.5
                    E_m_HP_10 = Klasse_SA_10 = 0.58
                    E_m_HP_12 = Klasse_SA_12 = 0.64
                    E_m_HP_15 = Klasse_SA_15 = 0.7
                    E_m_HP_20 = Klasse_SA_20 = 0.74
                    E_m = 750
                    E_m_HP_Wert = 750
                    E_m_HP_Werteabstand = 0
                End If

            Case Is = 3
                If E_m < 300 Then
                    E_m_HP_06 = Klasse_SA_06 = 0.44
                    E_m_HP_07 = Klasse_SA_07 = 0.72
                    E_m_HP_08 = Klasse_SA_08 = 0.86
                    E_m_HP_09 = Klasse_SA_09 = 0.92
                    E_m_HP_10 = Klasse_SA_10 = 0.95
                    E_m_HP_12 = Klasse_SA_12 = 0.96
                    E_m_HP_15 = Klasse_SA_15 = 0.97
                    E_m_HP_20 = Klasse_SA_20 = 0.98
                    E_m = 300
                    E_m_HP_Wert = 300
                    E_m_HP_Werteabstand = 0
                End If
                If E_m >= 300 And E_m <= 500 Then
                    E_m_HP_06 = 0.44
                    E_m_HP_07 = 0.72
                    E_m_HP_08 = 0.86
                    E_m_HP_09 = 0.92
                    E_m_HP_10 = 0.95
                    E_m_HP_12 = 0.96
                    E_m_HP_15 = 0.97
                    E_m_HP_20 = 0.98
                    Klasse_SA_06 = 0.34
                    Klasse_SA_07 = 0.58
                    Klasse_SA_08 = 0.72
                    Klasse_SA_09 = 0.8
                    Klasse_SA_10 = 0.85
                    Klasse_SA_12 = 0.89
                    Klasse_SA_15 = 0.91
                    Klasse_SA_20 = 0.93
                    E_m_HP_Wert = 300
                    E_m_HP_Werteabstand = 200
                End If
                If E_m >= 500 And E_m <= 750 Then
                    E_m_HP_06 = 0.34
                    E_m_HP_07 = 0.58
                    E_m_HP_08 = 0.72
                    E_m_HP_09 = 0.8
                    E_m_HP_10 = 0.85
                    E_m_HP_12 = 0.89
                    E_m_HP_15 = 0.91
                    E_m_HP_20 = 0.93
                    Klasse_SA_06 = 0.24
                    Klasse_SA_07 = 0.43
                    Klasse_SA_08 = 0.57
                    Klasse_SA_09 = 0.67
                    Klasse_SA_10 = 0.74
                    Klasse_SA_12 = 0.8
                    Klasse_SA_15 = 0.84
                    Klasse_SA_20 = 0.87
                    E_m_HP_Wert = 500
                    E_m_HP_Werteabstand = 250
                End If
                If E_m > 750 Then
                    E_m_HP_06 = Klasse_SA_06 = 0.24
                    E_m_HP_07 = Klasse_SA_07 = 0.43
                    E_m_HP_08 = Klasse_SA_08 = 0.57
                    E_m_HP_09 = Klasse_SA_09 = 0.67
                    E_m_HP_10 = Klasse_SA_10 = 0.74
                    E_m_HP_12 = Klasse_SA_12 = 0.8
                    E_m_HP_15 = Klasse_SA_15 = 0.84
                    E_m_HP_20 = Klasse_SA_20 = 0.87
                    E_m = 750
                    E_m_HP_Wert = 750
                    E_m_HP_Werteabstand = 0
                End If
        End Select

        ' *** Festlegung von Abschirmwinkel in Grad, des effektiven Abschirmwinkels: Sonnenschutzmaßnahmen. Aus DIN V 18599-4 Tabelle 32 ***
        teta_eff_SNA *= 100

        ' Bestimmung der Stützstellen für den Bereich 300 bis 750 LUX
        Dim X_Wert_06_HP As Single, Y_Wert_06_HP As Single, X_Wert_07_HP As Single, Y_Wert_07_HP As Single, HP_Abstand As Single, teta_Abstand As Single
        Dim C_TL_Vers_SA_06 As Single, C_TL_Vers_SA_07 As Single

        ' The angle cases match those in Tabelle_9_Sued: values below 10 and above 80 return 0,
        ' and each 10-unit step blends two adjacent columns.
        Select Case teta_eff_SNA
            Case Is < 10
                Tabelle_9_OstWest = 0
            Case 10 To 20
                X_Wert_06_HP = E_m_HP_06 : X_Wert_07_HP = Klasse_SA_06 : Y_Wert_06_HP = E_m_HP_07 : Y_Wert_07_HP = Klasse_SA_07 : HP_Abstand = E_m_HP_Werteabstand : teta_Abstand = 10
                ' Example, class 1, E_m 400, scaled angle 15: the lower column is 0.17 − (0.17 −
                ' 0.14)/200 × 100 = 0.155 and the next is 0.34 − (0.34 − 0.26)/200 × 100 = 0.30.
                ' The midpoint of the step lies halfway between them, at 0.2275.
                C_TL_Vers_SA_06 = X_Wert_06_HP - ((X_Wert_06_HP - X_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                C_TL_Vers_SA_07 = Y_Wert_06_HP - ((Y_Wert_06_HP - Y_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                Tabelle_9_OstWest = C_TL_Vers_SA_07 - ((C_TL_Vers_SA_07 - C_TL_Vers_SA_06) / teta_Abstand * (teta_eff_SNA - 10))

                If Tabelle_9_OstWest < 0 Then Tabelle_9_OstWest = -1 * Tabelle_9_OstWest
            Case 20 To 30
                X_Wert_06_HP = E_m_HP_07 : X_Wert_07_HP = Klasse_SA_07 : Y_Wert_06_HP = E_m_HP_08 : Y_Wert_07_HP = Klasse_SA_08 : HP_Abstand = E_m_HP_Werteabstand : teta_Abstand = 10
                C_TL_Vers_SA_06 = X_Wert_06_HP - ((X_Wert_06_HP - X_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                C_TL_Vers_SA_07 = Y_Wert_06_HP - ((Y_Wert_06_HP - Y_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                Tabelle_9_OstWest = C_TL_Vers_SA_07 - ((C_TL_Vers_SA_07 - C_TL_Vers_SA_06) / teta_Abstand * (teta_eff_SNA - 20))

                If Tabelle_9_OstWest < 0 Then Tabelle_9_OstWest = -1 * Tabelle_9_OstWest
            Case 30 To 40
                X_Wert_06_HP = E_m_HP_08 : X_Wert_07_HP = Klasse_SA_08 : Y_Wert_06_HP = E_m_HP_09 : Y_Wert_07_HP = Klasse_SA_09 : HP_Abstand = E_m_HP_Werteabstand : teta_Abstand = 10
                C_TL_Vers_SA_06 = X_Wert_06_HP - ((X_Wert_06_HP - X_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                C_TL_Vers_SA_07 = Y_Wert_06_HP - ((Y_Wert_06_HP - Y_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                Tabelle_9_OstWest = C_TL_Vers_SA_07 - ((C_TL_Vers_SA_07 - C_TL_Vers_SA_06) / teta_Abstand * (teta_eff_SNA - 30))

                If Tabelle_9_OstWest < 0 Then Tabelle_9_OstWest = -1 * Tabelle_9_OstWest
            Case 40 To 50
                X_Wert_06_HP = E_m_HP_09 : X_Wert_07_HP = Klasse_SA_09 : Y_Wert_06_HP = E_m_HP_10 : Y_Wert_07_HP = Klasse_SA_10 : HP_Abstand = E_m_HP_Werteabstand : teta_Abstand = 10
                C_TL_Vers_SA_06 = X_Wert_06_HP - ((X_Wert_06_HP - X_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                C_TL_Vers_SA_07 = Y_Wert_06_HP - ((Y_Wert_06_HP - Y_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                Tabelle_9_OstWest = C_TL_Vers_SA_07 - ((C_TL_Vers_SA_07 - C_TL_Vers_SA_06) / teta_Abstand * (teta_eff_SNA - 40))

                If Tabelle_9_OstWest < 0 Then Tabelle_9_OstWest = -1 * Tabelle_9_OstWest
            Case 50 To 60
                X_Wert_06_HP = E_m_HP_10 : X_Wert_07_HP = Klasse_SA_10 : Y_Wert_06_HP = E_m_HP_12 : Y_Wert_07_HP = Klasse_SA_12 : HP_Abstand = E_m_HP_Werteabstand : teta_Abstand = 10
                C_TL_Vers_SA_06 = X_Wert_06_HP - ((X_Wert_06_HP - X_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                C_TL_Vers_SA_07 = Y_Wert_06_HP - ((Y_Wert_06_HP - Y_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                Tabelle_9_OstWest = C_TL_Vers_SA_07 - ((C_TL_Vers_SA_07 - C_TL_Vers_SA_06) / teta_Abstand * (teta_eff_SNA - 50))

                If Tabelle_9_OstWest < 0 Then Tabelle_9_OstWest = -1 * Tabelle_9_OstWest
            Case 60 To 70
                X_Wert_06_HP = E_m_HP_12 : X_Wert_07_HP = Klasse_SA_12 : Y_Wert_06_HP = E_m_HP_15 : Y_Wert_07_HP = Klasse_SA_15 : HP_Abstand = E_m_HP_Werteabstand : teta_Abstand = 10
                C_TL_Vers_SA_06 = X_Wert_06_HP - ((X_Wert_06_HP - X_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                C_TL_Vers_SA_07 = Y_Wert_06_HP - ((Y_Wert_06_HP - Y_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                Tabelle_9_OstWest = C_TL_Vers_SA_07 - ((C_TL_Vers_SA_07 - C_TL_Vers_SA_06) / teta_Abstand * (teta_eff_SNA - 60))

                If Tabelle_9_OstWest < 0 Then Tabelle_9_OstWest = -1 * Tabelle_9_OstWest
            Case 70 To 80
                X_Wert_06_HP = E_m_HP_15 : X_Wert_07_HP = Klasse_SA_15 : Y_Wert_06_HP = E_m_HP_20 : Y_Wert_07_HP = Klasse_SA_20 : HP_Abstand = E_m_HP_Werteabstand : teta_Abstand = 10
                C_TL_Vers_SA_06 = X_Wert_06_HP - ((X_Wert_06_HP - X_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                C_TL_Vers_SA_07 = Y_Wert_06_HP - ((Y_Wert_06_HP - Y_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                Tabelle_9_OstWest = C_TL_Vers_SA_07 - ((C_TL_Vers_SA_07 - C_TL_Vers_SA_06) / teta_Abstand * (teta_eff_SNA - 70))

                If Tabelle_9_OstWest < 0 Then Tabelle_9_OstWest = -1 * Tabelle_9_OstWest
        End Select

    End Function

    ' *** Tabelle 9 A.4.2.-8 Tageslichtversorgungsfaktoren ***
    ' *** Himmelsrichtung (klassifiziert) Nord ***
    Public Function Tabelle_9_Nord(Klassifizierung As Single, E_m As Single, teta_eff_SNA As Single) As Single
        ' Follows the same procedure for the third orientation group: class 0 returns 0, E_m is
        ' capped at 750, then interpolation runs over illuminance and the scaled angle.
        If Klassifizierung = 0 Then Exit Function
        If E_m > 750 Then E_m = 750
        Dim Klasse_SA_06 As Single, Klasse_SA_07 As Single, Klasse_SA_08 As Single, Klasse_SA_09 As Single, Klasse_SA_10 As Single, Klasse_SA_12 As Single, Klasse_SA_15 As Single, Klasse_SA_20 As Single

        ' *** Festlegung Anteil Arbeitszeit, an dem im Nutzungsprofil Beleuchtung erforderlich ist ***
        Dim E_m_HP_06 As Single, E_m_HP_07 As Single, E_m_HP_08 As Single, E_m_HP_09 As Single, E_m_HP_10 As Single, E_m_HP_12 As Single, E_m_HP_15 As Single, E_m_HP_20 As Single
        Dim E_m_HP_Wert As Single, E_m_HP_Werteabstand As Single
        Select Case Klassifizierung
            Case Is = 0
                E_m_HP_06 = Klasse_SA_06 = 0
                E_m_HP_07 = Klasse_SA_07 = 0
                E_m_HP_08 = Klasse_SA_08 = 0
                E_m_HP_09 = Klasse_SA_09 = 0
                E_m_HP_10 = Klasse_SA_10 = 0
                E_m_HP_12 = Klasse_SA_12 = 0
                E_m_HP_15 = Klasse_SA_15 = 0
                E_m_HP_20 = Klasse_SA_20 = 0
                E_m = 0
                E_m_HP_Wert = 0
                E_m_HP_Werteabstand = 0

            Case Is = 1
                If E_m < 300 Then
                    E_m_HP_06 = Klasse_SA_06 = 0.15
                    E_m_HP_07 = Klasse_SA_07 = 0.3
                    E_m_HP_08 = Klasse_SA_08 = 0.43
                    E_m_HP_09 = Klasse_SA_09 = 0.55
                    E_m_HP_10 = Klasse_SA_10 = 0.64
                    E_m_HP_12 = Klasse_SA_12 = 0.71
                    E_m_HP_15 = Klasse_SA_15 = 0.77
                    E_m_HP_20 = Klasse_SA_20 = 0.82
                    E_m = 300
                    E_m_HP_Wert = 300
                    E_m_HP_Werteabstand = 0
                End If
                ' Class 1 rows at 300 and 500, laid out in the same pattern as in the other two
                ' groups.
                If E_m >= 300 And E_m <= 500 Then
                    E_m_HP_06 = 0.15
                    E_m_HP_07 = 0.3
                    E_m_HP_08 = 0.43
                    E_m_HP_09 = 0.55
                    E_m_HP_10 = 0.64
                    E_m_HP_12 = 0.71
                    E_m_HP_15 = 0.77
                    E_m_HP_20 = 0.82
                    Klasse_SA_06 = 0.12
                    Klasse_SA_07 = 0.23
                    Klasse_SA_08 = 0.34
                    Klasse_SA_09 = 0.43
                    Klasse_SA_10 = 0.51
                    Klasse_SA_12 = 0.57
                    Klasse_SA_15 = 0.63
                    Klasse_SA_20 = 0.68
                    E_m_HP_Wert = 300
                    E_m_HP_Werteabstand = 200
                End If
                If E_m >= 500 And E_m <= 750 Then
                    E_m_HP_06 = 0.12
                    E_m_HP_07 = 0.23
                    E_m_HP_08 = 0.34
                    E_m_HP_09 = 0.43
                    E_m_HP_10 = 0.51
                    E_m_HP_12 = 0.57
                    E_m_HP_15 = 0.63
                    E_m_HP_20 = 0.68
                    Klasse_SA_06 = 0.08
                    Klasse_SA_07 = 0.16
                    Klasse_SA_08 = 0.24
                    Klasse_SA_09 = 0.31
                    Klasse_SA_10 = 0.37
                    Klasse_SA_12 = 0.43
                    Klasse_SA_15 = 0.48
                    Klasse_SA_20 = 0.52
                    E_m_HP_Wert = 500
                    E_m_HP_Werteabstand = 250
                End If
                If E_m > 750 Then
                    E_m_HP_06 = Klasse_SA_06 = 0.08
                    E_m_HP_07 = Klasse_SA_07 = 0.16
                    E_m_HP_08 = Klasse_SA_08 = 0.24
                    E_m_HP_09 = Klasse_SA_09 = 0.31
                    E_m_HP_10 = Klasse_SA_10 = 0.37
                    E_m_HP_12 = Klasse_SA_12 = 0.43
                    E_m_HP_15 = Klasse_SA_15 = 0.48
                    E_m_HP_20 = Klasse_SA_20 = 0.52
                    E_m = 750
                    E_m_HP_Wert = 750
                    E_m_HP_Werteabstand = 0
                End If

            Case Is = 2
                If E_m < 300 Then
                    E_m_HP_06 = Klasse_SA_06 = 0.25
                    E_m_HP_07 = Klasse_SA_07 = 0.47
                    E_m_HP_08 = Klasse_SA_08 = 0.64
                    E_m_HP_09 = Klasse_SA_09 = 0.76
                    E_m_HP_10 = Klasse_SA_10 = 0.83
                    E_m_HP_12 = Klasse_SA_12 = 0.88
                    E_m_HP_15 = Klasse_SA_15 = 0.91
                    E_m_HP_20 = Klasse_SA_20 = 0.93
                    E_m = 300
                    E_m_HP_Wert = 300
                    E_m_HP_Werteabstand = 0
                End If
                If E_m >= 300 And E_m <= 500 Then
                    E_m_HP_06 = 0.25
                    E_m_HP_07 = 0.47
                    E_m_HP_08 = 0.64
                    E_m_HP_09 = 0.76
                    E_m_HP_10 = 0.83
                    E_m_HP_12 = 0.88
                    E_m_HP_15 = 0.91
                    E_m_HP_20 = 0.93
                    Klasse_SA_06 = 0.2
                    Klasse_SA_07 = 0.37
                    Klasse_SA_08 = 0.51
                    Klasse_SA_09 = 0.61
                    Klasse_SA_10 = 0.69
                    Klasse_SA_12 = 0.75
                    Klasse_SA_15 = 0.79
                    Klasse_SA_20 = 0.82
                    E_m_HP_Wert = 300
                    E_m_HP_Werteabstand = 200
                End If
                If E_m >= 500 And E_m <= 750 Then
                    E_m_HP_06 = 0.2
                    E_m_HP_07 = 0.37
                    E_m_HP_08 = 0.51
                    E_m_HP_09 = 0.61
                    E_m_HP_10 = 0.69
                    E_m_HP_12 = 0.75
                    E_m_HP_15 = 0.79
                    E_m_HP_20 = 0.82
                    Klasse_SA_06 = 0.14
                    Klasse_SA_07 = 0.26
                    Klasse_SA_08 = 0.37
                    Klasse_SA_09 = 0.46
                    Klasse_SA_10 = 0.54
                    Klasse_SA_12 = 0.6
                    Klasse_SA_15 = 0.65
                    Klasse_SA_20 = 0.7
                    E_m_HP_Wert = 500
                    E_m_HP_Werteabstand = 250
                End If
                If E_m > 750 Then
                    E_m_HP_06 = Klasse_SA_06 = 0.14
                    E_m_HP_07 = Klasse_SA_07 = 0.26
                    E_m_HP_08 = Klasse_SA_08 = 0.37
                    E_m_HP_09 = Klasse_SA_09 = 0.46
                    E_m_HP_10 = Klasse_SA_10 = 0.54
                    E_m_HP_12 = Klasse_SA_12 = 0.6
                    E_m_HP_15 = Klasse_SA_15 = 0.65
                    E_m_HP_20 = Klasse_SA_20 = 0.7
                    E_m = 750
                    E_m_HP_Wert = 750
                    E_m_HP_Werteabstand = 0
                End If

            Case Is = 3
                If E_m < 300 Then
                    E_m_HP_06 = Klasse_SA_06 = 0.39
                    E_m_HP_07 = Klasse_SA_07 = 0.67
                    E_m_HP_08 = Klasse_SA_08 = 0.82
                    E_m_HP_09 = Klasse_SA_09 = 0.9
                    E_m_HP_10 = Klasse_SA_10 = 0.93
                    E_m_HP_12 = Klasse_SA_12 = 0.95
                    E_m_HP_15 = Klasse_SA_15 = 0.96
                    E_m_HP_20 = Klasse_SA_20 = 0.97
                    E_m = 300
                    E_m_HP_Wert = 300
                    E_m_HP_Werteabstand = 0
                End If
                If E_m >= 300 And E_m <= 500 Then
                    E_m_HP_06 = 0.39
                    E_m_HP_07 = 0.67
                    E_m_HP_08 = 0.82
                    E_m_HP_09 = 0.9
                    E_m_HP_10 = 0.93
                    E_m_HP_12 = 0.95
                    E_m_HP_15 = 0.96
                    E_m_HP_20 = 0.97
                    Klasse_SA_06 = 0.3
                    Klasse_SA_07 = 0.53
                    Klasse_SA_08 = 0.68
                    Klasse_SA_09 = 0.76
                    Klasse_SA_10 = 0.82
                    Klasse_SA_12 = 0.86
                    Klasse_SA_15 = 0.89
                    Klasse_SA_20 = 0.91
                    E_m_HP_Wert = 300
                    E_m_HP_Werteabstand = 200
                End If
                If E_m >= 500 And E_m <= 750 Then
                    E_m_HP_06 = 0.3
                    E_m_HP_07 = 0.53
                    E_m_HP_08 = 0.68
                    E_m_HP_09 = 0.76
                    E_m_HP_10 = 0.82
                    E_m_HP_12 = 0.86
                    E_m_HP_15 = 0.89
                    E_m_HP_20 = 0.91
                    Klasse_SA_06 = 0.21
                    Klasse_SA_07 = 0.39
                    Klasse_SA_08 = 0.52
                    Klasse_SA_09 = 0.62
                    Klasse_SA_10 = 0.7
                    Klasse_SA_12 = 0.76
                    Klasse_SA_15 = 0.81
                    Klasse_SA_20 = 0.84
                    E_m_HP_Wert = 500
                    E_m_HP_Werteabstand = 250
                End If
                If E_m > 750 Then
                    E_m_HP_06 = Klasse_SA_06 = 0.21
                    E_m_HP_07 = Klasse_SA_07 = 0.39
                    E_m_HP_08 = Klasse_SA_08 = 0.52
                    E_m_HP_09 = Klasse_SA_09 = 0.62
                    E_m_HP_10 = Klasse_SA_10 = 0.7
                    E_m_HP_12 = Klasse_SA_12 = 0.76
                    E_m_HP_15 = Klasse_SA_15 = 0.81
                    E_m_HP_20 = Klasse_SA_20 = 0.84
                    E_m = 750
                    E_m_HP_Wert = 750
                    E_m_HP_Werteabstand = 0
                End If
        End Select

        ' *** Festlegung von Abschirmwinkel in Grad, des effektiven Abschirmwinkels: Sonnenschutzmaßnahmen. Aus DIN V 18599-4 Tabelle 32 ***
        teta_eff_SNA *= 100

        ' Bestimmung der Stützstellen für den Bereich 300 bis 750 LUX
        Dim X_Wert_06_HP As Single, Y_Wert_06_HP As Single, X_Wert_07_HP As Single, Y_Wert_07_HP As Single, HP_Abstand As Single, teta_Abstand As Single
        Dim C_TL_Vers_SA_06 As Single, C_TL_Vers_SA_07 As Single

        ' The angle cases are identical to those of the other two functions: a scaled angle of
        ' exactly 10 opens the first step, and exactly 80 is the last value handled.
        Select Case teta_eff_SNA
            Case Is < 10
                Tabelle_9_Nord = 0
            Case 10 To 20
                X_Wert_06_HP = E_m_HP_06 : X_Wert_07_HP = Klasse_SA_06 : Y_Wert_06_HP = E_m_HP_07 : Y_Wert_07_HP = Klasse_SA_07 : HP_Abstand = E_m_HP_Werteabstand : teta_Abstand = 10
                C_TL_Vers_SA_06 = X_Wert_06_HP - ((X_Wert_06_HP - X_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                C_TL_Vers_SA_07 = Y_Wert_06_HP - ((Y_Wert_06_HP - Y_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                Tabelle_9_Nord = C_TL_Vers_SA_07 - ((C_TL_Vers_SA_07 - C_TL_Vers_SA_06) / teta_Abstand * (teta_eff_SNA - 10))

                If Tabelle_9_Nord < 0 Then Tabelle_9_Nord = -1 * Tabelle_9_Nord
            Case 20 To 30
                ' Example, class 2, E_m 600, scaled angle 25: columns 07 and 08 at 600 are 0.37 −
                ' (0.37 − 0.26)/250 × 100 = 0.326 and 0.51 − (0.51 − 0.37)/250 × 100 = 0.454. The
                ' blend halfway through the step gives 0.39.
                X_Wert_06_HP = E_m_HP_07 : X_Wert_07_HP = Klasse_SA_07 : Y_Wert_06_HP = E_m_HP_08 : Y_Wert_07_HP = Klasse_SA_08 : HP_Abstand = E_m_HP_Werteabstand : teta_Abstand = 10
                C_TL_Vers_SA_06 = X_Wert_06_HP - ((X_Wert_06_HP - X_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                C_TL_Vers_SA_07 = Y_Wert_06_HP - ((Y_Wert_06_HP - Y_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                Tabelle_9_Nord = C_TL_Vers_SA_07 - ((C_TL_Vers_SA_07 - C_TL_Vers_SA_06) / teta_Abstand * (teta_eff_SNA - 20))

                If Tabelle_9_Nord < 0 Then Tabelle_9_Nord = -1 * Tabelle_9_Nord
            Case 30 To 40
                X_Wert_06_HP = E_m_HP_08 : X_Wert_07_HP = Klasse_SA_08 : Y_Wert_06_HP = E_m_HP_09 : Y_Wert_07_HP = Klasse_SA_09 : HP_Abstand = E_m_HP_Werteabstand : teta_Abstand = 10
                C_TL_Vers_SA_06 = X_Wert_06_HP - ((X_Wert_06_HP - X_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                C_TL_Vers_SA_07 = Y_Wert_06_HP - ((Y_Wert_06_HP - Y_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                Tabelle_9_Nord = C_TL_Vers_SA_07 - ((C_TL_Vers_SA_07 - C_TL_Vers_SA_06) / teta_Abstand * (teta_eff_SNA - 30))

                If Tabelle_9_Nord < 0 Then Tabelle_9_Nord = -1 * Tabelle_9_Nord
            Case 40 To 50
                X_Wert_06_HP = E_m_HP_09 : X_Wert_07_HP = Klasse_SA_09 : Y_Wert_06_HP = E_m_HP_10 : Y_Wert_07_HP = Klasse_SA_10 : HP_Abstand = E_m_HP_Werteabstand : teta_Abstand = 10
                C_TL_Vers_SA_06 = X_Wert_06_HP - ((X_Wert_06_HP - X_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                C_TL_Vers_SA_07 = Y_Wert_06_HP - ((Y_Wert_06_HP - Y_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                Tabelle_9_Nord = C_TL_Vers_SA_07 - ((C_TL_Vers_SA_07 - C_TL_Vers_SA_06) / teta_Abstand * (teta_eff_SNA - 40))

                If Tabelle_9_Nord < 0 Then Tabelle_9_Nord = -1 * Tabelle_9_Nord
            Case 50 To 60
                X_Wert_06_HP = E_m_HP_10 : X_Wert_07_HP = Klasse_SA_10 : Y_Wert_06_HP = E_m_HP_12 : Y_Wert_07_HP = Klasse_SA_12 : HP_Abstand = E_m_HP_Werteabstand : teta_Abstand = 10
                C_TL_Vers_SA_06 = X_Wert_06_HP - ((X_Wert_06_HP - X_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                C_TL_Vers_SA_07 = Y_Wert_06_HP - ((Y_Wert_06_HP - Y_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                Tabelle_9_Nord = C_TL_Vers_SA_07 - ((C_TL_Vers_SA_07 - C_TL_Vers_SA_06) / teta_Abstand * (teta_eff_SNA - 50))

                If Tabelle_9_Nord < 0 Then Tabelle_9_Nord = -1 * Tabelle_9_Nord
            Case 60 To 70
                X_Wert_06_HP = E_m_HP_12 : X_Wert_07_HP = Klasse_SA_12 : Y_Wert_06_HP = E_m_HP_15 : Y_Wert_07_HP = Klasse_SA_15 : HP_Abstand = E_m_HP_Werteabstand : teta_Abstand = 10
                C_TL_Vers_SA_06 = X_Wert_06_HP - ((X_Wert_06_HP - X_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                C_TL_Vers_SA_07 = Y_Wert_06_HP - ((Y_Wert_06_HP - Y_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                Tabelle_9_Nord = C_TL_Vers_SA_07 - ((C_TL_Vers_SA_07 - C_TL_Vers_SA_06) / teta_Abstand * (teta_eff_SNA - 60))

                If Tabelle_9_Nord < 0 Then Tabelle_9_Nord = -1 * Tabelle_9_Nord
            Case 70 To 80
                X_Wert_06_HP = E_m_HP_15 : X_Wert_07_HP = Klasse_SA_15 : Y_Wert_06_HP = E_m_HP_20 : Y_Wert_07_HP = Klasse_SA_20 : HP_Abstand = E_m_HP_Werteabstand : teta_Abstand = 10
                C_TL_Vers_SA_06 = X_Wert_06_HP - ((X_Wert_06_HP - X_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                C_TL_Vers_SA_07 = Y_Wert_06_HP - ((Y_Wert_06_HP - Y_Wert_07_HP) / HP_Abstand * (E_m - E_m_HP_Wert))
                Tabelle_9_Nord = C_TL_Vers_SA_07 - ((C_TL_Vers_SA_07 - C_TL_Vers_SA_06) / teta_Abstand * (teta_eff_SNA - 70))

                If Tabelle_9_Nord < 0 Then Tabelle_9_Nord = -1 * Tabelle_9_Nord
        End Select

    End Function

    ' *** multipliziert DLL_Ergebnis (Var_Ergebnisse) mit Multiplikator ***
    Public Function Multiplizieren(Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, Multiplikator As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        ' Scales the twelve months and Jahr by the same multiplier, so a Jahr that matched the
        ' month sum still matches without being summed again.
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
    ''' Selects the pass and provides aliases: Normal and Normalbetrieb share the value 1 with Nutz,
    ''' and Wohneinheit shares 2 with WE. Select Case compares values, so any alias takes the same
    ''' branch. Any other value matches none of the Nutz or WE cases in this class and leaves the
    ''' pass-specific results unwritten.
    ''' </summary>
    Public Enum VarNutzung As Long
        Nutz = 1
        Normal = Nutz
        Normalbetrieb = Nutz
        WE = 2
        Wohneinheit = WE
    End Enum

End Class
