''' <summary>
''' Computes the summer heat protection check for every room: an existing solar input value S_vorh
''' built from each active window's reduction factor, g value and area over the room's floor area,
''' and a permitted value S_zul summed from several partial Kennwerte, followed by a pass or fail
''' label. The public Sub is the entry point and writes its results in place into the shared
''' VB_Sommerlicher_Waermeschutz record and its Raum, Fenster and Bauteil arrays. The EnEV argument
''' selects a rule set. 2007/2009 computes every Kennwert inline. 2012/2014 and 2020 run identical
''' steps that call the helper functions below for the reduction factor, night ventilation, window
''' share, inclination, orientation and passive cooling. When the record is inactive, the results
''' are cleared instead.
''' </summary>
Module Modul_Berechnung_Sommerlicher_Waermeschutz


    ''' <summary>
    ''' Startet die Berechnung des sommerlichen Wärmeschutzes
    ''' </summary>
    ''' <param name="EnEV">Gibt die EnEV an, nach der Berechnet werden soll. <br/>2007 = EnEV 2007 <br/>2009 = EnEV 2009 <br/>2020 = EnEV 2020</param>
    Public Sub Sommerliche_Waermeschutz_Berechnen(ByVal EnEV As Integer)
        ' Room slots are walked with i starting at 1, and windows or building parts with ii
        ' starting at 0; both serve only as array indices.
        Dim i, ii As Single
        Dim Verglasungsanteil As Single
        Dim Speicherfaehigkeit_pro_m2 As Single
        ' These running sums are locals shared by all rooms in one call. Each one is set back to 0
        ' before a room's totals are built. The 2009 rule set then overwrites the north and
        ' inclined sums in place with ratios.
        Dim Nord_Fensterflaeche_Gesamt, Fensterflaeche_Gesamt, Fensterflaeche_Geneigt_Gesamt As Single

        ' Only an active record is evaluated; otherwise the Else branch at the end resets the
        ' region and every room's partial values, S values and labels.
        If VB_Sommerlicher_Waermeschutz.Aktiv Then
            ' Each rule set serves two years: 2007 runs the same steps as 2009, and 2012 the same
            ' as 2014, and the stored EnEV is set to the later year. Any other value, such as
            ' 2016, matches no case, so nothing is computed or cleared and earlier results stay as
            ' they were.
            Select Case EnEV
                Case 2007, 2009
                    VB_Sommerlicher_Waermeschutz.EnEV = 2009
                    ' Only in this rule set does the climate region add a fixed amount to S_zul:
                    ' 0.04, 0.03 or 0.015 for codes 0, 1 and 2. A code outside 0 to 2 leaves the
                    ' text and value from the previous run untouched.
                    Select Case VB_Sommerlicher_Waermeschutz.Klimaregion
                        Case 0
                            VB_Sommerlicher_Waermeschutz.Kennwert_Klimaregion_Text = "Region A"
                            VB_Sommerlicher_Waermeschutz.Kennwert_Klimaregion_Wert = 0.04
                        Case 1
                            VB_Sommerlicher_Waermeschutz.Kennwert_Klimaregion_Text = "Region B"
                            VB_Sommerlicher_Waermeschutz.Kennwert_Klimaregion_Wert = 0.03
                        Case 2
                            VB_Sommerlicher_Waermeschutz.Kennwert_Klimaregion_Text = "Region C"
                            VB_Sommerlicher_Waermeschutz.Kennwert_Klimaregion_Wert = 0.015
                    End Select

                    ' Anzahl_Raeume is rebuilt from zero on every run and counts only the rooms
                    ' that pass the filter below.
                    VB_Sommerlicher_Waermeschutz.Anzahl_Raeume = 0
                    For i = 1 To VB_Anzahl_Sommerlicher_Waermeschutz_Raum
                        With VB_Sommerlicher_Waermeschutz.Raum(i)
                            ' A room without a name, floor area or outer wall area is skipped. Its
                            ' S values and labels are zeroed, but its Kennwert fields keep
                            ' whatever they held before.
                            If .Bezeichnung = "" Or .Grundflaeche = 0 Or .Aussenwandflaeche = 0 Then
                                .S_vorh = 0
                                .S_zul = 0
                                .S_Erfuellt = ""
                                .S_Erfuellt_Lang = ""
                            Else
                                VB_Sommerlicher_Waermeschutz.Anzahl_Raeume += 1
                                .S_vorh = 0
                                ' Each window's derived fields are zeroed first, so an inactive
                                ' window adds 0 to S_vorh and keeps no value from an earlier run.
                                ' Example for an active window: Fc 0.75 and g 0.6 give g_total
                                ' 0.45; with 4 m² on a 20 m² floor, S = 0.45 × 4 / 20 = 0.09.
                                For ii = 0 To VB_Anzahl_Sommerlicher_Waermeschutz_Fenster
                                    .Fenster(ii).Fenster_Fc = 0
                                    .Fenster(ii).Fenster_g_total = 0
                                    .Fenster(ii).Fenster_S = 0
                                    If .Fenster(ii).Aktiv Then
                                        'Fc
                                        Select Case .Fenster(ii).Sonnenschutz
                                            ' The shading code maps to a fixed reduction factor,
                                            ' and code 0 means no reduction (1.0). A code outside
                                            ' 0 to 10 leaves Fc at 0, which makes both g_total and
                                            ' this window's S 0. These codes and factors differ
                                            ' from those in Funktion_Fenster_Fc, which the later
                                            ' rule sets use.
                                            Case 0 : .Fenster(ii).Fenster_Fc = 1
                                            Case 1 : .Fenster(ii).Fenster_Fc = 0.75
                                            Case 2 : .Fenster(ii).Fenster_Fc = 0.8
                                            Case 3 : .Fenster(ii).Fenster_Fc = 0.9
                                            Case 4 : .Fenster(ii).Fenster_Fc = 0.25
                                            Case 5 : .Fenster(ii).Fenster_Fc = 0.25
                                            Case 6 : .Fenster(ii).Fenster_Fc = 0.4
                                            Case 7 : .Fenster(ii).Fenster_Fc = 0.3
                                            Case 8 : .Fenster(ii).Fenster_Fc = 0.5
                                            Case 9 : .Fenster(ii).Fenster_Fc = 0.4
                                            Case 10 : .Fenster(ii).Fenster_Fc = 0.5
                                        End Select
                                        '*********************************************************************************************
                                        'g total
                                        .Fenster(ii).Fenster_g_total = .Fenster(ii).Fenster_Fc * .Fenster(ii).g_Wert
                                        '*********************************************************************************************
                                        'S
                                        If .Grundflaeche > 0 Then
                                            ' The Grundflaeche > 0 guard keeps a negative floor
                                            ' area from producing a negative S. In that case
                                            ' Fenster_S stays 0.
                                            .Fenster(ii).Fenster_S = .Fenster(ii).Fenster_g_total * .Fenster(ii).Flaeche / .Grundflaeche
                                        End If
                                        '*********************************************************************************************
                                        'S Vorh
                                        .S_vorh = .S_vorh + .Fenster(ii).Fenster_S
                                        '*********************************************************************************************
                                    End If
                                Next

                                ' The partial values are reset before the construction cases. A
                                ' room whose Bauart_Typ or selection matches no case therefore
                                ' ends up with a construction value of 0 and normal night
                                ' ventilation at 0.
                                .S_zul = 0
                                .Kennwert_Bauart_Text = ""
                                .Kennwert_Bauart_Wert = 0
                                .Kennwert_Nachtlueftung_Text = "normale Nachtlüftung"
                                .Kennwert_Nachtlueftung_Wert = 0

                                'Verglasung bestimmen
                                If .Grundflaeche > 0 Then
                                    Verglasungsanteil = 0
                                    If .Fenster(0).Aktiv Then Verglasungsanteil += .Fenster(0).Flaeche
                                    If .Fenster(1).Aktiv Then Verglasungsanteil += .Fenster(1).Flaeche
                                    If .Fenster(2).Aktiv Then Verglasungsanteil += .Fenster(2).Flaeche
                                    If .Fenster(3).Aktiv Then Verglasungsanteil += .Fenster(3).Flaeche
                                    If .Fenster(4).Aktiv Then Verglasungsanteil += .Fenster(4).Flaeche

                                    ' The glazing ratio adds 30 % of the outer wall area and 10 %
                                    ' of the floor/ceiling area to the active area of window slots
                                    ' 0 to 4, then divides by the floor area. Example: 4 m² of
                                    ' windows, 10 m² of wall, no Boden_Deckenflaeche and a 20 m²
                                    ' floor give (4 + 3 + 0) / 20 = 0.35.
                                    Verglasungsanteil = (Verglasungsanteil + (0.3 * .Aussenwandflaeche) + (0.1 * .Boden_Deckenflaeche)) / .Grundflaeche
                                End If

                                'Qualität der Baukonstruktion
                                Select Case .Bauart_Typ
                                    ' With Bauart_Typ 0 the construction class comes directly from
                                    ' Bauart_Typ_Auswahl. With Bauart_Typ 1 it is derived from the
                                    ' building parts' storage capacity. Both paths use the same
                                    ' factors on the glazing ratio, 0.06, 0.1 or 0.115, so a ratio
                                    ' of 0.35 gives 0.021, 0.035 or 0.04025.
                                    Case 0
                                        Select Case .Bauart_Typ_Auswahl
                                            Case 0
                                                .Kennwert_Bauart_Text = "leichte Bauart (ohne Nachweis)"
                                                .Kennwert_Bauart_Wert = 0.06 * Verglasungsanteil
                                                ' The night ventilation flag changes the value only
                                                ' inside a matched construction case: 0.02 for light
                                                ' and medium, 0.03 for heavy. Without the flag, the
                                                ' default text and 0 set above remain.
                                                If .Nachtlueftung Then
                                                    .Kennwert_Nachtlueftung_Text = "erhöhte Nachtlüftung"
                                                    .Kennwert_Nachtlueftung_Wert = 0.02
                                                End If
                                            Case 1
                                                .Kennwert_Bauart_Text = "mittlere Bauart (ohne Nachweis)"
                                                .Kennwert_Bauart_Wert = 0.1 * Verglasungsanteil
                                                If .Nachtlueftung Then
                                                    .Kennwert_Nachtlueftung_Text = "erhöhte Nachtlüftung"
                                                    .Kennwert_Nachtlueftung_Wert = 0.02
                                                End If
                                            Case 2
                                                .Kennwert_Bauart_Text = "schwere Bauart (ohne Nachweis)"
                                                .Kennwert_Bauart_Wert = 0.115 * Verglasungsanteil
                                                If .Nachtlueftung Then
                                                    .Kennwert_Nachtlueftung_Text = "erhöhte Nachtlüftung"
                                                    .Kennwert_Nachtlueftung_Wert = 0.03
                                                End If
                                        End Select
                                    Case 1
                                        ' The total is rebuilt from zero on each run as the sum of
                                        ' area × Cwirk over every active building part, and it
                                        ' stays on the room after the run.
                                        .Gesamtspeicherfaehigkeit_Cwirk = 0
                                        For ii = 0 To VB_Anzahl_Sommerlicher_Waermeschutz_Bauteil
                                            If (.Bauteil(ii).Aktiv) Then
                                                .Gesamtspeicherfaehigkeit_Cwirk = .Gesamtspeicherfaehigkeit_Cwirk + (.Bauteil(ii).Flaeche * .Bauteil(ii).Cwirk)
                                            End If
                                        Next
                                        'Qualität der Baukonstruktion
                                        If .Grundflaeche > 0 Then
                                            Speicherfaehigkeit_pro_m2 = .Gesamtspeicherfaehigkeit_Cwirk / .Grundflaeche
                                        End If
                                        ' Speicherfaehigkeit_pro_m2 is the effective heat storage
                                        ' per m² of floor. For example, one 40 m² part with Cwirk
                                        ' 60 on a 20 m² floor gives 2400 / 20 = 120, which is medium
                                        ' construction. Exactly 50 and exactly 130 both count as
                                        ' medium. Only values above 130 are heavy.
                                        Select Case Speicherfaehigkeit_pro_m2
                                            ' Auswertung_Bauart is written only on this derived
                                            ' path, in upper case, alongside the lower-case
                                            ' Kennwert text; the direct selection above never sets
                                            ' it.
                                            Case Is < 50
                                                .Auswertung_Bauart = "LEICHTE BAUART"
                                                .Kennwert_Bauart_Text = "leichte Bauart"
                                                .Kennwert_Bauart_Wert = 0.06 * Verglasungsanteil
                                                If .Nachtlueftung Then
                                                    .Kennwert_Nachtlueftung_Text = "erhöhte Nachtlüftung"
                                                    .Kennwert_Nachtlueftung_Wert = 0.02
                                                End If
                                            Case 50 To 130
                                                .Auswertung_Bauart = "MITTLERE BAUART"
                                                .Kennwert_Bauart_Text = "mittlere Bauart"
                                                .Kennwert_Bauart_Wert = 0.1 * Verglasungsanteil
                                                If .Nachtlueftung Then
                                                    .Kennwert_Nachtlueftung_Text = "erhöhte Nachtlüftung"
                                                    .Kennwert_Nachtlueftung_Wert = 0.02
                                                End If
                                            Case Is > 130
                                                .Auswertung_Bauart = "SCHWERE BAUART"
                                                .Kennwert_Bauart_Text = "schwere Bauart"
                                                .Kennwert_Bauart_Wert = 0.115 * Verglasungsanteil
                                                If .Nachtlueftung Then
                                                    .Kennwert_Nachtlueftung_Text = "erhöhte Nachtlüftung"
                                                    .Kennwert_Nachtlueftung_Wert = 0.03
                                                End If
                                        End Select
                                End Select

                                'Sonnenschutzverglasung

                                Dim Sonnenschutzverglasung_Vorhanden As Boolean = False
                                Dim summe_Fensterflaeche As Single = 0
                                Dim summe_Fensterflaeche_Sonnenschutz As Single = 0
                                ' A window counts as solar-control glazing purely by its computed
                                ' g_total being at most 0.4. With g 0.6, shading code 1 (Fc 0.75)
                                ' gives 0.45 and does not qualify, while code 4 (Fc 0.25) gives
                                ' 0.15 and does.
                                For ii = 0 To VB_Anzahl_Sommerlicher_Waermeschutz_Fenster
                                    If .Fenster(ii).Aktiv Then
                                        summe_Fensterflaeche += .Fenster(ii).Flaeche
                                        If (.Fenster(ii).Fenster_g_total <= 0.4) Then
                                            Sonnenschutzverglasung_Vorhanden = True
                                            summe_Fensterflaeche_Sonnenschutz += .Fenster(ii).Flaeche
                                        End If
                                    End If
                                Next

                                .Kennwert_Sonnenschutzverglasung_Text = "keine Sonnenschutzverglasung"
                                .Kennwert_Sonnenschutzverglasung_Wert = 0
                                ' The room's Sonnenschutzverglasung flag alone grants the full
                                ' 0.03. When any window qualifies, the area-weighted share is used
                                ' instead, even if the flag is set, so the value never exceeds
                                ' 0.03 here. Example: 4 m² qualifying out of 10 m² gives 0.03 × 4
                                ' / 10 = 0.012.
                                If .Sonnenschutzverglasung Or Sonnenschutzverglasung_Vorhanden Then
                                    .Kennwert_Sonnenschutzverglasung_Text = "Sonnenschutzverglasung"
                                    If Sonnenschutzverglasung_Vorhanden Then
                                        .Kennwert_Sonnenschutzverglasung_Wert = If(summe_Fensterflaeche > 0, 0.03 * summe_Fensterflaeche_Sonnenschutz / summe_Fensterflaeche, 0)
                                    Else
                                        .Kennwert_Sonnenschutzverglasung_Wert = 0.03
                                    End If
                                End If

                                'Neigung der Fenster
                                Fensterflaeche_Geneigt_Gesamt = 0
                                For ii = 0 To VB_Anzahl_Sommerlicher_Waermeschutz_Fenster
                                    ' Windows with Neigung below 60 count as inclined. Windows at
                                    ' 60 or steeper go to the orientation sum below instead, so no
                                    ' window lands in both.
                                    If .Fenster(ii).Aktiv And .Fenster(ii).Neigung < 60 Then
                                        Fensterflaeche_Geneigt_Gesamt += .Fenster(ii).Flaeche
                                    End If
                                Next

                                If .Grundflaeche > 0 Then
                                    Fensterflaeche_Geneigt_Gesamt = Fensterflaeche_Geneigt_Gesamt / .Grundflaeche
                                End If

                                ' In this rule set the inclined area is divided by the floor area,
                                ' not by the window area, and weighted with -0.12. Example: 2 m²
                                ' on a 20 m² floor gives 0.1 and thus -0.012. The later rule sets
                                ' use Funktion_Fensterneigung instead.
                                .Kennwert_Neigung_Wert = (-0.12) * Fensterflaeche_Geneigt_Gesamt

                                'Himmelsrichtung der Fenster
                                Nord_Fensterflaeche_Gesamt = 0
                                For ii = 0 To VB_Anzahl_Sommerlicher_Waermeschutz_Fenster
                                    If .Fenster(ii).Aktiv = True And .Fenster(ii).Neigung >= 60 Then
                                        Select Case .Fenster(ii).Himmelsrichtung
                                            ' Himmelsrichtung codes -3, -1 and -7 are the only
                                            ' ones summed as north; every other code adds nothing.
                                            Case -3, -1, -7
                                                Nord_Fensterflaeche_Gesamt += .Fenster(ii).Flaeche
                                        End Select
                                    End If
                                Next

                                ' The total used for the north ratio covers active window slots 0
                                ' to 4, inclined windows included, while the north sum counts only
                                ' windows at 60 or steeper.
                                Fensterflaeche_Gesamt = 0
                                If .Fenster(0).Aktiv Then Fensterflaeche_Gesamt += .Fenster(0).Flaeche
                                If .Fenster(1).Aktiv Then Fensterflaeche_Gesamt += .Fenster(1).Flaeche
                                If .Fenster(2).Aktiv Then Fensterflaeche_Gesamt += .Fenster(2).Flaeche
                                If .Fenster(3).Aktiv Then Fensterflaeche_Gesamt += .Fenster(3).Flaeche
                                If .Fenster(4).Aktiv Then Fensterflaeche_Gesamt += .Fenster(4).Flaeche

                                If Fensterflaeche_Gesamt > 0 Then
                                    Nord_Fensterflaeche_Gesamt = Nord_Fensterflaeche_Gesamt / Fensterflaeche_Gesamt
                                End If
                                ' The north share is weighted with 0.1, so 4 m² north out of 10 m²
                                ' gives 0.04. With no active window area the north sum stays 0,
                                ' and so does this value.
                                .Kennwert_Orientierung_Wert = 0.1 * Nord_Fensterflaeche_Gesamt

                                ' Worked total: region B 0.03 + medium construction 0.035 +
                                ' ventilation 0 + glazing 0.012 + inclination -0.012 + orientation
                                ' 0.04 = 0.105. The inclination term is the only part that can
                                ' pull S_zul down.
                                .S_zul = VB_Sommerlicher_Waermeschutz.Kennwert_Klimaregion_Wert + .Kennwert_Bauart_Wert + .Kennwert_Nachtlueftung_Wert + .Kennwert_Sonnenschutzverglasung_Wert + .Kennwert_Neigung_Wert + .Kennwert_Orientierung_Wert

                                .S_Erfuellt = ""
                                .S_Erfuellt_Lang = ""
                                ' The test is inclusive, so S_vorh equal to S_zul counts as met;
                                ' with S_vorh 0.09 against 0.105 the room passes. Both labels come
                                ' from MySprache applied to the configured setting text, and the
                                ' long form prefixes the comparison that decided it.
                                If .S_vorh <= .S_zul Then
                                    .S_Erfuellt = MySprache(My.Settings.Beschriftung_Anforderung_Erfuellt)
                                    .S_Erfuellt_Lang = "S vorh <= S zul - " & MySprache(My.Settings.Beschriftung_Anforderung_Erfuellt)
                                Else
                                    .S_Erfuellt = MySprache(My.Settings.Beschriftung_Anforderung_Nicht_Erfuellt)
                                    .S_Erfuellt_Lang = "S vorh > S zul - " & MySprache(My.Settings.Beschriftung_Anforderung_Nicht_Erfuellt)
                                End If
                            End If
                        End With
                    Next
                ' This rule set stores 2014. The region text is set, but no
                ' Kennwert_Klimaregion_Wert is assigned; the region affects S_zul only through the
                ' Funktion_Nachtlueftung lookup.
                Case 2012, 2014
                    VB_Sommerlicher_Waermeschutz.EnEV = 2014
                    Select Case VB_Sommerlicher_Waermeschutz.Klimaregion
                        Case 0 : VB_Sommerlicher_Waermeschutz.Kennwert_Klimaregion_Text = "Region A"
                        Case 1 : VB_Sommerlicher_Waermeschutz.Kennwert_Klimaregion_Text = "Region B"
                        Case 2 : VB_Sommerlicher_Waermeschutz.Kennwert_Klimaregion_Text = "Region C"
                    End Select

                    VB_Sommerlicher_Waermeschutz.Anzahl_Raeume = 0
                    For i = 1 To VB_Anzahl_Sommerlicher_Waermeschutz_Raum
                        With VB_Sommerlicher_Waermeschutz.Raum(i)
                            ' Unlike the 2009 rule set, this filter does not require outer wall
                            ' area: any named room with a nonzero floor area is evaluated.
                            If .Bezeichnung = "" Or .Grundflaeche = 0 Then
                                .S_vorh = 0
                                .S_zul = 0
                                .S_Erfuellt = ""
                                .S_Erfuellt_Lang = ""
                            Else
                                VB_Sommerlicher_Waermeschutz.Anzahl_Raeume += 1
                                .S_vorh = 0
                                For ii = 0 To VB_Anzahl_Sommerlicher_Waermeschutz_Fenster
                                    .Fenster(ii).Fenster_Fc = 0
                                    .Fenster(ii).Fenster_g_total = 0
                                    .Fenster(ii).Fenster_S = 0
                                    If .Fenster(ii).Aktiv Then
                                        ' Here the reduction factor depends on both the shading
                                        ' code and the glazing code. A combination that
                                        ' Funktion_Fenster_Fc does not list yields 0, which makes
                                        ' this window's S 0.
                                        .Fenster(ii).Fenster_Fc = Funktion_Fenster_Fc(.Fenster(ii).Sonnenschutz, .Fenster(ii).Verglasung)

                                        'g total
                                        .Fenster(ii).Fenster_g_total = .Fenster(ii).Fenster_Fc * .Fenster(ii).g_Wert

                                        '*********************************************************************************************
                                        'S
                                        If .Grundflaeche > 0 Then
                                            ' S is still g_total × window area / floor area, so
                                            ' the per-window example of the 2009 rule set (0.09)
                                            ' holds whenever Funktion_Fenster_Fc returns the same
                                            ' Fc.
                                            .Fenster(ii).Fenster_S = .Fenster(ii).Fenster_g_total * .Fenster(ii).Flaeche / .Grundflaeche
                                        End If
                                        '*********************************************************************************************
                                        'S Vorh
                                        .S_vorh += .Fenster(ii).Fenster_S
                                    End If
                                Next

                                .S_zul = 0

                                'Bauart
                                Select Case .Bauart_Typ
                                    ' Only the display text follows the construction choice here.
                                    ' S_zul has no separate construction term; construction
                                    ' affects it through Funktion_Nachtlueftung and
                                    ' Funktion_passive_Kuehlung, both of which receive
                                    ' Bauart_Typ_Auswahl.
                                    Case 0
                                        Select Case .Bauart_Typ_Auswahl
                                            Case 0
                                                .Kennwert_Bauart_Text = "leichte Bauart"
                                            Case 1
                                                .Kennwert_Bauart_Text = "mittlere Bauart"
                                            Case 2
                                                .Kennwert_Bauart_Text = "schwere Bauart"
                                        End Select
                                    Case 1

                                End Select
                                '*********************************************************************

                                'Fensterfläche gesamt

                                Fensterflaeche_Gesamt = 0
                                ' This is the total window area from active slots 0 to 4. The
                                ' window share, inclination and orientation helpers all divide by
                                ' it.
                                If .Fenster(0).Aktiv Then Fensterflaeche_Gesamt += .Fenster(0).Flaeche
                                If .Fenster(1).Aktiv Then Fensterflaeche_Gesamt += .Fenster(1).Flaeche
                                If .Fenster(2).Aktiv Then Fensterflaeche_Gesamt += .Fenster(2).Flaeche
                                If .Fenster(3).Aktiv Then Fensterflaeche_Gesamt += .Fenster(3).Flaeche
                                If .Fenster(4).Aktiv Then Fensterflaeche_Gesamt += .Fenster(4).Flaeche
                                '*********************************************************************

                                'Fensterfläche geneigt
                                Fensterflaeche_Geneigt_Gesamt = 0
                                ' Unlike the 2009 rule set, the absolute areas are kept here,
                                ' because the helper functions form the ratios themselves.
                                For ii = 0 To VB_Anzahl_Sommerlicher_Waermeschutz_Fenster
                                    If .Fenster(ii).Aktiv And .Fenster(ii).Neigung < 60 Then
                                        Fensterflaeche_Geneigt_Gesamt += .Fenster(ii).Flaeche
                                    End If
                                Next
                                '*********************************************************************

                                'Fensterfläche Nord
                                Nord_Fensterflaeche_Gesamt = 0
                                For ii = 0 To VB_Anzahl_Sommerlicher_Waermeschutz_Fenster
                                    If .Fenster(ii).Aktiv = True And .Fenster(ii).Neigung >= 60 Then
                                        Select Case .Fenster(ii).Himmelsrichtung
                                            Case -3, -1, -7
                                                Nord_Fensterflaeche_Gesamt += .Fenster(ii).Flaeche
                                        End Select
                                    End If
                                Next
                                '*********************************************************************

                                .Fensterflaeche_Gesamt = Fensterflaeche_Gesamt
                                ' The three absolute sums are also stored on the room, separately
                                ' from the Kennwerte that are derived from them.
                                .Fensterflaeche_Geneigt_Gesamt = Fensterflaeche_Geneigt_Gesamt
                                .Fensterflaeche_Nord_Gesamt = Nord_Fensterflaeche_Gesamt

                                ' A Nachtlueftung_Typ_Auswahl outside 0 to 2 leaves the previous
                                ' text in place, and the table lookup below then returns 0.
                                Select Case .Nachtlueftung_Typ_Auswahl
                                    Case 0 : .Kennwert_Nachtlueftung_Text = "ohne Nachtlüftung"
                                    Case 1 : .Kennwert_Nachtlueftung_Text = "erhöhte Nachtlüftung"
                                    Case 2 : .Kennwert_Nachtlueftung_Text = "hohe Nachtlüftung"
                                End Select

                                ' The night ventilation value is looked up by VB_Version.Typ,
                                ' climate region, construction selection and ventilation level.
                                ' Example: Typ 7, region code 1, medium construction 1 and level 1
                                ' give 0.103.
                                .Kennwert_Nachtlueftung_Wert = Funktion_Nachtlueftung(VB_Version.Typ, VB_Sommerlicher_Waermeschutz.Klimaregion, .Bauart_Typ_Auswahl, .Nachtlueftung_Typ_Auswahl)
                                ' The window share term comes from total window area and floor
                                ' area. With Typ 7, 4 m² on 20 m² gives 0.06 - 0.231 × 0.2 =
                                ' 0.0138. The term falls as the window share rises and turns
                                ' negative above about 26 % for Typ 7.
                                .Kennwert_Fensterflaechenanteil_Wert = Funktion_Fensterflaechenanteil(VB_Version.Typ, VB_Sommerlicher_Waermeschutz.Klimaregion, Fensterflaeche_Gesamt, .Grundflaeche)


                                Dim mit_Sonnenschutzvorrichtung As Boolean = False
                                Dim Fensterflaech_Gesamt As Single = 0
                                Dim Fensterflaeche_Sonnenschutz As Single = 0
                                For ii = 0 To VB_Anzahl_Sommerlicher_Waermeschutz_Fenster
                                    If .Fenster(ii).Aktiv Then
                                        Fensterflaech_Gesamt += .Fenster(ii).Flaeche
                                        ' A window qualifies only with a shading code above 0, the
                                        ' Nutzerunabhaengig mark and a g_total of at most 0.4.
                                        ' Every active window still counts toward the denominator
                                        ' Fensterflaech_Gesamt.
                                        If (.Fenster(ii).Sonnenschutz > 0 And .Fenster(ii).Nutzerunabhaengig) Then
                                            If .Fenster(ii).Fenster_g_total <= 0.4 Then
                                                mit_Sonnenschutzvorrichtung = True
                                                Fensterflaeche_Sonnenschutz += .Fenster(ii).Flaeche
                                            End If
                                        End If
                                    End If
                                Next

                                ' Here the room flag takes priority and always gives the full
                                ' 0.03. The window-based share applies only without the flag; 4 m²
                                ' qualifying out of 10 m² gives 0.012, and no qualifying window
                                ' gives 0.
                                If .Sonnenschutzverglasung Then
                                    .Kennwert_Sonnenschutzverglasung_Text = "durch Sonnenschutzverglasung"
                                    .Kennwert_Sonnenschutzverglasung_Wert = 0.03
                                Else
                                    If mit_Sonnenschutzvorrichtung Then
                                        .Kennwert_Sonnenschutzverglasung_Text = "durch Sonnenschutzvorrichtung"
                                        .Kennwert_Sonnenschutzverglasung_Wert = If(Fensterflaech_Gesamt > 0, 0.03 * Fensterflaeche_Sonnenschutz / Fensterflaech_Gesamt, 0)
                                    Else
                                        .Kennwert_Sonnenschutzverglasung_Text = "keine Sonnenschutzverglasung"
                                        .Kennwert_Sonnenschutzverglasung_Wert = 0
                                    End If
                                End If

                                ' Example: 2 m² inclined out of 10 m² of windows gives -0.035 ×
                                ' 0.2 = -0.007, and 4 m² north gives 0.04. When enabled, passive
                                ' cooling adds 0.02, 0.04 or 0.06 depending on construction.
                                .Kennwert_Neigung_Wert = Funktion_Fensterneigung(Fensterflaeche_Geneigt_Gesamt, Fensterflaeche_Gesamt)
                                .Kennwert_Orientierung_Wert = Funktion_Fensterorientierung(Nord_Fensterflaeche_Gesamt, Fensterflaeche_Gesamt)
                                .Kennwert_passive_Kuehlung_Wert = Funktion_passive_Kuehlung(.Passive_Kuehlung_Aktiv, .Bauart_Typ_Auswahl)

                                ' There is no fixed region term in this sum. Worked total: 0.103 +
                                ' 0.0138 + 0.012 - 0.007 + 0.04 + 0 = 0.1618, so S_vorh 0.09
                                ' passes.
                                .S_zul = .Kennwert_Nachtlueftung_Wert + .Kennwert_Fensterflaechenanteil_Wert + .Kennwert_Sonnenschutzverglasung_Wert + .Kennwert_Neigung_Wert + .Kennwert_Orientierung_Wert + .Kennwert_passive_Kuehlung_Wert

                                .S_Erfuellt = ""
                                .S_Erfuellt_Lang = ""
                                ' The comparison is inclusive, exactly as in the 2009 rule set,
                                ' and the labels come from the same two settings.
                                If .S_vorh <= .S_zul Then
                                    .S_Erfuellt = MySprache(My.Settings.Beschriftung_Anforderung_Erfuellt)
                                    .S_Erfuellt_Lang = "S vorh <= S zul - " & MySprache(My.Settings.Beschriftung_Anforderung_Erfuellt)
                                Else
                                    .S_Erfuellt = MySprache(My.Settings.Beschriftung_Anforderung_Nicht_Erfuellt)
                                    .S_Erfuellt_Lang = "S vorh > S zul - " & MySprache(My.Settings.Beschriftung_Anforderung_Nicht_Erfuellt)
                                End If
                            End If
                        End With
                    Next
                ' This rule set stores 2020. The steps that follow repeat the 2012/2014 rule set
                ' line for line, so a change meant for both has to be made in each copy.
                Case 2020
                    VB_Sommerlicher_Waermeschutz.EnEV = 2020
                    Select Case VB_Sommerlicher_Waermeschutz.Klimaregion
                        Case 0 : VB_Sommerlicher_Waermeschutz.Kennwert_Klimaregion_Text = "Region A"
                        Case 1 : VB_Sommerlicher_Waermeschutz.Kennwert_Klimaregion_Text = "Region B"
                        Case 2 : VB_Sommerlicher_Waermeschutz.Kennwert_Klimaregion_Text = "Region C"
                    End Select

                    VB_Sommerlicher_Waermeschutz.Anzahl_Raeume = 0
                    For i = 1 To VB_Anzahl_Sommerlicher_Waermeschutz_Raum
                        With VB_Sommerlicher_Waermeschutz.Raum(i)
                            ' The room filter is the same as in 2014: a name and a nonzero floor
                            ' area are enough, and the outer wall area is not checked.
                            If .Bezeichnung = "" Or .Grundflaeche = 0 Then
                                .S_vorh = 0
                                .S_zul = 0
                                .S_Erfuellt = ""
                                .S_Erfuellt_Lang = ""
                            Else
                                VB_Sommerlicher_Waermeschutz.Anzahl_Raeume += 1
                                .S_vorh = 0
                                ' The window fields are cleared before the active check, so
                                ' deactivating a window removes its earlier Fc, g_total and S on
                                ' the next run.
                                For ii = 0 To VB_Anzahl_Sommerlicher_Waermeschutz_Fenster
                                    .Fenster(ii).Fenster_Fc = 0
                                    .Fenster(ii).Fenster_g_total = 0
                                    .Fenster(ii).Fenster_S = 0
                                    If .Fenster(ii).Aktiv Then
                                        .Fenster(ii).Fenster_Fc = Funktion_Fenster_Fc(.Fenster(ii).Sonnenschutz, .Fenster(ii).Verglasung)

                                        'g total
                                        .Fenster(ii).Fenster_g_total = .Fenster(ii).Fenster_Fc * .Fenster(ii).g_Wert

                                        '*********************************************************************************************
                                        'S
                                        If .Grundflaeche > 0 Then
                                            .Fenster(ii).Fenster_S = .Fenster(ii).Fenster_g_total * .Fenster(ii).Flaeche / .Grundflaeche
                                        End If
                                        '*********************************************************************************************
                                        'S Vorh
                                        .S_vorh += .Fenster(ii).Fenster_S
                                    End If
                                Next

                                .S_zul = 0

                                'Bauart
                                Select Case .Bauart_Typ
                                    Case 0
                                        Select Case .Bauart_Typ_Auswahl
                                            Case 0
                                                .Kennwert_Bauart_Text = "leichte Bauart"
                                            Case 1
                                                .Kennwert_Bauart_Text = "mittlere Bauart"
                                            Case 2
                                                .Kennwert_Bauart_Text = "schwere Bauart"
                                        End Select
                                    Case 1

                                End Select
                                '*********************************************************************

                                'Fensterfläche gesamt

                                Fensterflaeche_Gesamt = 0
                                If .Fenster(0).Aktiv Then Fensterflaeche_Gesamt += .Fenster(0).Flaeche
                                If .Fenster(1).Aktiv Then Fensterflaeche_Gesamt += .Fenster(1).Flaeche
                                If .Fenster(2).Aktiv Then Fensterflaeche_Gesamt += .Fenster(2).Flaeche
                                If .Fenster(3).Aktiv Then Fensterflaeche_Gesamt += .Fenster(3).Flaeche
                                If .Fenster(4).Aktiv Then Fensterflaeche_Gesamt += .Fenster(4).Flaeche
                                '*********************************************************************

                                'Fensterfläche geneigt
                                Fensterflaeche_Geneigt_Gesamt = 0
                                For ii = 0 To VB_Anzahl_Sommerlicher_Waermeschutz_Fenster
                                    If .Fenster(ii).Aktiv And .Fenster(ii).Neigung < 60 Then
                                        Fensterflaeche_Geneigt_Gesamt += .Fenster(ii).Flaeche
                                    End If
                                Next
                                '*********************************************************************

                                'Fensterfläche Nord
                                Nord_Fensterflaeche_Gesamt = 0
                                For ii = 0 To VB_Anzahl_Sommerlicher_Waermeschutz_Fenster
                                    If .Fenster(ii).Aktiv = True And .Fenster(ii).Neigung >= 60 Then
                                        Select Case .Fenster(ii).Himmelsrichtung
                                            Case -3, -1, -7
                                                Nord_Fensterflaeche_Gesamt += .Fenster(ii).Flaeche
                                        End Select
                                    End If
                                Next
                                '*********************************************************************

                                .Fensterflaeche_Gesamt = Fensterflaeche_Gesamt
                                .Fensterflaeche_Geneigt_Gesamt = Fensterflaeche_Geneigt_Gesamt
                                .Fensterflaeche_Nord_Gesamt = Nord_Fensterflaeche_Gesamt

                                ' These three labels correspond to ventilation levels 0, 1 and 2
                                ' in the Funktion_Nachtlueftung tables.
                                Select Case .Nachtlueftung_Typ_Auswahl
                                    Case 0 : .Kennwert_Nachtlueftung_Text = "ohne Nachtlüftung"
                                    Case 1 : .Kennwert_Nachtlueftung_Text = "erhöhte Nachtlüftung"
                                    Case 2 : .Kennwert_Nachtlueftung_Text = "hohe Nachtlüftung"
                                End Select

                                ' The lookup does not receive the EnEV year; only VB_Version.Typ
                                ' selects its table. The 2014 and 2020 rule sets therefore give
                                ' equal values for equal inputs.
                                .Kennwert_Nachtlueftung_Wert = Funktion_Nachtlueftung(VB_Version.Typ, VB_Sommerlicher_Waermeschutz.Klimaregion, .Bauart_Typ_Auswahl, .Nachtlueftung_Typ_Auswahl)
                                .Kennwert_Fensterflaechenanteil_Wert = Funktion_Fensterflaechenanteil(VB_Version.Typ, VB_Sommerlicher_Waermeschutz.Klimaregion, Fensterflaeche_Gesamt, .Grundflaeche)


                                Dim mit_Sonnenschutzvorrichtung As Boolean = False
                                Dim Fensterflaech_Gesamt As Single = 0
                                Dim Fensterflaeche_Sonnenschutz As Single = 0
                                ' The denominator here is summed over the full window loop,
                                ' whereas Fensterflaeche_Gesamt above covers slots 0 to 4 only.
                                For ii = 0 To VB_Anzahl_Sommerlicher_Waermeschutz_Fenster
                                    If .Fenster(ii).Aktiv Then
                                        Fensterflaech_Gesamt += .Fenster(ii).Flaeche
                                        If (.Fenster(ii).Sonnenschutz > 0 And .Fenster(ii).Nutzerunabhaengig) Then
                                            If .Fenster(ii).Fenster_g_total <= 0.4 Then
                                                mit_Sonnenschutzvorrichtung = True
                                                Fensterflaeche_Sonnenschutz += .Fenster(ii).Flaeche
                                            End If
                                        End If
                                    End If
                                Next

                                If .Sonnenschutzverglasung Then
                                    .Kennwert_Sonnenschutzverglasung_Text = "durch Sonnenschutzverglasung"
                                    .Kennwert_Sonnenschutzverglasung_Wert = 0.03
                                Else
                                    If mit_Sonnenschutzvorrichtung Then
                                        .Kennwert_Sonnenschutzverglasung_Text = "durch Sonnenschutzvorrichtung"
                                        .Kennwert_Sonnenschutzverglasung_Wert = If(Fensterflaech_Gesamt > 0, 0.03 * Fensterflaeche_Sonnenschutz / Fensterflaech_Gesamt, 0)
                                    Else
                                        .Kennwert_Sonnenschutzverglasung_Text = "keine Sonnenschutzverglasung"
                                        .Kennwert_Sonnenschutzverglasung_Wert = 0
                                    End If
                                End If

                                ' Both ratios use the total window area as denominator, so a room
                                ' with no active window area gets 0 for inclination and
                                ' orientation.
                                .Kennwert_Neigung_Wert = Funktion_Fensterneigung(Fensterflaeche_Geneigt_Gesamt, Fensterflaeche_Gesamt)
                                .Kennwert_Orientierung_Wert = Funktion_Fensterorientierung(Nord_Fensterflaeche_Gesamt, Fensterflaeche_Gesamt)
                                .Kennwert_passive_Kuehlung_Wert = Funktion_passive_Kuehlung(.Passive_Kuehlung_Aktiv, .Bauart_Typ_Auswahl)

                                ' The sum can be negative when the window share term is strongly
                                ' negative; in that case any positive S_vorh fails.
                                .S_zul = .Kennwert_Nachtlueftung_Wert + .Kennwert_Fensterflaechenanteil_Wert + .Kennwert_Sonnenschutzverglasung_Wert + .Kennwert_Neigung_Wert + .Kennwert_Orientierung_Wert + .Kennwert_passive_Kuehlung_Wert

                                .S_Erfuellt = ""
                                .S_Erfuellt_Lang = ""
                                If .S_vorh <= .S_zul Then
                                    .S_Erfuellt = MySprache(My.Settings.Beschriftung_Anforderung_Erfuellt)
                                    .S_Erfuellt_Lang = "S vorh <= S zul - " & MySprache(My.Settings.Beschriftung_Anforderung_Erfuellt)
                                Else
                                    .S_Erfuellt = MySprache(My.Settings.Beschriftung_Anforderung_Nicht_Erfuellt)
                                    .S_Erfuellt_Lang = "S vorh > S zul - " & MySprache(My.Settings.Beschriftung_Anforderung_Nicht_Erfuellt)
                                End If
                            End If
                        End With
                    Next
            End Select
        Else
            ' For an inactive record, the region and every room's partial values, S values and
            ' labels are reset. Anzahl_Raeume and the per-window fields keep their values.
            VB_Sommerlicher_Waermeschutz.Kennwert_Klimaregion_Text = ""
            VB_Sommerlicher_Waermeschutz.Kennwert_Klimaregion_Wert = 0
            ' The cleared slots are 1 to VB_Anzahl_Sommerlicher_Waermeschutz_Raum, the same range
            ' the calculation loops use.
            For i = 1 To VB_Anzahl_Sommerlicher_Waermeschutz_Raum
                With VB_Sommerlicher_Waermeschutz.Raum(i)
                    .Kennwert_Bauart_Text = ""
                    .Kennwert_Bauart_Wert = 0
                    .Kennwert_Nachtlueftung_Text = ""
                    .Kennwert_Nachtlueftung_Wert = 0
                    .Kennwert_Sonnenschutzverglasung_Text = ""
                    .Kennwert_Sonnenschutzverglasung_Wert = 0
                    .Kennwert_Neigung_Wert = 0
                    .Kennwert_Orientierung_Wert = 0
                    .Kennwert_Fensterflaechenanteil_Wert = 0
                    .Kennwert_passive_Kuehlung_Wert = 0
                    .S_vorh = 0
                    .S_zul = 0
                    .S_Erfuellt = ""
                    .S_Erfuellt_Lang = ""
                End With
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns Wert_A - Wert_B × window area / floor area, with the constants chosen by
    ''' Typ_Berechnung: 0.06 and 0.231 for 7, 0.03 and 0.115 for 6. Example for Typ 6: 4 m² on 20 m²
    ''' gives 0.03 - 0.115 × 0.2 = 0.007.
    ''' </summary>
    Function Funktion_Fensterflaechenanteil(ByVal Typ_Berechnung As Single, ByVal Klimaregion As Single, ByVal Fensterflaeche As Single, ByVal Nettogrundflaeche As Single) As Single
        Dim Ergebnis, Wert_A, Wert_B As Single

        Wert_A = 0
        Wert_B = 0
        Ergebnis = 0

        ' Any other Typ_Berechnung leaves both constants at 0, so the result is 0 whatever the
        ' areas are.
        Select Case Typ_Berechnung
            Case 7
                Wert_A = 0.06
                Wert_B = 0.231
            Case 6
                Wert_A = 0.03
                Wert_B = 0.115
        End Select

        ' Only exactly 0 is rejected, and then 0 is returned; a negative floor area is divided
        ' normally.
        If Nettogrundflaeche <> 0 Then
            Ergebnis = Wert_A - (Wert_B * (Fensterflaeche / Nettogrundflaeche))
        End If

        Return Ergebnis
    End Function

    ''' <summary>
    ''' This is a nested table lookup. Typ_Berechnung picks one of two tables (7 or 6), then climate
    ''' region 0 to 2, construction 0 to 2 and ventilation level 0 to 2 select a cell. Any value
    ''' outside these lists at any level returns 0. Within each table, values rise with heavier
    ''' construction and stronger ventilation and fall from region A to region C.
    ''' </summary>
    Function Funktion_Nachtlueftung(ByVal Typ_Berechnung As Single, ByVal Klimaregion As Single, ByVal Bauart As Single, ByVal Nachtlueftung As Single) As Single
        Dim Ergebnis As Single = 0

        Select Case Typ_Berechnung
            ' Table for Typ_Berechnung 7. Example: region A, heavy construction and ventilation
            ' level 2 give the largest entry, 0.181; region C, light construction and no
            ' ventilation give the smallest, 0.041.
            Case 7
                Select Case Klimaregion
                    Case 0 'Region A
                        Select Case Bauart
                            Case 0 'leichte Bauart
                                Select Case Nachtlueftung
                                    Case 0 'ohne
                                        Ergebnis = 0.071
                                    Case 1 'erhöht
                                        Ergebnis = 0.098
                                    Case 2 'hoch
                                        Ergebnis = 0.128
                                End Select
                            Case 1 'mittlere Bauart
                                Select Case Nachtlueftung
                                    Case 0 'ohne
                                        Ergebnis = 0.08
                                    Case 1 'erhöht
                                        Ergebnis = 0.114
                                    Case 2 'hoch
                                        Ergebnis = 0.16
                                End Select
                            Case 2 'schwere Bauart
                                Select Case Nachtlueftung
                                    Case 0 'ohne
                                        Ergebnis = 0.087
                                    Case 1 'erhöht
                                        Ergebnis = 0.125
                                    Case 2 'hoch
                                        Ergebnis = 0.181
                                End Select
                        End Select
                    Case 1 'Region B
                        Select Case Bauart
                            Case 0 'leichte Bauart
                                Select Case Nachtlueftung
                                    Case 0 'ohne
                                        Ergebnis = 0.056
                                    Case 1 'erhöht
                                        Ergebnis = 0.088
                                    Case 2 'hoch
                                        Ergebnis = 0.117
                                End Select
                            Case 1 'mittlere Bauart
                                Select Case Nachtlueftung
                                    Case 0 'ohne
                                        Ergebnis = 0.067
                                    Case 1 'erhöht
                                        Ergebnis = 0.103
                                    Case 2 'hoch
                                        Ergebnis = 0.152
                                End Select
                            Case 2 'schwere Bauart
                                Select Case Nachtlueftung
                                    Case 0 'ohne
                                        Ergebnis = 0.074
                                    Case 1 'erhöht
                                        Ergebnis = 0.113
                                    Case 2 'hoch
                                        Ergebnis = 0.171
                                End Select
                        End Select
                    Case 2 'Region C
                        Select Case Bauart
                            Case 0 'leichte Bauart
                                Select Case Nachtlueftung
                                    Case 0 'ohne
                                        Ergebnis = 0.041
                                    Case 1 'erhöht
                                        Ergebnis = 0.078
                                    Case 2 'hoch
                                        Ergebnis = 0.105
                                End Select
                            Case 1 'mittlere Bauart
                                Select Case Nachtlueftung
                                    Case 0 'ohne
                                        Ergebnis = 0.054
                                    Case 1 'erhöht
                                        Ergebnis = 0.092
                                    Case 2 'hoch
                                        Ergebnis = 0.143
                                End Select
                            Case 2 'schwere Bauart
                                Select Case Nachtlueftung
                                    Case 0 'ohne
                                        Ergebnis = 0.061
                                    Case 1 'erhöht
                                        Ergebnis = 0.101
                                    Case 2 'hoch
                                        Ergebnis = 0.16
                                End Select
                        End Select
                End Select
            ' Table for Typ_Berechnung 6. Every cell is lower than the matching cell for 7; for
            ' example, region A, medium construction and level 1 give 0.089 against 0.114.
            Case 6
                Select Case Klimaregion
                    Case 0 'Region A
                        Select Case Bauart
                            Case 0 'leichte Bauart
                                Select Case Nachtlueftung
                                    Case 0 'ohne
                                        Ergebnis = 0.013
                                    Case 1 'erhöht
                                        Ergebnis = 0.071
                                    Case 2 'hoch
                                        Ergebnis = 0.09
                                End Select
                            Case 1 'mittlere Bauart
                                Select Case Nachtlueftung
                                    Case 0 'ohne
                                        Ergebnis = 0.02
                                    Case 1 'erhöht
                                        Ergebnis = 0.089
                                    Case 2 'hoch
                                        Ergebnis = 0.135
                                End Select
                            Case 2 'schwere Bauart
                                Select Case Nachtlueftung
                                    Case 0 'ohne
                                        Ergebnis = 0.025
                                    Case 1 'erhöht
                                        Ergebnis = 0.101
                                    Case 2 'hoch
                                        Ergebnis = 0.17
                                End Select
                        End Select
                    Case 1 'Region B
                        Select Case Bauart
                            Case 0 'leichte Bauart
                                Select Case Nachtlueftung
                                    Case 0 'ohne
                                        Ergebnis = 0.007
                                    Case 1 'erhöht
                                        Ergebnis = 0.06
                                    Case 2 'hoch
                                        Ergebnis = 0.082
                                End Select
                            Case 1 'mittlere Bauart
                                Select Case Nachtlueftung
                                    Case 0 'ohne
                                        Ergebnis = 0.013
                                    Case 1 'erhöht 
                                        Ergebnis = 0.081
                                    Case 2 'hoch
                                        Ergebnis = 0.124
                                End Select
                            Case 2 'schwere Bauart
                                Select Case Nachtlueftung
                                    Case 0 'ohne
                                        Ergebnis = 0.018
                                    Case 1 'erhöht
                                        Ergebnis = 0.092
                                    Case 2 'hoch
                                        Ergebnis = 0.158
                                End Select
                        End Select
                    Case 2 'Region C
                        Select Case Bauart
                            Case 0 'leichte Bauart
                                Select Case Nachtlueftung
                                    Case 0 'ohne
                                        ' In this table, region C with light construction and no
                                        ' night ventilation adds nothing to S_zul.
                                        Ergebnis = 0.0
                                    Case 1 'erhöht
                                        Ergebnis = 0.048
                                    Case 2 'hoch
                                        Ergebnis = 0.074
                                End Select
                            Case 1 'mittlere Bauart
                                Select Case Nachtlueftung
                                    Case 0 'ohne
                                        Ergebnis = 0.006
                                    Case 1 'erhöht
                                        Ergebnis = 0.072
                                    Case 2 'hoch
                                        Ergebnis = 0.113
                                End Select
                            Case 2 'schwere Bauart
                                Select Case Nachtlueftung
                                    Case 0 'ohne
                                        Ergebnis = 0.011
                                    Case 1 'erhöht
                                        Ergebnis = 0.083
                                    Case 2 'hoch
                                        Ergebnis = 0.145
                                End Select
                        End Select
                End Select
        End Select

        Return Ergebnis
    End Function

    ''' <summary>
    ''' The inclination term is -0.035 times the inclined share of the window area, so it is never
    ''' positive. Example: 3 m² inclined out of 12 m² gives -0.035 × 0.25 = -0.00875. A zero total
    ''' returns 0.
    ''' </summary>
    Function Funktion_Fensterneigung(ByVal Fensterflaeche_geneigt As Single, ByVal Fensterflaeche_Gesamt As Single) As Single
        Dim Ergebnis As Single = 0

        If Fensterflaeche_Gesamt <> 0 Then
            Ergebnis = -0.035 * (Fensterflaeche_geneigt / Fensterflaeche_Gesamt)
        End If

        Return Ergebnis
    End Function

    ''' <summary>
    ''' The orientation term is 0.1 times the north share of the window area. Example: 3 m² north
    ''' out of 12 m² gives 0.025. A zero total returns 0.
    ''' </summary>
    Function Funktion_Fensterorientierung(ByVal Fensterflaeche_Nord As Single, ByVal Fensterflaeche_Gesamt As Single) As Single
        Dim Ergebnis As Single = 0

        If Fensterflaeche_Gesamt <> 0 Then
            Ergebnis = 0.1 * (Fensterflaeche_Nord / Fensterflaeche_Gesamt)
        End If

        Return Ergebnis
    End Function

    ''' <summary>
    ''' The passive cooling bonus depends on the construction code: 0.02, 0.04 or 0.06 for 0, 1 or
    ''' 2. A disabled flag or any other code returns 0, and since Bauart is a Single only exact
    ''' whole values match.
    ''' </summary>
    Function Funktion_passive_Kuehlung(ByVal Aktiv As Boolean, ByVal Bauart As Single) As Single
        Dim Ergebnis As Single = 0

        If Aktiv Then
            Select Case Bauart
                Case 0 : Ergebnis = 0.02
                Case 1 : Ergebnis = 0.04
                Case 2 : Ergebnis = 0.06
            End Select
        Else
            Ergebnis = 0
        End If

        Return Ergebnis
    End Function

    ''' <summary>
    ''' Looks up the reduction factor by shading code and glazing code. The codes handled are
    ''' shading 0 to 3 and 12 to 17 and glazing 0 to 2; any other combination returns 0. Shading 0
    ''' gives 1.0 for every glazing code, meaning no reduction.
    ''' </summary>
    Function Funktion_Fenster_Fc(ByVal Sonnenschutz As Integer, ByVal Verglasung As Integer) As Single
        Dim Ergebnis As Single = 0

        Select Case Sonnenschutz
            Case 0
                Select Case Verglasung
                    Case 0
                        Ergebnis = 1.0
                    Case 2
                        Ergebnis = 1.0
                    Case 1
                        Ergebnis = 1.0
                End Select
            ' For shading codes 1 and 2, glazing 2 is 0.05 higher than glazing 0 and 1. For code 3
            ' it is glazing 1 that is 0.05 lower.
            Case 1
                Select Case Verglasung
                    Case 0
                        Ergebnis = 0.65
                    Case 2
                        Ergebnis = 0.7
                    Case 1
                        Ergebnis = 0.65
                End Select
            Case 2
                Select Case Verglasung
                    Case 0
                        Ergebnis = 0.75
                    Case 2
                        Ergebnis = 0.8
                    Case 1
                        Ergebnis = 0.75
                End Select
            Case 3
                Select Case Verglasung
                    Case 0
                        Ergebnis = 0.9
                    Case 2
                        Ergebnis = 0.9
                    Case 1
                        Ergebnis = 0.85
                End Select
            ' For shading codes 12 to 17, glazing 1 and 2 share a value 0.05 below glazing 0.
            ' Example: code 14 with glazing 0 and a g value of 0.6 gives g_total 0.18, under the
            ' 0.4 limit for the shading bonus.
            Case 12
                Select Case Verglasung
                    Case 0
                        Ergebnis = 0.35
                    Case 2
                        Ergebnis = 0.3
                    Case 1
                        Ergebnis = 0.3
                End Select
            Case 13
                Select Case Verglasung
                    Case 0
                        Ergebnis = 0.15
                    Case 2
                        Ergebnis = 0.1
                    Case 1
                        Ergebnis = 0.1
                End Select
            Case 14
                Select Case Verglasung
                    Case 0
                        Ergebnis = 0.3
                    Case 2
                        Ergebnis = 0.25
                    Case 1
                        Ergebnis = 0.25
                End Select
            Case 15
                Select Case Verglasung
                    Case 0
                        Ergebnis = 0.2
                    Case 2
                        Ergebnis = 0.15
                    Case 1
                        Ergebnis = 0.15
                End Select
            Case 16
                Select Case Verglasung
                    Case 0
                        Ergebnis = 0.3
                    Case 2
                        Ergebnis = 0.25
                    Case 1
                        Ergebnis = 0.25
                End Select
            Case 17
                Select Case Verglasung
                    Case 0
                        Ergebnis = 0.55
                    Case 2
                        Ergebnis = 0.5
                    Case 1
                        Ergebnis = 0.5
                End Select
        End Select

        ' The result becomes Fenster_Fc in the 2014 and 2020 rule sets, where it is multiplied by
        ' the window's g value to give g_total.
        Return Ergebnis
    End Function


End Module
