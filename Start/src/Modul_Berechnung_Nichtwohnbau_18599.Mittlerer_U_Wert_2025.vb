Partial Module Modul_Berechnung_Nichtwohnbau_18599

    ''' <summary>
    ''' Evaluates the average U-values of opaque, transparent and skylight-strip surfaces against
    ''' the statutory limit and five BEG levels. It writes a percentage and a label for each zone,
    ''' counts the zones that pass, and builds area-weighted averages per set-temperature class in
    ''' VB_Allgemein.Nichtwohnbau_U_Durchschnitt. It only reads the per-zone actual values, limits
    ''' and component areas, so these must be filled before the call.
    ''' </summary>
    Sub Berechnen_NWB_18599_mittlerer_U_Wert_2025()

        ' Holds the zone index and is used only in mode 0. The other modes work on a single record
        ' and never read it. Although it is declared as Single, the For loop steps it 1, 2, 3 and
        ' so on with the default step of 1, and each value indexes VB_Zonen directly.
        Dim i As Single

        ' Every counter and accumulator below is updated with += in the mode blocks, so all of
        ' them must be zeroed here on each run. Otherwise the results of the previous run would be
        ' added in again.
        With VB_Allgemein.Nichtwohnbau_U_Durchschnitt
            ' Starts true on every run, so a failure from an earlier run does not carry over. A
            ' failed statutory check below clears it.
            .U_Durchschnitt_Erfuellt = True

            ' Counts the evaluated zones with positive net area. The *_erfuellt counters below
            ' count how many of those zones meet each limit, so this value is their common
            ' denominator.
            .U_Durchschnitt_Zonen_vorh = 0
            ' These are the three statutory counters, one per component kind. Each evaluated zone
            ' adds at most 1 to each of them, so every counter ends between 0 and Zonen_vorh.
            ' Example: 4 zones with area, of which 3 meet the opaque limit, leave 3 here and 4 in
            ' Zonen_vorh.
            .U_Durchschnitt_Zonen_Opake_erfuellt = 0
            ' Counts zones whose transparent percentage is at most 100. The three kinds are tested
            ' independently, so a zone can be counted here while failing the opaque check.
            .U_Durchschnitt_Zonen_Transparent_erfuellt = 0
            ' The skylight-strip counterpart. Its value does not depend on either of the two
            ' counters above.
            .U_Durchschnitt_Zonen_Lichtband_erfuellt = 0
            ' Fifteen BEG counters follow, one for each pair of level (100, 85, 70, 55, 40) and
            ' kind (opaque, transparent, skylight strip). Mode 3 never increments them, so after
            ' an extension run all fifteen read 0 rather than a count left from an earlier zone or
            ' single-zone run.
            .U_Durchschnitt_Zonen_BEG_100_Opake_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_100_Transparent_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_100_Lichtband_erfuellt = 0
            ' Level 85 counters. A zone adds to them only when its raw actual value is at or below
            ' its own level-85 limit, whatever its level-100 result was.
            .U_Durchschnitt_Zonen_BEG_85_Opake_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_85_Transparent_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_85_Lichtband_erfuellt = 0
            ' Level 70 counters. They are filled by the same raw-value test, each against its own
            ' limit field.
            .U_Durchschnitt_Zonen_BEG_70_Opake_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_70_Transparent_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_70_Lichtband_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_55_Opake_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_55_Transparent_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_55_Lichtband_erfuellt = 0
            ' Level 40 counters close the list. With the statutory counters above and Zonen_vorh,
            ' 19 per-run counters start from 0 here.
            .U_Durchschnitt_Zonen_BEG_40_Opake_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_40_Transparent_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_40_Lichtband_erfuellt = 0

            ' For each set-temperature class and component kind these fields hold the zone count,
            ' the summed area, and the weighted actual, statutory and five BEG values. During
            ' accumulation they are sums; they become averages only after the division step.
            .U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Opak = 0
            ' The summed component area becomes the divisor after accumulation, so it must start
            ' at 0. A leftover area from an earlier run would enlarge the divisor and pull the
            ' class average toward zero. Example: a stale 100 m² plus a new 200 m² would divide a
            ' sum of 60 by 300 and give 0.20 instead of 0.30.
            .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak = 0
            ' Accumulates the actual U-value times the opaque area. It holds a sum until the
            ' division step and an area-weighted average after it.
            .U_Durchschnitt_Solltemp_1_Opak_vorh = 0
            ' Accumulates the statutory limit times the same area, so the class limit is averaged
            ' with the same weights as the actual value and the two can be read side by side.
            .U_Durchschnitt_Solltemp_1_Opak_zul = 0
            ' The five BEG sums for class-1 opaque surfaces start here. Mode 3 adds nothing to
            ' them, so they end a mode-3 run as 0.
            .U_Durchschnitt_Solltemp_1_Opak_BEG_100_zul = 0
            .U_Durchschnitt_Solltemp_1_Opak_BEG_85_zul = 0
            .U_Durchschnitt_Solltemp_1_Opak_BEG_70_zul = 0
            .U_Durchschnitt_Solltemp_1_Opak_BEG_55_zul = 0
            .U_Durchschnitt_Solltemp_1_Opak_BEG_40_zul = 0

            ' The class-1 transparent group holds the same nine fields as the opaque group: count,
            ' area, actual sum, statutory sum and five BEG sums.
            .U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Transparent = 0
            ' The transparent divisor is kept apart from the opaque one, so window area never
            ' dilutes the opaque averages or the reverse.
            .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent = 0
            .U_Durchschnitt_Solltemp_1_Transparent_vorh = 0
            .U_Durchschnitt_Solltemp_1_Transparent_zul = 0
            .U_Durchschnitt_Solltemp_1_Transparent_BEG_100_zul = 0
            .U_Durchschnitt_Solltemp_1_Transparent_BEG_85_zul = 0
            .U_Durchschnitt_Solltemp_1_Transparent_BEG_70_zul = 0
            .U_Durchschnitt_Solltemp_1_Transparent_BEG_55_zul = 0
            .U_Durchschnitt_Solltemp_1_Transparent_BEG_40_zul = 0

            ' The class-1 skylight-strip group, reset like the other two kinds.
            .U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Lichtband = 0
            .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband = 0
            .U_Durchschnitt_Solltemp_1_Lichtband_vorh = 0
            .U_Durchschnitt_Solltemp_1_Lichtband_zul = 0
            .U_Durchschnitt_Solltemp_1_Lichtband_BEG_100_zul = 0
            .U_Durchschnitt_Solltemp_1_Lichtband_BEG_85_zul = 0
            .U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_zul = 0
            .U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_zul = 0
            .U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_zul = 0

            ' The class-2 groups begin here. They are filled from records whose
            ' Raum_Solltemperatur is 1.
            .U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Opak = 0
            .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak = 0
            .U_Durchschnitt_Solltemp_2_Opak_vorh = 0
            .U_Durchschnitt_Solltemp_2_Opak_zul = 0
            .U_Durchschnitt_Solltemp_2_Opak_BEG_100_zul = 0
            .U_Durchschnitt_Solltemp_2_Opak_BEG_85_zul = 0
            .U_Durchschnitt_Solltemp_2_Opak_BEG_70_zul = 0
            .U_Durchschnitt_Solltemp_2_Opak_BEG_55_zul = 0
            .U_Durchschnitt_Solltemp_2_Opak_BEG_40_zul = 0

            ' Class-2 transparent fields. As in class 1, the area field is the divisor and the
            ' count field is never divided.
            .U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Transparent = 0
            .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent = 0
            .U_Durchschnitt_Solltemp_2_Transparent_vorh = 0
            .U_Durchschnitt_Solltemp_2_Transparent_zul = 0
            .U_Durchschnitt_Solltemp_2_Transparent_BEG_100_zul = 0
            .U_Durchschnitt_Solltemp_2_Transparent_BEG_85_zul = 0
            .U_Durchschnitt_Solltemp_2_Transparent_BEG_70_zul = 0
            .U_Durchschnitt_Solltemp_2_Transparent_BEG_55_zul = 0
            .U_Durchschnitt_Solltemp_2_Transparent_BEG_40_zul = 0

            ' Class-2 skylight-strip fields.
            .U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Lichtband = 0
            .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband = 0
            .U_Durchschnitt_Solltemp_2_Lichtband_vorh = 0
            .U_Durchschnitt_Solltemp_2_Lichtband_zul = 0
            .U_Durchschnitt_Solltemp_2_Lichtband_BEG_100_zul = 0
            .U_Durchschnitt_Solltemp_2_Lichtband_BEG_85_zul = 0
            .U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_zul = 0
            .U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_zul = 0
            .U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_zul = 0

            ' The class-3 groups are filled from records whose Raum_Solltemperatur is 2. The three
            ' classes hold 81 reset fields in all: 3 classes × 3 kinds × 9 values.
            .U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Opak = 0
            .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak = 0
            .U_Durchschnitt_Solltemp_3_Opak_vorh = 0
            .U_Durchschnitt_Solltemp_3_Opak_zul = 0
            .U_Durchschnitt_Solltemp_3_Opak_BEG_100_zul = 0
            .U_Durchschnitt_Solltemp_3_Opak_BEG_85_zul = 0
            .U_Durchschnitt_Solltemp_3_Opak_BEG_70_zul = 0
            .U_Durchschnitt_Solltemp_3_Opak_BEG_55_zul = 0
            .U_Durchschnitt_Solltemp_3_Opak_BEG_40_zul = 0

            ' Class-3 transparent fields.
            .U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Transparent = 0
            .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent = 0
            .U_Durchschnitt_Solltemp_3_Transparent_vorh = 0
            .U_Durchschnitt_Solltemp_3_Transparent_zul = 0
            .U_Durchschnitt_Solltemp_3_Transparent_BEG_100_zul = 0
            .U_Durchschnitt_Solltemp_3_Transparent_BEG_85_zul = 0
            .U_Durchschnitt_Solltemp_3_Transparent_BEG_70_zul = 0
            .U_Durchschnitt_Solltemp_3_Transparent_BEG_55_zul = 0
            .U_Durchschnitt_Solltemp_3_Transparent_BEG_40_zul = 0

            ' Class-3 skylight-strip fields. This is the last group reset before the mode is
            ' chosen.
            .U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Lichtband = 0
            .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband = 0
            .U_Durchschnitt_Solltemp_3_Lichtband_vorh = 0
            .U_Durchschnitt_Solltemp_3_Lichtband_zul = 0
            .U_Durchschnitt_Solltemp_3_Lichtband_BEG_100_zul = 0
            .U_Durchschnitt_Solltemp_3_Lichtband_BEG_85_zul = 0
            .U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_zul = 0
            .U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_zul = 0
            .U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_zul = 0
        End With

        ' Randbedingung_Berechnungsart selects which records are evaluated: 0 is the zone list, 1
        ' is VB_Einzonengebaeude and 3 is VB_Anbau. For any other value, every result keeps the
        ' reset value from above.
        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0 Then

            ' Zones are read from index 1 up to VB_Anzahl_Zonen. Element 0 of VB_Zonen is never
            ' visited.
            For i = 1 To VB_Anzahl_Zonen
                ' Reads with a leading dot and writes to the Prozent and Text fields refer to the
                ' zone record at index i. The per-zone results are therefore stored on the
                ' VB_Zonen record, and the building-wide results go to
                ' VB_Allgemein.Nichtwohnbau_U_Durchschnitt.
                With VB_Zonen(i)
                    ' Zones without positive net floor area are skipped entirely. They are not
                    ' counted in Zonen_vorh, and their percentage and text fields keep whatever
                    ' they held before this run.
                    If .Nettoflaeche > 0.0 Then
                        ' Incremented before any limit is checked, so zones that fail every test
                        ' are still counted. For example, 2 zones meeting BEG 55 opaque out of 5
                        ' read as 2 of 5 against this value.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_vorh += 1

                        ' The statutory check compares the percentage vorh / zul × 100 against
                        ' 100, so a value equal to the limit passes. Example: 0.30 / 0.35 × 100 ≈
                        ' 85.7 is met; 0.40 / 0.35 × 100 ≈ 114.3 is not met. The percentage is
                        ' written in both branches, so only the counter and the label depend on
                        ' the result.
                        If .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_Opake_zul * 100 <= 100 Then
                            ' Counted only in the passing branch. Zonen_vorh minus this value is
                            ' the number of evaluated zones that exceed the opaque statutory
                            ' limit.
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_Opake_erfuellt += 1
                            ' The stored percentage repeats the expression used in the test, so a
                            ' value of at most 100 goes with the pass label. Example: 0.24 / 0.28
                            ' × 100 ≈ 85.7.
                            .U_Durchschnitt_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_Opake_zul * 100
                            ' The pass label is whatever MySprache returns for the settings entry
                            ' for a met requirement. The failing branch passes the entry for a
                            ' requirement not met, so the two Text values differ only by that key.
                            .U_Durchschnitt_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            ' In this branch the percentage is above 100 and shows how far the
                            ' limit is exceeded. Example: 0.50 / 0.40 × 100 = 125, which is 25
                            ' percent over the limit.
                            .U_Durchschnitt_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_Opake_zul * 100
                            .U_Durchschnitt_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                            ' A failed statutory check clears the building-wide flag. The BEG
                            ' checks below never touch it, so the flag reflects only the statutory
                            ' limits.
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Erfuellt = False
                        End If

                        ' Same percentage test as for opaque surfaces, applied to the transparent
                        ' averages.
                        If .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_Transparent_zul * 100 <= 100 Then
                            ' The transparent counter is incremented regardless of the opaque
                            ' result above. A zone can fail the opaque test and still count here.
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_Transparent_erfuellt += 1
                            ' Example: an actual value of 1.1 against a limit of 1.3 gives 1.1 /
                            ' 1.3 × 100 ≈ 84.6, stored with the pass label.
                            .U_Durchschnitt_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_Transparent_zul * 100
                            .U_Durchschnitt_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            .U_Durchschnitt_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_Transparent_zul * 100
                            .U_Durchschnitt_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                            ' A single transparent failure in any zone is enough. Nothing later in
                            ' the run sets the flag back to True, so the building-wide result
                            ' stays not met even if every other zone passes.
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Erfuellt = False
                        End If

                        ' Same percentage test, applied to the skylight-strip averages.
                        If .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_Lichtband_zul * 100 <= 100 Then
                            ' Like the other two counters, this one counts zones, not area. A
                            ' small zone therefore counts as much as a large one.
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_Lichtband_erfuellt += 1
                            .U_Durchschnitt_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_Lichtband_zul * 100
                            .U_Durchschnitt_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            ' Example: 2.4 / 2.0 × 100 = 120, stored with the fail label.
                            .U_Durchschnitt_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_Lichtband_zul * 100
                            .U_Durchschnitt_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                            ' This is the third and last place in the zone loop that can clear the
                            ' building-wide flag, here for skylight strips.
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Erfuellt = False
                        End If

                        ' The funding levels compare the raw U-values instead of the percentage.
                        ' The percentage against each level's limit is still stored in both
                        ' branches. Each level is tested and counted on its own, so one zone can
                        ' count toward several levels. Nothing here relies on a pass at one level
                        ' implying a pass at another.
                        If .U_Durchschnitt_Opake_vorh <= .U_Durchschnitt_BEG_100_Opake_zul Then
                            ' Passing at BEG 100 for opaque surfaces. Example: an actual value of
                            ' 0.25 against a level limit of 0.28 passes, and the stored percentage
                            ' is 0.25 / 0.28 × 100 ≈ 89.3. For a positive limit, the raw test
                            ' gives the same verdict as a percentage of at most 100.
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_100_Opake_erfuellt += 1
                            .U_Durchschnitt_BEG_100_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_100_Opake_zul * 100
                            .U_Durchschnitt_BEG_100_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            ' In the failing branch the percentage exceeds 100 whenever the limit
                            ' is positive. Example: 0.30 / 0.28 × 100 ≈ 107.1.
                            .U_Durchschnitt_BEG_100_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_100_Opake_zul * 100
                            .U_Durchschnitt_BEG_100_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        End If
                        ' BEG 85 tests the same actual value against its own limit field. The
                        ' result does not depend on the BEG 100 outcome, so any mix of passes and
                        ' fails across the levels is counted as it falls.
                        If .U_Durchschnitt_Opake_vorh <= .U_Durchschnitt_BEG_85_Opake_zul Then
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_85_Opake_erfuellt += 1
                            .U_Durchschnitt_BEG_85_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_85_Opake_zul * 100
                            .U_Durchschnitt_BEG_85_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            .U_Durchschnitt_BEG_85_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_85_Opake_zul * 100
                            .U_Durchschnitt_BEG_85_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        End If
                        ' BEG 70 opaque. Example: limits of 0.28, 0.26 and 0.24 at levels 100, 85
                        ' and 70 with an actual value of 0.25 give pass, pass, fail. Only the
                        ' first two level counters go up.
                        If .U_Durchschnitt_Opake_vorh <= .U_Durchschnitt_BEG_70_Opake_zul Then
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_70_Opake_erfuellt += 1
                            .U_Durchschnitt_BEG_70_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_70_Opake_zul * 100
                            .U_Durchschnitt_BEG_70_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            .U_Durchschnitt_BEG_70_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_70_Opake_zul * 100
                            .U_Durchschnitt_BEG_70_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        End If
                        ' BEG 55 opaque. The counter, percentage and label here come only from
                        ' this record's BEG_55 limit.
                        If .U_Durchschnitt_Opake_vorh <= .U_Durchschnitt_BEG_55_Opake_zul Then
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_55_Opake_erfuellt += 1
                            .U_Durchschnitt_BEG_55_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_55_Opake_zul * 100
                            .U_Durchschnitt_BEG_55_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            .U_Durchschnitt_BEG_55_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_55_Opake_zul * 100
                            .U_Durchschnitt_BEG_55_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        End If
                        ' BEG 40 opaque, the last of the five opaque levels. Each of the five
                        ' blocks writes its own Prozent and Text pair, so all five pairs are
                        ' refreshed for every evaluated zone.
                        If .U_Durchschnitt_Opake_vorh <= .U_Durchschnitt_BEG_40_Opake_zul Then
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_40_Opake_erfuellt += 1
                            .U_Durchschnitt_BEG_40_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_40_Opake_zul * 100
                            .U_Durchschnitt_BEG_40_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            .U_Durchschnitt_BEG_40_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_40_Opake_zul * 100
                            .U_Durchschnitt_BEG_40_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        End If

                        ' Same raw-value comparison per funding level, applied to transparent
                        ' surfaces.
                        If .U_Durchschnitt_Transparent_vorh <= .U_Durchschnitt_BEG_100_Transparent_zul Then
                            ' BEG 100 transparent. The transparent actual value is tested only
                            ' against the transparent level limit, and the opaque results above
                            ' have no effect here. Example: 0.95 against 1.0 passes at 95 percent.
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_100_Transparent_erfuellt += 1
                            .U_Durchschnitt_BEG_100_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_100_Transparent_zul * 100
                            .U_Durchschnitt_BEG_100_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            ' Example: 1.2 against a limit of 1.0 fails and stores 120.
                            .U_Durchschnitt_BEG_100_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_100_Transparent_zul * 100
                            .U_Durchschnitt_BEG_100_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        End If
                        ' BEG 85 transparent, counted independently of the other levels.
                        If .U_Durchschnitt_Transparent_vorh <= .U_Durchschnitt_BEG_85_Transparent_zul Then
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_85_Transparent_erfuellt += 1
                            .U_Durchschnitt_BEG_85_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_85_Transparent_zul * 100
                            .U_Durchschnitt_BEG_85_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            .U_Durchschnitt_BEG_85_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_85_Transparent_zul * 100
                            .U_Durchschnitt_BEG_85_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        End If
                        ' BEG 70 transparent. Example: 0.95 against a limit of 0.9 fails at about
                        ' 105.6 percent, even if the same zone passed at level 100.
                        If .U_Durchschnitt_Transparent_vorh <= .U_Durchschnitt_BEG_70_Transparent_zul Then
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_70_Transparent_erfuellt += 1
                            .U_Durchschnitt_BEG_70_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_70_Transparent_zul * 100
                            .U_Durchschnitt_BEG_70_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            .U_Durchschnitt_BEG_70_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_70_Transparent_zul * 100
                            .U_Durchschnitt_BEG_70_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        End If
                        ' BEG 55 transparent.
                        If .U_Durchschnitt_Transparent_vorh <= .U_Durchschnitt_BEG_55_Transparent_zul Then
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_55_Transparent_erfuellt += 1
                            .U_Durchschnitt_BEG_55_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_55_Transparent_zul * 100
                            .U_Durchschnitt_BEG_55_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            .U_Durchschnitt_BEG_55_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_55_Transparent_zul * 100
                            .U_Durchschnitt_BEG_55_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        End If
                        ' BEG 40 transparent, the last transparent level.
                        If .U_Durchschnitt_Transparent_vorh <= .U_Durchschnitt_BEG_40_Transparent_zul Then
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_40_Transparent_erfuellt += 1
                            .U_Durchschnitt_BEG_40_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_40_Transparent_zul * 100
                            .U_Durchschnitt_BEG_40_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            .U_Durchschnitt_BEG_40_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_40_Transparent_zul * 100
                            .U_Durchschnitt_BEG_40_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        End If

                        ' Same raw-value comparison per funding level, applied to skylight-strip
                        ' surfaces.
                        If .U_Durchschnitt_Lichtband_vorh <= .U_Durchschnitt_BEG_100_Lichtband_zul Then
                            ' BEG 100 skylight strips. Example: an actual value of 1.6 against a
                            ' limit of 1.8 passes with 1.6 / 1.8 × 100 ≈ 88.9.
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_100_Lichtband_erfuellt += 1
                            .U_Durchschnitt_BEG_100_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_100_Lichtband_zul * 100
                            .U_Durchschnitt_BEG_100_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            ' Example: 2.0 against 1.8 fails with about 111.1 percent.
                            .U_Durchschnitt_BEG_100_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_100_Lichtband_zul * 100
                            .U_Durchschnitt_BEG_100_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        End If
                        ' BEG 85 skylight strips.
                        If .U_Durchschnitt_Lichtband_vorh <= .U_Durchschnitt_BEG_85_Lichtband_zul Then
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_85_Lichtband_erfuellt += 1
                            .U_Durchschnitt_BEG_85_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_85_Lichtband_zul * 100
                            .U_Durchschnitt_BEG_85_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            .U_Durchschnitt_BEG_85_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_85_Lichtband_zul * 100
                            .U_Durchschnitt_BEG_85_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        End If
                        ' BEG 70 skylight strips.
                        If .U_Durchschnitt_Lichtband_vorh <= .U_Durchschnitt_BEG_70_Lichtband_zul Then
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_70_Lichtband_erfuellt += 1
                            .U_Durchschnitt_BEG_70_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_70_Lichtband_zul * 100
                            .U_Durchschnitt_BEG_70_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            .U_Durchschnitt_BEG_70_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_70_Lichtband_zul * 100
                            .U_Durchschnitt_BEG_70_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        End If
                        ' BEG 55 skylight strips.
                        If .U_Durchschnitt_Lichtband_vorh <= .U_Durchschnitt_BEG_55_Lichtband_zul Then
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_55_Lichtband_erfuellt += 1
                            .U_Durchschnitt_BEG_55_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_55_Lichtband_zul * 100
                            .U_Durchschnitt_BEG_55_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            .U_Durchschnitt_BEG_55_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_55_Lichtband_zul * 100
                            .U_Durchschnitt_BEG_55_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        End If
                        ' This is the last of the fifteen BEG tests per zone. After it, the zone
                        ' has written 18 Prozent and Text pairs: three statutory and fifteen BEG.
                        If .U_Durchschnitt_Lichtband_vorh <= .U_Durchschnitt_BEG_40_Lichtband_zul Then
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_40_Lichtband_erfuellt += 1
                            .U_Durchschnitt_BEG_40_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_40_Lichtband_zul * 100
                            .U_Durchschnitt_BEG_40_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            .U_Durchschnitt_BEG_40_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_40_Lichtband_zul * 100
                            .U_Durchschnitt_BEG_40_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        End If

                        ' Raum_Solltemperatur 0, 1 and 2 feed the Solltemp_1, Solltemp_2 and
                        ' Solltemp_3 fields. A zone with any other value still counts in the
                        ' compliance counters above but enters no class average.
                        Select Case .Raum_Solltemperatur
                            ' Case labels are matched by equality with Raum_Solltemperatur, so
                            ' only exactly 0, 1 or 2 reach a class. The compliance results above
                            ' are already stored by this point in every case.
                            Case 0
                                ' Only zones with opaque area are counted and weighted here, so
                                ' Anzahl_Zonen_Opak can be smaller than Zonen_vorh. A zone without
                                ' such surfaces adds neither weight nor a zero to the class
                                ' average.
                                If .U_Durchschnitt_Opake_Flaeche > 0 Then
                                    ' Counts zones, not area, in class-1 opaque. A zone adds 1
                                    ' once per run however large its opaque area is. The count is
                                    ' stored but never used as a divisor in this method.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Opak += 1
                                    ' The running area total becomes the divisor after the loop.
                                    ' Example: zones with 200 m² and 100 m² leave 300 here.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak += .U_Durchschnitt_Opake_Flaeche
                                    ' Each value is multiplied by the component area before it is
                                    ' added. The matching division by Bauteilflaeche happens after
                                    ' the loop. The statutory limit and all five BEG limits are
                                    ' weighted by the same area as the actual value, so the class
                                    ' averages stay comparable with each other.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_zul += .U_Durchschnitt_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    ' Example: an actual value of 0.20 on 150 m² adds 30 to this
                                    ' sum. The value stays a sum until the division after the
                                    ' loop.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_vorh += .U_Durchschnitt_Opake_vorh * .U_Durchschnitt_Opake_Flaeche
                                    ' The five BEG limit sums are built the same way. Example: a
                                    ' BEG 100 limit of 0.28 on 150 m² adds 42.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_100_zul += .U_Durchschnitt_BEG_100_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_85_zul += .U_Durchschnitt_BEG_85_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_70_zul += .U_Durchschnitt_BEG_70_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_55_zul += .U_Durchschnitt_BEG_55_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    ' The level-40 sum is the last in the class-1 opaque set. All
                                    ' nine class-1 opaque fields have now been updated from the
                                    ' same area value.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_40_zul += .U_Durchschnitt_BEG_40_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                End If

                                ' Only zones with transparent area are counted and weighted in
                                ' this class.
                                If .U_Durchschnitt_Transparent_Flaeche > 0 Then
                                    ' Transparent zones in class 1 are counted apart from opaque
                                    ' ones, so a zone with both kinds adds 1 to each count.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Transparent += 1
                                    ' Only transparent area enters this divisor. Example: 40 m² of
                                    ' windows and 250 m² of opaque wall in one zone add 40 here
                                    ' and 250 to the opaque total.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent += .U_Durchschnitt_Transparent_Flaeche
                                    ' The statutory transparent limit, weighted by window area.
                                    ' Example: 1.3 × 40 = 52.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_zul += .U_Durchschnitt_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    ' The actual transparent value, weighted by the same area.
                                    ' Example: 1.1 × 40 = 44. After the division, these two sums
                                    ' give comparable averages.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_vorh += .U_Durchschnitt_Transparent_vorh * .U_Durchschnitt_Transparent_Flaeche
                                    ' The transparent BEG limits are weighted by the same window
                                    ' area, one sum per level.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_100_zul += .U_Durchschnitt_BEG_100_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_85_zul += .U_Durchschnitt_BEG_85_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_70_zul += .U_Durchschnitt_BEG_70_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_55_zul += .U_Durchschnitt_BEG_55_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_40_zul += .U_Durchschnitt_BEG_40_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                End If

                                ' Only zones with skylight-strip area are counted and weighted in
                                ' this class.
                                If .U_Durchschnitt_Lichtband_Flaeche > 0 Then
                                    ' A class-1 zone with no skylight-strip area is left out of
                                    ' this group entirely, so its zero area cannot lower the strip
                                    ' averages.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Lichtband += 1
                                    ' Example: 12 m² of strips at an actual value of 1.8 adds 12
                                    ' here and 21.6 to the actual sum two lines below.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband += .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_zul += .U_Durchschnitt_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_vorh += .U_Durchschnitt_Lichtband_vorh * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_100_zul += .U_Durchschnitt_BEG_100_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_85_zul += .U_Durchschnitt_BEG_85_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_zul += .U_Durchschnitt_BEG_70_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_zul += .U_Durchschnitt_BEG_55_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_zul += .U_Durchschnitt_BEG_40_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                End If


                            ' Set-temperature value 1 feeds the Solltemp_2 fields.
                            Case 1
                                ' The class-2 opaque group uses the same weighting as class 1 but
                                ' writes to the Solltemp_2 fields. A zone enters at most one class
                                ' because Select Case runs at most one branch.
                                If .U_Durchschnitt_Opake_Flaeche > 0 Then
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Opak += 1
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak += .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_zul += .U_Durchschnitt_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_vorh += .U_Durchschnitt_Opake_vorh * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_100_zul += .U_Durchschnitt_BEG_100_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_85_zul += .U_Durchschnitt_BEG_85_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_70_zul += .U_Durchschnitt_BEG_70_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_55_zul += .U_Durchschnitt_BEG_55_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_40_zul += .U_Durchschnitt_BEG_40_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                End If

                                ' The transparent-area guard is checked independently of the
                                ' opaque guard above, so a zone may feed one, two or all three
                                ' kinds of this class.
                                If .U_Durchschnitt_Transparent_Flaeche > 0 Then
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Transparent += 1
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent += .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_zul += .U_Durchschnitt_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_vorh += .U_Durchschnitt_Transparent_vorh * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_100_zul += .U_Durchschnitt_BEG_100_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_85_zul += .U_Durchschnitt_BEG_85_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_70_zul += .U_Durchschnitt_BEG_70_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_55_zul += .U_Durchschnitt_BEG_55_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_40_zul += .U_Durchschnitt_BEG_40_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                End If

                                ' Class-2 skylight strips.
                                If .U_Durchschnitt_Lichtband_Flaeche > 0 Then
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Lichtband += 1
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband += .U_Durchschnitt_Lichtband_Flaeche
                                    ' Example: 8 m² of strips with a limit of 2.0 adds 16 to this
                                    ' statutory sum.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_zul += .U_Durchschnitt_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_vorh += .U_Durchschnitt_Lichtband_vorh * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_100_zul += .U_Durchschnitt_BEG_100_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_85_zul += .U_Durchschnitt_BEG_85_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_zul += .U_Durchschnitt_BEG_70_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_zul += .U_Durchschnitt_BEG_55_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_zul += .U_Durchschnitt_BEG_40_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                End If

                            ' Set-temperature value 2 feeds the Solltemp_3 fields.
                            Case 2
                                ' The class-3 opaque group is reached only for Raum_Solltemperatur
                                ' 2.
                                If .U_Durchschnitt_Opake_Flaeche > 0 Then
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Opak += 1
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak += .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_zul += .U_Durchschnitt_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_vorh += .U_Durchschnitt_Opake_vorh * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_100_zul += .U_Durchschnitt_BEG_100_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_85_zul += .U_Durchschnitt_BEG_85_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_70_zul += .U_Durchschnitt_BEG_70_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_55_zul += .U_Durchschnitt_BEG_55_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_40_zul += .U_Durchschnitt_BEG_40_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                End If

                                ' Class-3 transparent surfaces.
                                If .U_Durchschnitt_Transparent_Flaeche > 0 Then
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Transparent += 1
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent += .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_zul += .U_Durchschnitt_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_vorh += .U_Durchschnitt_Transparent_vorh * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_100_zul += .U_Durchschnitt_BEG_100_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_85_zul += .U_Durchschnitt_BEG_85_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_70_zul += .U_Durchschnitt_BEG_70_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_55_zul += .U_Durchschnitt_BEG_55_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_40_zul += .U_Durchschnitt_BEG_40_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                End If

                                ' Class-3 skylight strips.
                                If .U_Durchschnitt_Lichtband_Flaeche > 0 Then
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Lichtband += 1
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband += .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_zul += .U_Durchschnitt_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_vorh += .U_Durchschnitt_Lichtband_vorh * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_100_zul += .U_Durchschnitt_BEG_100_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_85_zul += .U_Durchschnitt_BEG_85_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_zul += .U_Durchschnitt_BEG_70_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_zul += .U_Durchschnitt_BEG_55_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    ' This is the last accumulation in the zone loop. After Next,
                                    ' every value field holds a sum that still needs dividing,
                                    ' while the count and area fields are final.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_zul += .U_Durchschnitt_BEG_40_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                End If

                        End Select

                    End If
                End With
            Next

            ' The zone loop left sums of U-value times component area in these fields. Dividing by
            ' the summed area turns them into area-weighted averages. Example: 200 m² at 0.30 plus
            ' 100 m² at 0.45 gives 60 + 45 = 105, and 105 / 300 = 0.35. Bauteilflaeche itself is
            ' never divided, so it stays the divisor for every line in the block. If it were
            ' changed first, every following line would be wrong.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak > 0 Then
                ' Example for the statutory sum: 0.35 × 200 + 0.40 × 100 = 110, and 110 / 300 ≈
                ' 0.367.
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                ' The area-weighted actual value lets a large zone dominate. Example: 0.25 on 900
                ' m² and 0.60 on 100 m² give (225 + 60) / 1000 = 0.285, much closer to 0.25 than
                ' the plain mean of 0.425.
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                ' The five BEG sums are divided by the same opaque area from here on. The averaged
                ' level limits therefore carry the same weights as the actual value.
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_100_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_85_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_70_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_55_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_40_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
            End If
            ' Transparent sums are divided by the transparent area only, and skylight-strip sums
            ' by the skylight-strip area only. Each component kind is averaged over its own
            ' surfaces and never over the opaque area.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent > 0 Then
                ' Class-1 transparent. Example: 1.1 on 40 m² and 0.9 on 60 m² give (44 + 54) / 100
                ' = 0.98.
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_100_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_85_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_70_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_55_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_40_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
            End If
            ' If no class-1 zone has strips, the area and every sum are 0 and this guard skips the
            ' division, so no 0 / 0 is ever evaluated.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_100_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_85_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
            End If
            ' Same division for class 2. Each block is guarded by its own area, so an empty class
            ' keeps 0 as all its averages. That 0 means no surfaces of that kind in the class, not
            ' a U-value of zero.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak > 0 Then
                ' Class-2 opaque sums are divided by the class-2 opaque area.
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_100_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_85_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_70_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_55_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_40_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
            End If
            ' Class-2 transparent sums.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_100_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_85_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_70_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_55_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_40_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
            End If
            ' Class-2 skylight-strip sums.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_100_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_85_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
            End If

            ' Class 3 holds the last divisions in mode 0. The class averages are only stored, and
            ' this method compares none of them with each other.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_100_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_85_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_70_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_55_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_40_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
            End If
            ' Class-3 transparent sums.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_100_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_85_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_70_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_55_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_40_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
            End If
            ' Class-3 skylight-strip sums.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_100_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_85_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
            End If

        End If


        ' Einzonengebäude-----------------------------------------------------------------------------------------------------------------------------------------------------

        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then
            ' In single-zone mode there is one record, so Zonen_vorh ends at 0 or 1. After the
            ' division each class average equals the record's own value, for example 0.30 × 200 /
            ' 200 = 0.30, and the two other classes stay 0.
            With VB_Einzonengebaeude
                ' A single-zone record without positive net area leaves every counter at 0 and the
                ' flag at True. Nothing else in this block runs, and the divisions after it find
                ' only zero areas.
                If .Nettoflaeche > 0.0 Then
                    ' Reaches at most 1 here, so each compliance counter ends as 0 or 1 and reads
                    ' directly as a yes or no for the single record.
                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_vorh += 1
                    ' Same statutory percentage test as in the zone loop, applied to the single
                    ' record.
                    If .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_Opake_zul * 100 <= 100 Then
                        ' The single-zone percentages and labels are written to
                        ' VB_Einzonengebaeude, not to VB_Zonen. Zone records keep the values from
                        ' any earlier zone-mode run.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_Opake_erfuellt += 1
                        ' Example: 0.33 / 0.35 × 100 ≈ 94.3, which is met.
                        .U_Durchschnitt_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_Opake_zul * 100
                        .U_Durchschnitt_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        .U_Durchschnitt_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_Opake_zul * 100
                        .U_Durchschnitt_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        ' A failure in the single record is enough to clear the building-wide flag
                        ' for the whole run.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Erfuellt = False
                    End If

                    ' Transparent statutory test for the single record. Example: 1.4 / 1.3 × 100 ≈
                    ' 107.7, which is not met and clears the flag.
                    If .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_Transparent_zul * 100 <= 100 Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_Transparent_erfuellt += 1
                        .U_Durchschnitt_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_Transparent_zul * 100
                        .U_Durchschnitt_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        .U_Durchschnitt_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_Transparent_zul * 100
                        .U_Durchschnitt_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Erfuellt = False
                    End If

                    ' Skylight-strip statutory test for the single record. It runs whether or not
                    ' the record has strip area.
                    If .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_Lichtband_zul * 100 <= 100 Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_Lichtband_erfuellt += 1
                        .U_Durchschnitt_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_Lichtband_zul * 100
                        .U_Durchschnitt_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        .U_Durchschnitt_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_Lichtband_zul * 100
                        .U_Durchschnitt_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Erfuellt = False
                    End If

                    ' Same per-level BEG tests as in the zone loop, applied to the single record.
                    If .U_Durchschnitt_Opake_vorh <= .U_Durchschnitt_BEG_100_Opake_zul Then
                        ' The BEG tests follow the zone-loop pattern. With one record, each of the
                        ' fifteen counters ends as 0 or 1.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_100_Opake_erfuellt += 1
                        .U_Durchschnitt_BEG_100_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_100_Opake_zul * 100
                        .U_Durchschnitt_BEG_100_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        .U_Durchschnitt_BEG_100_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_100_Opake_zul * 100
                        .U_Durchschnitt_BEG_100_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    End If
                    ' BEG 85 opaque for the single record, judged only against its own limit
                    ' field.
                    If .U_Durchschnitt_Opake_vorh <= .U_Durchschnitt_BEG_85_Opake_zul Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_85_Opake_erfuellt += 1
                        .U_Durchschnitt_BEG_85_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_85_Opake_zul * 100
                        .U_Durchschnitt_BEG_85_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        .U_Durchschnitt_BEG_85_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_85_Opake_zul * 100
                        .U_Durchschnitt_BEG_85_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    End If
                    ' BEG 70 opaque for the single record.
                    If .U_Durchschnitt_Opake_vorh <= .U_Durchschnitt_BEG_70_Opake_zul Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_70_Opake_erfuellt += 1
                        .U_Durchschnitt_BEG_70_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_70_Opake_zul * 100
                        .U_Durchschnitt_BEG_70_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        .U_Durchschnitt_BEG_70_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_70_Opake_zul * 100
                        .U_Durchschnitt_BEG_70_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    End If
                    ' BEG 55 opaque for the single record.
                    If .U_Durchschnitt_Opake_vorh <= .U_Durchschnitt_BEG_55_Opake_zul Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_55_Opake_erfuellt += 1
                        .U_Durchschnitt_BEG_55_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_55_Opake_zul * 100
                        .U_Durchschnitt_BEG_55_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        .U_Durchschnitt_BEG_55_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_55_Opake_zul * 100
                        .U_Durchschnitt_BEG_55_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    End If
                    ' BEG 40 opaque for the single record.
                    If .U_Durchschnitt_Opake_vorh <= .U_Durchschnitt_BEG_40_Opake_zul Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_40_Opake_erfuellt += 1
                        .U_Durchschnitt_BEG_40_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_40_Opake_zul * 100
                        .U_Durchschnitt_BEG_40_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        .U_Durchschnitt_BEG_40_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_40_Opake_zul * 100
                        .U_Durchschnitt_BEG_40_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    End If

                    ' Transparent BEG levels for the single record. Example: 0.85 against a limit
                    ' of 0.9 passes at about 94.4 percent.
                    If .U_Durchschnitt_Transparent_vorh <= .U_Durchschnitt_BEG_100_Transparent_zul Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_100_Transparent_erfuellt += 1
                        .U_Durchschnitt_BEG_100_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_100_Transparent_zul * 100
                        .U_Durchschnitt_BEG_100_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        .U_Durchschnitt_BEG_100_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_100_Transparent_zul * 100
                        .U_Durchschnitt_BEG_100_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    End If
                    ' BEG 85 transparent for the single record.
                    If .U_Durchschnitt_Transparent_vorh <= .U_Durchschnitt_BEG_85_Transparent_zul Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_85_Transparent_erfuellt += 1
                        .U_Durchschnitt_BEG_85_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_85_Transparent_zul * 100
                        .U_Durchschnitt_BEG_85_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        .U_Durchschnitt_BEG_85_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_85_Transparent_zul * 100
                        .U_Durchschnitt_BEG_85_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    End If
                    ' BEG 70 transparent for the single record.
                    If .U_Durchschnitt_Transparent_vorh <= .U_Durchschnitt_BEG_70_Transparent_zul Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_70_Transparent_erfuellt += 1
                        .U_Durchschnitt_BEG_70_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_70_Transparent_zul * 100
                        .U_Durchschnitt_BEG_70_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        .U_Durchschnitt_BEG_70_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_70_Transparent_zul * 100
                        .U_Durchschnitt_BEG_70_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    End If
                    ' BEG 55 transparent for the single record.
                    If .U_Durchschnitt_Transparent_vorh <= .U_Durchschnitt_BEG_55_Transparent_zul Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_55_Transparent_erfuellt += 1
                        .U_Durchschnitt_BEG_55_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_55_Transparent_zul * 100
                        .U_Durchschnitt_BEG_55_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        .U_Durchschnitt_BEG_55_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_55_Transparent_zul * 100
                        .U_Durchschnitt_BEG_55_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    End If
                    ' BEG 40 transparent for the single record.
                    If .U_Durchschnitt_Transparent_vorh <= .U_Durchschnitt_BEG_40_Transparent_zul Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_40_Transparent_erfuellt += 1
                        .U_Durchschnitt_BEG_40_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_40_Transparent_zul * 100
                        .U_Durchschnitt_BEG_40_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        .U_Durchschnitt_BEG_40_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_40_Transparent_zul * 100
                        .U_Durchschnitt_BEG_40_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    End If

                    ' Skylight-strip BEG levels for the single record.
                    If .U_Durchschnitt_Lichtband_vorh <= .U_Durchschnitt_BEG_100_Lichtband_zul Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_100_Lichtband_erfuellt += 1
                        .U_Durchschnitt_BEG_100_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_100_Lichtband_zul * 100
                        .U_Durchschnitt_BEG_100_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        .U_Durchschnitt_BEG_100_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_100_Lichtband_zul * 100
                        .U_Durchschnitt_BEG_100_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    End If
                    ' BEG 85 skylight strips for the single record.
                    If .U_Durchschnitt_Lichtband_vorh <= .U_Durchschnitt_BEG_85_Lichtband_zul Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_85_Lichtband_erfuellt += 1
                        .U_Durchschnitt_BEG_85_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_85_Lichtband_zul * 100
                        .U_Durchschnitt_BEG_85_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        .U_Durchschnitt_BEG_85_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_85_Lichtband_zul * 100
                        .U_Durchschnitt_BEG_85_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    End If
                    ' BEG 70 skylight strips for the single record.
                    If .U_Durchschnitt_Lichtband_vorh <= .U_Durchschnitt_BEG_70_Lichtband_zul Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_70_Lichtband_erfuellt += 1
                        .U_Durchschnitt_BEG_70_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_70_Lichtband_zul * 100
                        .U_Durchschnitt_BEG_70_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        .U_Durchschnitt_BEG_70_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_70_Lichtband_zul * 100
                        .U_Durchschnitt_BEG_70_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    End If
                    ' BEG 55 skylight strips for the single record.
                    If .U_Durchschnitt_Lichtband_vorh <= .U_Durchschnitt_BEG_55_Lichtband_zul Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_55_Lichtband_erfuellt += 1
                        .U_Durchschnitt_BEG_55_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_55_Lichtband_zul * 100
                        .U_Durchschnitt_BEG_55_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        .U_Durchschnitt_BEG_55_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_55_Lichtband_zul * 100
                        .U_Durchschnitt_BEG_55_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    End If
                    ' This is the last BEG test in single-zone mode.
                    If .U_Durchschnitt_Lichtband_vorh <= .U_Durchschnitt_BEG_40_Lichtband_zul Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_40_Lichtband_erfuellt += 1
                        .U_Durchschnitt_BEG_40_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_40_Lichtband_zul * 100
                        .U_Durchschnitt_BEG_40_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        .U_Durchschnitt_BEG_40_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_40_Lichtband_zul * 100
                        .U_Durchschnitt_BEG_40_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    End If

                    ' Same class mapping as in the zone loop: 0, 1 and 2 feed Solltemp_1,
                    ' Solltemp_2 and Solltemp_3.
                    Select Case .Raum_Solltemperatur
                        ' Case 0 feeds class 1 as in zone mode. A value outside 0 to 2 leaves all
                        ' three classes at their reset values, while the compliance counters above
                        ' are still set.
                        Case 0
                            ' With one record, the opaque count becomes 1 exactly when the opaque
                            ' area is positive.
                            If .U_Durchschnitt_Opake_Flaeche > 0 Then
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Opak += 1
                                ' Example: 500 m² of opaque area is added here and becomes the
                                ' divisor for the nine opaque fields of class 1.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak += .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_zul += .U_Durchschnitt_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_vorh += .U_Durchschnitt_Opake_vorh * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_100_zul += .U_Durchschnitt_BEG_100_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_85_zul += .U_Durchschnitt_BEG_85_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_70_zul += .U_Durchschnitt_BEG_70_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_55_zul += .U_Durchschnitt_BEG_55_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_40_zul += .U_Durchschnitt_BEG_40_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                            End If

                            ' The single record's transparent surfaces in class 1.
                            If .U_Durchschnitt_Transparent_Flaeche > 0 Then
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Transparent += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent += .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_zul += .U_Durchschnitt_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_vorh += .U_Durchschnitt_Transparent_vorh * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_100_zul += .U_Durchschnitt_BEG_100_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_85_zul += .U_Durchschnitt_BEG_85_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_70_zul += .U_Durchschnitt_BEG_70_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_55_zul += .U_Durchschnitt_BEG_55_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_40_zul += .U_Durchschnitt_BEG_40_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                            End If

                            ' The single record's skylight strips in class 1.
                            If .U_Durchschnitt_Lichtband_Flaeche > 0 Then
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Lichtband += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband += .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_zul += .U_Durchschnitt_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_vorh += .U_Durchschnitt_Lichtband_vorh * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_100_zul += .U_Durchschnitt_BEG_100_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_85_zul += .U_Durchschnitt_BEG_85_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_zul += .U_Durchschnitt_BEG_70_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_zul += .U_Durchschnitt_BEG_55_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_zul += .U_Durchschnitt_BEG_40_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                            End If


                        ' A value of 1 routes the single record to the class-2 fields.
                        Case 1
                            ' Class-2 opaque surfaces for the single record.
                            If .U_Durchschnitt_Opake_Flaeche > 0 Then
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Opak += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak += .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_zul += .U_Durchschnitt_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_vorh += .U_Durchschnitt_Opake_vorh * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_100_zul += .U_Durchschnitt_BEG_100_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_85_zul += .U_Durchschnitt_BEG_85_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_70_zul += .U_Durchschnitt_BEG_70_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_55_zul += .U_Durchschnitt_BEG_55_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_40_zul += .U_Durchschnitt_BEG_40_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                            End If

                            ' Class-2 transparent surfaces for the single record.
                            If .U_Durchschnitt_Transparent_Flaeche > 0 Then
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Transparent += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent += .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_zul += .U_Durchschnitt_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_vorh += .U_Durchschnitt_Transparent_vorh * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_100_zul += .U_Durchschnitt_BEG_100_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_85_zul += .U_Durchschnitt_BEG_85_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_70_zul += .U_Durchschnitt_BEG_70_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_55_zul += .U_Durchschnitt_BEG_55_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_40_zul += .U_Durchschnitt_BEG_40_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                            End If

                            ' Class-2 skylight strips for the single record.
                            If .U_Durchschnitt_Lichtband_Flaeche > 0 Then
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Lichtband += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband += .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_zul += .U_Durchschnitt_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_vorh += .U_Durchschnitt_Lichtband_vorh * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_100_zul += .U_Durchschnitt_BEG_100_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_85_zul += .U_Durchschnitt_BEG_85_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_zul += .U_Durchschnitt_BEG_70_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_zul += .U_Durchschnitt_BEG_55_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_zul += .U_Durchschnitt_BEG_40_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                            End If

                        ' A value of 2 routes the single record to the class-3 fields.
                        Case 2
                            ' Class-3 opaque surfaces for the single record.
                            If .U_Durchschnitt_Opake_Flaeche > 0 Then
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Opak += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak += .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_zul += .U_Durchschnitt_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_vorh += .U_Durchschnitt_Opake_vorh * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_100_zul += .U_Durchschnitt_BEG_100_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_85_zul += .U_Durchschnitt_BEG_85_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_70_zul += .U_Durchschnitt_BEG_70_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_55_zul += .U_Durchschnitt_BEG_55_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_40_zul += .U_Durchschnitt_BEG_40_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                            End If

                            ' Class-3 transparent surfaces for the single record.
                            If .U_Durchschnitt_Transparent_Flaeche > 0 Then
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Transparent += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent += .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_zul += .U_Durchschnitt_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_vorh += .U_Durchschnitt_Transparent_vorh * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_100_zul += .U_Durchschnitt_BEG_100_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_85_zul += .U_Durchschnitt_BEG_85_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_70_zul += .U_Durchschnitt_BEG_70_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_55_zul += .U_Durchschnitt_BEG_55_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_40_zul += .U_Durchschnitt_BEG_40_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                            End If

                            ' Class-3 skylight strips for the single record.
                            If .U_Durchschnitt_Lichtband_Flaeche > 0 Then
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Lichtband += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband += .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_zul += .U_Durchschnitt_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_vorh += .U_Durchschnitt_Lichtband_vorh * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_100_zul += .U_Durchschnitt_BEG_100_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_85_zul += .U_Durchschnitt_BEG_85_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_zul += .U_Durchschnitt_BEG_70_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_zul += .U_Durchschnitt_BEG_55_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_zul += .U_Durchschnitt_BEG_40_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                            End If


                    End Select

                End If
            End With

            ' Same division as in zone mode. With only one record it simply undoes the
            ' multiplication by the area.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak > 0 Then
                ' Example: with 500 m² of opaque area and a statutory limit of 0.35, the sum holds
                ' 175 before this line and 0.35 after it.
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_100_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_85_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_70_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_55_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_40_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
            End If
            ' Class-1 transparent division for the single record.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_100_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_85_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_70_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_55_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_40_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
            End If
            ' Class-1 skylight-strip division for the single record.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_100_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_85_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
            End If
            ' Class-2 opaque division. Its guard fails unless the record was routed to class 2.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_100_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_85_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_70_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_55_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_40_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
            End If
            ' Class-2 transparent division.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_100_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_85_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_70_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_55_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_40_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
            End If
            ' Class-2 skylight-strip division.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_100_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_85_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
            End If

            ' Class-3 opaque division.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_100_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_85_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_70_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_55_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_40_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
            End If
            ' Class-3 transparent division.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_100_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_85_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_70_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_55_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_40_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
            End If
            ' Class-3 skylight-strip division, the last step in single-zone mode.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_100_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_85_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
            End If
        End If

        ' Anbau-----------------------------------------------------------------------------------------------------------------------------------------------------

        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 3 Then
            ' In extension mode only the statutory checks and the actual and statutory weighting
            ' are done. The BEG counters and the BEG class fields keep the zeros from the reset.
            With VB_Anbau
                ' The extension record uses the same area guard as the other modes. Without
                ' positive net area, this block writes nothing and the flag stays True.
                If .Nettoflaeche > 0.0 Then
                    ' Zonen_vorh ends as 0 or 1 in this mode.
                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_vorh += 1

                    ' Same statutory percentage test as in the zone loop, applied to the extension
                    ' record.
                    If .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_Opake_zul * 100 <= 100 Then
                        ' The per-record statutory results are written to VB_Anbau. Its BEG
                        ' percentage and label fields are not written in this mode, so they keep
                        ' whatever they held before.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_Opake_erfuellt += 1
                        ' Example: 0.22 / 0.24 × 100 ≈ 91.7, which is met.
                        .U_Durchschnitt_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_Opake_zul * 100
                        .U_Durchschnitt_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        .U_Durchschnitt_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_Opake_zul * 100
                        .U_Durchschnitt_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        ' In this mode the flag depends only on the extension record's three
                        ' statutory tests.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Erfuellt = False
                    End If

                    ' Transparent statutory test for the extension record.
                    If .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_Transparent_zul * 100 <= 100 Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_Transparent_erfuellt += 1
                        .U_Durchschnitt_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_Transparent_zul * 100
                        .U_Durchschnitt_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        .U_Durchschnitt_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_Transparent_zul * 100
                        .U_Durchschnitt_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        ' A transparent failure of the extension record clears the building-wide
                        ' flag.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Erfuellt = False
                    End If

                    ' Skylight-strip statutory test for the extension record.
                    If .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_Lichtband_zul * 100 <= 100 Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_Lichtband_erfuellt += 1
                        .U_Durchschnitt_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_Lichtband_zul * 100
                        .U_Durchschnitt_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        .U_Durchschnitt_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_Lichtband_zul * 100
                        .U_Durchschnitt_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Erfuellt = False
                    End If
                    ' Only the actual and statutory values are weighted here, so the later
                    ' division touches only these two sums per component kind.
                    Select Case .Raum_Solltemperatur
                        ' Case 0 feeds class 1, with only the count, area, statutory and actual
                        ' sums updated.
                        Case 0
                            ' Example: 80 m² at a limit of 0.24 adds 80 to the area and 19.2 to
                            ' the statutory sum.
                            If .U_Durchschnitt_Opake_Flaeche > 0 Then
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Opak += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak += .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_zul += .U_Durchschnitt_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_vorh += .U_Durchschnitt_Opake_vorh * .U_Durchschnitt_Opake_Flaeche
                            End If

                            ' Class-1 transparent surfaces of the extension.
                            If .U_Durchschnitt_Transparent_Flaeche > 0 Then
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Transparent += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent += .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_zul += .U_Durchschnitt_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_vorh += .U_Durchschnitt_Transparent_vorh * .U_Durchschnitt_Transparent_Flaeche
                            End If

                            ' Class-1 skylight strips of the extension.
                            If .U_Durchschnitt_Lichtband_Flaeche > 0 Then
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Lichtband += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband += .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_zul += .U_Durchschnitt_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_vorh += .U_Durchschnitt_Lichtband_vorh * .U_Durchschnitt_Lichtband_Flaeche
                            End If


                        ' A value of 1 routes the extension to the class-2 fields.
                        Case 1
                            ' Class-2 opaque surfaces of the extension.
                            If .U_Durchschnitt_Opake_Flaeche > 0 Then
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Opak += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak += .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_zul += .U_Durchschnitt_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_vorh += .U_Durchschnitt_Opake_vorh * .U_Durchschnitt_Opake_Flaeche
                            End If

                            ' Class-2 transparent surfaces of the extension.
                            If .U_Durchschnitt_Transparent_Flaeche > 0 Then
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Transparent += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent += .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_zul += .U_Durchschnitt_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_vorh += .U_Durchschnitt_Transparent_vorh * .U_Durchschnitt_Transparent_Flaeche
                            End If

                            ' Class-2 skylight strips of the extension.
                            If .U_Durchschnitt_Lichtband_Flaeche > 0 Then
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Lichtband += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband += .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_zul += .U_Durchschnitt_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_vorh += .U_Durchschnitt_Lichtband_vorh * .U_Durchschnitt_Lichtband_Flaeche
                            End If

                        ' A value of 2 routes the extension to the class-3 fields.
                        Case 2
                            ' Class-3 opaque surfaces of the extension.
                            If .U_Durchschnitt_Opake_Flaeche > 0 Then
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Opak += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak += .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_zul += .U_Durchschnitt_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_vorh += .U_Durchschnitt_Opake_vorh * .U_Durchschnitt_Opake_Flaeche
                            End If

                            ' Class-3 transparent surfaces of the extension.
                            If .U_Durchschnitt_Transparent_Flaeche > 0 Then
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Transparent += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent += .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_zul += .U_Durchschnitt_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_vorh += .U_Durchschnitt_Transparent_vorh * .U_Durchschnitt_Transparent_Flaeche
                            End If

                            ' Class-3 skylight strips of the extension.
                            If .U_Durchschnitt_Lichtband_Flaeche > 0 Then
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Lichtband += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband += .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_zul += .U_Durchschnitt_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_vorh += .U_Durchschnitt_Lichtband_vorh * .U_Durchschnitt_Lichtband_Flaeche
                            End If
                    End Select
                End If
            End With

            ' Only the two sums accumulated above are divided for each component kind and class.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak > 0 Then
                ' Example: the statutory sum of 19.2 over 80 m² gives 0.24 back, the extension's
                ' own limit.
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
            End If
            ' Class-1 transparent division for the extension.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
            End If
            ' Class-1 skylight-strip division for the extension.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
            End If

            ' Class-2 opaque division. It runs only if the extension was routed to class 2 with
            ' opaque area.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
            End If
            ' Class-2 transparent division.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
            End If
            ' Class-2 skylight-strip division.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
            End If

            ' Class-3 opaque division.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
            End If
            ' Class-3 transparent division.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
            End If
            ' Class-3 skylight-strip division, the last division in extension mode.
            If VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband > 0 Then
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_zul /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_vorh /= VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
            End If

        End If


        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 4 Then
        End If


    End Sub

End Module
