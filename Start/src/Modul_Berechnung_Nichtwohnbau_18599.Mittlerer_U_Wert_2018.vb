Imports DLL_Structure

Partial Module Modul_Berechnung_Nichtwohnbau_18599

    ''' <summary>
    ''' Evaluates the mean U-values of the envelope for the current calculation mode. It writes a
    ''' percentage and a text per zone, and building-wide counters and area-weighted means per
    ''' temperature class, into VB_Allgemein.Nichtwohnbau_U_Durchschnitt.
    ''' Randbedingung_Berechnungsart selects the source. Mode 0 walks every entry of VB_Zonen, mode
    ''' 1 uses VB_Einzonengebaeude and mode 3 uses VB_Anbau. Every output is reset first, so the
    ''' result depends only on the current zone data and not on an earlier call.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_mittlerer_U_Wert_2018()

        ' Only the zone loop of mode 0 uses this counter. Modes 1 and 3 address their single
        ' record through With and never read it, so its value after the loop means nothing
        ' elsewhere in this method.
        Dim i As Single

        ' This reset must run before any branch below. Every counter and sum is built with += and
        ' the sums are later divided in place. Without the reset, a second call would add new U*A
        ' products onto means left from the last run and divide them again, giving numbers that
        ' are neither sums nor means.
        With VB_Allgemein.Nichtwohnbau_U_Durchschnitt

            ' The overall flag starts as met and is only ever switched to not met, never back. In
            ' the zone loop a single failing legal check in any zone therefore decides the
            ' building result, whatever the order of the zones.
            .U_Durchschnitt_Erfuellt = True
            ' Zonen_vorh counts the zones with net area in this run and is the base against which
            ' the erfuellt counters are read.
            .U_Durchschnitt_Zonen_vorh = 0
            ' Each legal counter rises at most once per zone with net area, so it ends between 0
            ' and Zonen_vorh. With four such zones, three of which pass the opaque check, this
            ' field reads 3 against 4.
            .U_Durchschnitt_Zonen_Opake_erfuellt = 0
            ' The window counter moves independently of the opaque one. A zone that fails the
            ' opaque check but passes the window check still adds 1 here.
            .U_Durchschnitt_Zonen_Transparent_erfuellt = 0
            ' The strip check is not gated by strip area. This counter therefore depends on
            ' whatever strip vorh and zul a zone holds, even when that zone has no strips.
            .U_Durchschnitt_Zonen_Lichtband_erfuellt = 0

            ' Tier counters, one per tier and part type. A zone adds one to each tier it meets,
            ' independently of the other tiers.
            .U_Durchschnitt_Zonen_BEG_100_Opake_erfuellt = 0
            ' First-tier window counter. Mode 3 runs no tier checks, so in that mode this field
            ' keeps its zero through the whole call.
            .U_Durchschnitt_Zonen_BEG_100_Transparent_erfuellt = 0
            ' First-tier skylight counter. Like every tier counter it is read against Zonen_vorh,
            ' not against the number of zones that actually have strip area.
            .U_Durchschnitt_Zonen_BEG_100_Lichtband_erfuellt = 0

            ' Second-tier opaque counter. Mode 0 raises it in the opaque run right after the
            ' first-tier block, and mode 1 raises it inside its opaque group.
            .U_Durchschnitt_Zonen_BEG_85_Opake_erfuellt = 0
            ' Second-tier window counter. A zone can add to it while failing the first tier,
            ' because the code never links one tier's result to another's.
            .U_Durchschnitt_Zonen_BEG_85_Transparent_erfuellt = 0
            ' Second-tier skylight counter. It is reset for the same reason as the rest: it only
            ' ever grows with +=.
            .U_Durchschnitt_Zonen_BEG_85_Lichtband_erfuellt = 0

            ' Third-tier counters. An opaque value of 0.30 against a third-tier limit of exactly
            ' 0.30 still counts, because the tier comparison is <=.
            .U_Durchschnitt_Zonen_BEG_70_Opake_erfuellt = 0
            ' Third-tier window counter. It ends as the number of zones with net area whose window
            ' value did not exceed their own third-tier window limit.
            .U_Durchschnitt_Zonen_BEG_70_Transparent_erfuellt = 0
            ' Third-tier skylight counter, raised only in the pass branch of its check.
            .U_Durchschnitt_Zonen_BEG_70_Lichtband_erfuellt = 0

            ' Fourth-tier counters, filled by the same independent checks. Nothing in the code
            ' makes a fourth-tier pass depend on a third-tier pass.
            .U_Durchschnitt_Zonen_BEG_55_Opake_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_55_Transparent_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_55_Lichtband_erfuellt = 0

            ' Fifth-tier counters, the last group of counters. After a call each one lies between
            ' 0 and Zonen_vorh.
            .U_Durchschnitt_Zonen_BEG_40_Opake_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_40_Transparent_erfuellt = 0
            .U_Durchschnitt_Zonen_BEG_40_Lichtband_erfuellt = 0

            ' Per temperature class and part type: a zone count, the total area, and area-weighted
            ' sums for the actual value, the legal limit and every tier. They are zeroed here
            ' because all of them are accumulated with +=.
            .U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Opak = 0
            ' The summed area is the one divisor for all seven opaque means of this class.
            ' Starting it at zero also makes the division step skip this class when no opaque area
            ' arrives in the call.
            .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak = 0
            ' While zones are added this holds a sum of U times area. After the division it holds
            ' the area-weighted actual value. Read between those two steps, it is neither.
            .U_Durchschnitt_Solltemp_1_Opak_vorh = 0
            ' Legal-limit sum for the opaque parts of this class. Unlike the tier fields below, it
            ' is filled in every mode, mode 3 included.
            .U_Durchschnitt_Solltemp_1_Opak_zul = 0
            ' Tier sums for the opaque parts of this class. Mode 3 never adds to them, so in that
            ' mode they keep this zero and are never divided.
            .U_Durchschnitt_Solltemp_1_Opak_BEG_100_zul = 0
            .U_Durchschnitt_Solltemp_1_Opak_BEG_85_zul = 0
            .U_Durchschnitt_Solltemp_1_Opak_BEG_70_zul = 0
            .U_Durchschnitt_Solltemp_1_Opak_BEG_55_zul = 0
            .U_Durchschnitt_Solltemp_1_Opak_BEG_40_zul = 0

            ' Window fields of the first class. Their divisor is the window area of the class,
            ' which is independent of the opaque area set above.
            .U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Transparent = 0
            ' Total window area of the class. A zone adds to it only when its own window area is
            ' positive.
            .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent = 0
            ' Example: windows of 20 m² at 1.1 and 30 m² at 1.3 in this class build up 22 + 39 =
            ' 61 here, and 61 / 50 = 1.22 after the division.
            .U_Durchschnitt_Solltemp_1_Transparent_vorh = 0
            .U_Durchschnitt_Solltemp_1_Transparent_zul = 0
            .U_Durchschnitt_Solltemp_1_Transparent_BEG_100_zul = 0
            .U_Durchschnitt_Solltemp_1_Transparent_BEG_85_zul = 0
            .U_Durchschnitt_Solltemp_1_Transparent_BEG_70_zul = 0
            .U_Durchschnitt_Solltemp_1_Transparent_BEG_55_zul = 0
            .U_Durchschnitt_Solltemp_1_Transparent_BEG_40_zul = 0

            ' Skylight strip fields of the first class. They are kept apart from the windows, so
            ' strips and windows get separate means.
            .U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Lichtband = 0
            ' Skylight strip area of the class. If no zone of the class has strips, it stays 0 and
            ' the strip means are left undivided at zero.
            .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband = 0
            .U_Durchschnitt_Solltemp_1_Lichtband_vorh = 0
            .U_Durchschnitt_Solltemp_1_Lichtband_zul = 0
            .U_Durchschnitt_Solltemp_1_Lichtband_BEG_100_zul = 0
            .U_Durchschnitt_Solltemp_1_Lichtband_BEG_85_zul = 0
            .U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_zul = 0
            .U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_zul = 0
            .U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_zul = 0

            ' Second temperature class, filled from Raum_Solltemperatur = 1. The layout is the
            ' same as the first class.
            .U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Opak = 0
            ' Opaque fields of the second class. In every mode only a record with
            ' Raum_Solltemperatur 1 reaches them.
            .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak = 0
            .U_Durchschnitt_Solltemp_2_Opak_vorh = 0
            ' Legal-limit sum of the second class. Once divided by the opaque area of this class,
            ' it reads as the area-weighted legal limit.
            .U_Durchschnitt_Solltemp_2_Opak_zul = 0
            .U_Durchschnitt_Solltemp_2_Opak_BEG_100_zul = 0
            .U_Durchschnitt_Solltemp_2_Opak_BEG_85_zul = 0
            .U_Durchschnitt_Solltemp_2_Opak_BEG_70_zul = 0
            .U_Durchschnitt_Solltemp_2_Opak_BEG_55_zul = 0
            .U_Durchschnitt_Solltemp_2_Opak_BEG_40_zul = 0

            ' Window fields of the second class. They are divided only by this class's own window
            ' area.
            .U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Transparent = 0
            .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent = 0
            .U_Durchschnitt_Solltemp_2_Transparent_vorh = 0
            .U_Durchschnitt_Solltemp_2_Transparent_zul = 0
            .U_Durchschnitt_Solltemp_2_Transparent_BEG_100_zul = 0
            .U_Durchschnitt_Solltemp_2_Transparent_BEG_85_zul = 0
            .U_Durchschnitt_Solltemp_2_Transparent_BEG_70_zul = 0
            .U_Durchschnitt_Solltemp_2_Transparent_BEG_55_zul = 0
            .U_Durchschnitt_Solltemp_2_Transparent_BEG_40_zul = 0

            ' Skylight fields of the second class, cleared because each one is built with +=.
            .U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Lichtband = 0
            .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband = 0
            .U_Durchschnitt_Solltemp_2_Lichtband_vorh = 0
            .U_Durchschnitt_Solltemp_2_Lichtband_zul = 0
            .U_Durchschnitt_Solltemp_2_Lichtband_BEG_100_zul = 0
            .U_Durchschnitt_Solltemp_2_Lichtband_BEG_85_zul = 0
            .U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_zul = 0
            .U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_zul = 0
            .U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_zul = 0

            ' Third temperature class, filled from Raum_Solltemperatur = 2. The layout is the same
            ' as the first class.
            .U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Opak = 0
            ' Opaque fields of the third class, fed only by Raum_Solltemperatur 2. A zone with any
            ' other value never reaches them.
            .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak = 0
            .U_Durchschnitt_Solltemp_3_Opak_vorh = 0
            .U_Durchschnitt_Solltemp_3_Opak_zul = 0
            .U_Durchschnitt_Solltemp_3_Opak_BEG_100_zul = 0
            .U_Durchschnitt_Solltemp_3_Opak_BEG_85_zul = 0
            .U_Durchschnitt_Solltemp_3_Opak_BEG_70_zul = 0
            .U_Durchschnitt_Solltemp_3_Opak_BEG_55_zul = 0
            .U_Durchschnitt_Solltemp_3_Opak_BEG_40_zul = 0

            ' Window fields of the third class. They follow the same accumulate-then-divide
            ' pattern as the first two classes.
            .U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Transparent = 0
            .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent = 0
            .U_Durchschnitt_Solltemp_3_Transparent_vorh = 0
            .U_Durchschnitt_Solltemp_3_Transparent_zul = 0
            .U_Durchschnitt_Solltemp_3_Transparent_BEG_100_zul = 0
            .U_Durchschnitt_Solltemp_3_Transparent_BEG_85_zul = 0
            .U_Durchschnitt_Solltemp_3_Transparent_BEG_70_zul = 0
            .U_Durchschnitt_Solltemp_3_Transparent_BEG_55_zul = 0
            .U_Durchschnitt_Solltemp_3_Transparent_BEG_40_zul = 0

            ' Skylight fields of the third class. They are the last group that has to be cleared
            ' before any mode adds to it.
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


        ' The modes are separate If blocks testing the same value, so at most one of them does any
        ' work per call. For values other than 0, 1 and 3, every output stays at the reset values.
        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0 Then

            ' VB_Zonen is read from index 1 to VB_Anzahl_Zonen, so entry 0 is never evaluated.
            ' With no zones the body never runs: all counters and means keep the reset values and
            ' the overall flag stays met.
            For i = 1 To VB_Anzahl_Zonen

                ' The With target is the zone entry, so percentages and texts land on the zone
                ' itself. The building-wide counters and sums are reached through the full
                ' VB_Allgemein path, because the short dot form here refers to the zone.
                With VB_Zonen(i)

                    ' Zones with a net area of zero or less are skipped entirely. They are not
                    ' counted in Zonen_vorh, are not checked, and add nothing to the class sums.
                    ' Their Prozent and Text fields are not written in this run and keep whatever
                    ' they held before.
                    If .Nettoflaeche > 0 Then

                        ' Zonen_vorh is the reference for the erfuellt counters. A counter equal
                        ' to Zonen_vorh means every zone with floor area met that check. The
                        ' checks run whether or not the zone has area of the part type; the area
                        ' tests further down only gate the class averages.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_vorh += 1

                        ' The legal check compares the ratio as a percentage, and a value exactly
                        ' at the limit gives 100 and passes. Example: vorh 0.35 against zul 0.40
                        ' gives 87.5 and passes, while vorh 0.44 against 0.40 gives 110 and fails.
                        If .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_Opake_zul * 100 <= 100 Then
                            ' The counter is raised before the percentage is stored. The order
                            ' inside the branch does not matter, because neither line reads the
                            ' other's result.
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_Opake_erfuellt += 1
                            ' Both branches store the percentage with the same formula, so it
                            ' never depends on the outcome. Only the counter, the text and, on
                            ' failure, the overall flag differ between the branches.
                            .U_Durchschnitt_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_Opake_zul * 100
                            ' The text is display output only. No decision in this method reads it
                            ' back, so changing the setting key changes the label but not the
                            ' counts.
                            .U_Durchschnitt_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            ' Example for this branch: vorh 0.50 against zul 0.40 gives 125, and
                            ' that value is stored as computed. The percentage is not capped at
                            ' 100 or at any other bound.
                            .U_Durchschnitt_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_Opake_zul * 100
                            ' The failure text comes from a different settings key than the pass
                            ' text. Both are passed through MySprache before they are stored.
                            .U_Durchschnitt_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                            ' Only the three legal checks can clear the overall flag. The tier
                            ' checks below only raise their own counters and set their own texts,
                            ' so a zone failing every tier still leaves the legal result as met.
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Erfuellt = False
                        End If


                        ' The transparent check follows the opaque rule. Passing at exactly 100
                        ' percent counts as met, and failing clears the building flag.
                        If .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_Transparent_zul * 100 <= 100 Then
                            ' Window counter. A zone with vorh 1.3 and zul 1.3 gives exactly 100
                            ' and lands in this branch.
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_Transparent_erfuellt += 1
                            .U_Durchschnitt_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_Transparent_zul * 100
                            .U_Durchschnitt_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            ' Example: vorh 1.4 against zul 1.3 gives about 107.7, which is stored
                            ' here together with the failure text.
                            .U_Durchschnitt_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_Transparent_zul * 100
                            .U_Durchschnitt_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                            ' A failed window check in any single zone is enough to mark the whole
                            ' building as not meeting the requirement.
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Erfuellt = False
                        End If


                        ' The skylight strip check follows the same rule, also for zones whose
                        ' skylight strip area is zero.
                        If .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_Lichtband_zul * 100 <= 100 Then
                            ' Skylight counter, raised in the pass branch only, just as for the
                            ' other two part types.
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_Lichtband_erfuellt += 1
                            .U_Durchschnitt_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_Lichtband_zul * 100
                            .U_Durchschnitt_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            ' The stored percentage uses the same expression as the condition
                            ' above. If one is changed without the other, a percentage under 100
                            ' could end up beside a failure text.
                            .U_Durchschnitt_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_Lichtband_zul * 100
                            .U_Durchschnitt_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                            ' Clearing the flag here is final for this call, because no later step
                            ' sets it back to met.
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Erfuellt = False
                        End If

                        '################################ Beginn BEG_100

                        If .U_Durchschnitt_Opake_vorh <= .U_Durchschnitt_BEG_100_Opake_zul Then
                            ' The tier checks compare vorh <= zul directly instead of through the
                            ' percentage. The boundary still passes, exactly as in the legal
                            ' check. The stored percentage is relative to the tier limit. For
                            ' example vorh 0.35 against a tier limit of 0.28 gives 125.
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_100_Opake_erfuellt += 1
                            ' This percentage is relative to the first-tier limit, not the legal
                            ' limit. One zone can therefore show 87.5 for the legal check and 125
                            ' here at the same time.
                            .U_Durchschnitt_BEG_100_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_100_Opake_zul * 100
                            .U_Durchschnitt_BEG_100_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            ' The failure branch of a tier writes only the percentage and the
                            ' text. The building flag and the legal counters keep whatever the
                            ' legal checks left.
                            .U_Durchschnitt_BEG_100_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_100_Opake_zul * 100
                            .U_Durchschnitt_BEG_100_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        End If


                        ' Transparent parts against the first tier. The counter only grows on a
                        ' pass, and the percentage is written either way.
                        If .U_Durchschnitt_Transparent_vorh <= .U_Durchschnitt_BEG_100_Transparent_zul Then
                            ' Example: vorh 0.9 against a first-tier window limit of 0.95 passes,
                            ' since 0.9 <= 0.95, and stores a percentage of about 94.7.
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_100_Transparent_erfuellt += 1
                            .U_Durchschnitt_BEG_100_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_100_Transparent_zul * 100
                            .U_Durchschnitt_BEG_100_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            ' When the check fails, the window percentage is stored above 100 and
                            ' the counter stays where it was.
                            .U_Durchschnitt_BEG_100_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_100_Transparent_zul * 100
                            .U_Durchschnitt_BEG_100_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        End If


                        ' Skylight strips against the first tier, with the same direct comparison
                        ' and the same boundary rule.
                        If .U_Durchschnitt_Lichtband_vorh <= .U_Durchschnitt_BEG_100_Lichtband_zul Then
                            ' First-tier skylight counter. With this block the first tier is
                            ' finished for all three part types, before any other tier starts.
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_100_Lichtband_erfuellt += 1
                            .U_Durchschnitt_BEG_100_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_100_Lichtband_zul * 100
                            .U_Durchschnitt_BEG_100_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            ' A strip value above the tier limit leaves the counter unchanged and
                            ' stores a percentage above 100, for example 1.5 against 1.2 gives
                            ' 125.
                            .U_Durchschnitt_BEG_100_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_100_Lichtband_zul * 100
                            .U_Durchschnitt_BEG_100_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        End If
                        '################################ Ende BEG_100

                        '################################ Beginn BEG_85

                        If .U_Durchschnitt_Opake_vorh <= .U_Durchschnitt_BEG_85_Opake_zul Then
                            ' Opaque parts against the second tier. A pass here is counted even if
                            ' the first tier failed.
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_85_Opake_erfuellt += 1
                            ' Second-tier opaque percentage, relative to the second-tier limit.
                            ' For vorh 0.30 against 0.25 this gives 120, even if the first tier
                            ' passed.
                            .U_Durchschnitt_BEG_85_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_85_Opake_zul * 100
                            .U_Durchschnitt_BEG_85_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            ' The failure branch stores the same formula, so the second-tier
                            ' percentage is always present after a zone with net area has been
                            ' evaluated.
                            .U_Durchschnitt_BEG_85_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_85_Opake_zul * 100
                            .U_Durchschnitt_BEG_85_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        End If


                        ' Each tier is checked on its own against its own limit, and the counters
                        ' are not nested by the code. A zone counts for a stricter tier and also
                        ' for the looser ones only if its tier limits are ordered accordingly in
                        ' the data.
                        If .U_Durchschnitt_Opake_vorh <= .U_Durchschnitt_BEG_70_Opake_zul Then
                            ' Third-tier opaque counter. From here to the fifth tier only the
                            ' opaque parts are checked, and the windows follow afterwards.
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_70_Opake_erfuellt += 1
                            .U_Durchschnitt_BEG_70_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_70_Opake_zul * 100
                            .U_Durchschnitt_BEG_70_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            ' Third-tier opaque percentage on failure, written together with the
                            ' failure text and nothing else.
                            .U_Durchschnitt_BEG_70_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_70_Opake_zul * 100
                            .U_Durchschnitt_BEG_70_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)

                        End If

                        ' Fourth-tier opaque check, with the same <= comparison against this
                        ' tier's own limit.
                        If .U_Durchschnitt_Opake_vorh <= .U_Durchschnitt_BEG_55_Opake_zul Then
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_55_Opake_erfuellt += 1
                            .U_Durchschnitt_BEG_55_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_55_Opake_zul * 100
                            .U_Durchschnitt_BEG_55_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            ' On failure the fourth-tier percentage exceeds 100. Example: vorh
                            ' 0.30 against 0.24 gives 125.
                            .U_Durchschnitt_BEG_55_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_55_Opake_zul * 100
                            .U_Durchschnitt_BEG_55_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)

                        End If


                        ' Fifth-tier opaque check. After it, the opaque value of this zone has
                        ' been compared with all five tier limits.
                        If .U_Durchschnitt_Opake_vorh <= .U_Durchschnitt_BEG_40_Opake_zul Then
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_40_Opake_erfuellt += 1
                            .U_Durchschnitt_BEG_40_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_40_Opake_zul * 100
                            .U_Durchschnitt_BEG_40_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            ' The fifth-tier percentage and text are written here on failure.
                            ' Nothing else about the zone changes.
                            .U_Durchschnitt_BEG_40_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_40_Opake_zul * 100
                            .U_Durchschnitt_BEG_40_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        End If

                        '################################

                        If .U_Durchschnitt_Transparent_vorh <= .U_Durchschnitt_BEG_85_Transparent_zul Then
                            ' Transparent parts against the second to fifth tiers. Each check is
                            ' independent, and a failure only changes its own text.
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_85_Transparent_erfuellt += 1
                            ' Second-tier window percentage, relative to the second-tier window
                            ' limit and computed whether or not the first tier passed.
                            .U_Durchschnitt_BEG_85_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_85_Transparent_zul * 100
                            .U_Durchschnitt_BEG_85_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            ' On failure only the percentage and the text of the second-tier
                            ' window check are written.
                            .U_Durchschnitt_BEG_85_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_85_Transparent_zul * 100
                            .U_Durchschnitt_BEG_85_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        End If


                        ' Third-tier window check. Example: vorh 0.9 against a limit of 0.9 gives
                        ' 100 percent and still passes.
                        If .U_Durchschnitt_Transparent_vorh <= .U_Durchschnitt_BEG_70_Transparent_zul Then
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_70_Transparent_erfuellt += 1
                            .U_Durchschnitt_BEG_70_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_70_Transparent_zul * 100
                            .U_Durchschnitt_BEG_70_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            ' Third-tier window failure. The percentage is stored above 100 beside
                            ' the failure text.
                            .U_Durchschnitt_BEG_70_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_70_Transparent_zul * 100
                            .U_Durchschnitt_BEG_70_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)

                        End If

                        ' Fourth-tier window check, independent of the third-tier result above.
                        If .U_Durchschnitt_Transparent_vorh <= .U_Durchschnitt_BEG_55_Transparent_zul Then
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_55_Transparent_erfuellt += 1
                            .U_Durchschnitt_BEG_55_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_55_Transparent_zul * 100
                            .U_Durchschnitt_BEG_55_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            ' On failure the fourth-tier window percentage is stored, and the
                            ' fourth-tier window counter stays as it was.
                            .U_Durchschnitt_BEG_55_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_55_Transparent_zul * 100
                            .U_Durchschnitt_BEG_55_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)

                        End If


                        ' Fifth-tier window check. It is the last window comparison for this zone.
                        If .U_Durchschnitt_Transparent_vorh <= .U_Durchschnitt_BEG_40_Transparent_zul Then
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_40_Transparent_erfuellt += 1
                            .U_Durchschnitt_BEG_40_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_40_Transparent_zul * 100
                            .U_Durchschnitt_BEG_40_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            ' Fifth-tier window failure, written to this zone's own fields only.
                            .U_Durchschnitt_BEG_40_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_40_Transparent_zul * 100
                            .U_Durchschnitt_BEG_40_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        End If

                        '#######################

                        If .U_Durchschnitt_Lichtband_vorh <= .U_Durchschnitt_BEG_85_Lichtband_zul Then
                            ' Skylight strips against the second to fifth tiers, with the same
                            ' independent checks.
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_85_Lichtband_erfuellt += 1
                            ' Second-tier skylight percentage, relative to that tier's strip
                            ' limit.
                            .U_Durchschnitt_BEG_85_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_85_Lichtband_zul * 100
                            .U_Durchschnitt_BEG_85_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            ' On failure only the second-tier strip percentage and text change.
                            .U_Durchschnitt_BEG_85_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_85_Lichtband_zul * 100
                            .U_Durchschnitt_BEG_85_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        End If


                        ' Third-tier skylight check, with the same <= boundary as every other tier
                        ' check.
                        If .U_Durchschnitt_Lichtband_vorh <= .U_Durchschnitt_BEG_70_Lichtband_zul Then
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_70_Lichtband_erfuellt += 1
                            .U_Durchschnitt_BEG_70_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_70_Lichtband_zul * 100
                            .U_Durchschnitt_BEG_70_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            ' On failure the third-tier strip percentage is stored, and it exceeds
                            ' 100.
                            .U_Durchschnitt_BEG_70_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_70_Lichtband_zul * 100
                            .U_Durchschnitt_BEG_70_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        End If


                        ' Fourth-tier skylight check, independent of the tiers before it.
                        If .U_Durchschnitt_Lichtband_vorh <= .U_Durchschnitt_BEG_55_Lichtband_zul Then
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_55_Lichtband_erfuellt += 1
                            .U_Durchschnitt_BEG_55_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_55_Lichtband_zul * 100
                            .U_Durchschnitt_BEG_55_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            ' On failure the fourth-tier strip percentage and the failure text are
                            ' written.
                            .U_Durchschnitt_BEG_55_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_55_Lichtband_zul * 100
                            .U_Durchschnitt_BEG_55_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        End If


                        ' Fifth-tier skylight check. It is the last check for this zone before the
                        ' class sums are added.
                        If .U_Durchschnitt_Lichtband_vorh <= .U_Durchschnitt_BEG_40_Lichtband_zul Then
                            VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_40_Lichtband_erfuellt += 1
                            .U_Durchschnitt_BEG_40_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_40_Lichtband_zul * 100
                            .U_Durchschnitt_BEG_40_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                        Else
                            ' Fifth-tier skylight failure. The percentage is stored above 100 with
                            ' the failure text.
                            .U_Durchschnitt_BEG_40_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_40_Lichtband_zul * 100
                            .U_Durchschnitt_BEG_40_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        End If

                        '################################ Ende BEG_40

                        Select Case .Raum_Solltemperatur

                            ' Raum_Solltemperatur 0, 1 and 2 feed the Solltemp_1, Solltemp_2 and
                            ' Solltemp_3 fields, so the class number in the field names is one
                            ' higher than the value tested here. A value outside 0 to 2 matches no
                            ' case. That zone is still counted and checked above, but it adds
                            ' nothing to any class average.
                            Case 0

                                ' A part type is only added when this zone has area of it. A zone
                                ' without skylight strips then neither raises
                                ' Anzahl_Zonen_Lichtband nor adds zero-weighted entries. Each
                                ' Anzahl_Zonen field therefore counts only the zones that actually
                                ' contribute area to that class and part type.
                                If .U_Durchschnitt_Opake_Flaeche > 0 Then
                                    ' The zone is counted for the first class only when it has
                                    ' opaque area. This count can therefore be lower than the
                                    ' number of zones mapped to the class.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Opak += 1
                                    ' Area weighting works in two steps. Here the area goes into
                                    ' Bauteilflaeche and U times area goes into the zul and vorh
                                    ' sums; after the loop each sum is divided by the area.
                                    ' Example: 100 m² at 0.30 and 50 m² at 0.45 give 30 + 22.5 =
                                    ' 52.5, and 52.5 / 150 gives a mean of 0.35.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak += .U_Durchschnitt_Opake_Flaeche
                                    ' The legal limit is weighted by the same opaque area as the
                                    ' actual value on the next line.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_zul += .U_Durchschnitt_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_vorh += .U_Durchschnitt_Opake_vorh * .U_Durchschnitt_Opake_Flaeche

                                    ' The tier limits are weighted with the same opaque area as
                                    ' the legal limit and the actual value. After the division,
                                    ' the actual mean and every limit mean of a class refer to the
                                    ' same area and can be compared one to one.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_100_zul += .U_Durchschnitt_BEG_100_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    ' The second to fifth tier limits are added with the same
                                    ' opaque area as the first tier, so all five tier means divide
                                    ' by one common opaque area.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_85_zul += .U_Durchschnitt_BEG_85_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_70_zul += .U_Durchschnitt_BEG_70_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_55_zul += .U_Durchschnitt_BEG_55_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_40_zul += .U_Durchschnitt_BEG_40_Opake_zul * .U_Durchschnitt_Opake_Flaeche

                                End If

                                ' Windows use their own area as the weight. A large glazed zone
                                ' therefore pulls the class window mean more than a small one,
                                ' independently of how the opaque parts are weighted.
                                If .U_Durchschnitt_Transparent_Flaeche > 0 Then
                                    ' Window zone count of the first class. A zone without windows
                                    ' leaves it alone, so it can end lower than the opaque count.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Transparent += 1
                                    ' The area added here becomes the divisor of all seven window
                                    ' means of this class.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent += .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_zul += .U_Durchschnitt_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_vorh += .U_Durchschnitt_Transparent_vorh * .U_Durchschnitt_Transparent_Flaeche

                                    ' Example: first-tier window limits of 0.95 on 20 m² and 0.90
                                    ' on 30 m² give 19 + 27 = 46, and 46 / 50 = 0.92 after the
                                    ' division.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_100_zul += .U_Durchschnitt_BEG_100_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_85_zul += .U_Durchschnitt_BEG_85_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_70_zul += .U_Durchschnitt_BEG_70_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_55_zul += .U_Durchschnitt_BEG_55_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_40_zul += .U_Durchschnitt_BEG_40_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche

                                End If

                                ' Skylight strips use their own area as weight, kept apart from
                                ' the windows. Each part type gets its own class mean.
                                If .U_Durchschnitt_Lichtband_Flaeche > 0 Then
                                    ' Skylight zone count of the first class, raised only for
                                    ' zones with strip area.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Lichtband += 1
                                    ' Strip area of the first class, which becomes the divisor for
                                    ' its seven strip means.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband += .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_zul += .U_Durchschnitt_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_vorh += .U_Durchschnitt_Lichtband_vorh * .U_Durchschnitt_Lichtband_Flaeche

                                    ' Tier strip limits weighted by strip area, so the tier strip
                                    ' means share the divisor of the actual strip mean.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_100_zul += .U_Durchschnitt_BEG_100_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_85_zul += .U_Durchschnitt_BEG_85_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_zul += .U_Durchschnitt_BEG_70_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_zul += .U_Durchschnitt_BEG_55_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_zul += .U_Durchschnitt_BEG_40_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche

                                End If

                            ' Second class: the same sums as the first class, written to the
                            ' Solltemp_2 fields.
                            Case 1

                                ' Same area guard as in the first class: a zone without opaque
                                ' area adds nothing here.
                                If .U_Durchschnitt_Opake_Flaeche > 0 Then
                                    ' Opaque zone count of the second class.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Opak += 1
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak += .U_Durchschnitt_Opake_Flaeche
                                    ' Legal opaque limit of the second class, weighted by opaque
                                    ' area as in the first class.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_zul += .U_Durchschnitt_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_vorh += .U_Durchschnitt_Opake_vorh * .U_Durchschnitt_Opake_Flaeche
                                    ' Tier opaque sums of the second class. They are divided later
                                    ' by the opaque area accumulated just above.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_100_zul += .U_Durchschnitt_BEG_100_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_85_zul += .U_Durchschnitt_BEG_85_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_70_zul += .U_Durchschnitt_BEG_70_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_55_zul += .U_Durchschnitt_BEG_55_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_40_zul += .U_Durchschnitt_BEG_40_Opake_zul * .U_Durchschnitt_Opake_Flaeche

                                End If

                                ' Window fields of the second class are only touched when the zone
                                ' has window area.
                                If .U_Durchschnitt_Transparent_Flaeche > 0 Then
                                    ' Window zone count of the second class.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Transparent += 1
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent += .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_zul += .U_Durchschnitt_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_vorh += .U_Durchschnitt_Transparent_vorh * .U_Durchschnitt_Transparent_Flaeche
                                    ' Tier window sums of the second class, weighted by window
                                    ' area.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_100_zul += .U_Durchschnitt_BEG_100_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_85_zul += .U_Durchschnitt_BEG_85_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_70_zul += .U_Durchschnitt_BEG_70_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_55_zul += .U_Durchschnitt_BEG_55_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_40_zul += .U_Durchschnitt_BEG_40_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche

                                End If

                                ' Skylight fields of the second class, guarded by strip area.
                                If .U_Durchschnitt_Lichtband_Flaeche > 0 Then
                                    ' Skylight zone count of the second class.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Lichtband += 1
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband += .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_zul += .U_Durchschnitt_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_vorh += .U_Durchschnitt_Lichtband_vorh * .U_Durchschnitt_Lichtband_Flaeche
                                    ' Tier strip sums of the second class, weighted by strip area.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_100_zul += .U_Durchschnitt_BEG_100_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_85_zul += .U_Durchschnitt_BEG_85_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_zul += .U_Durchschnitt_BEG_70_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_zul += .U_Durchschnitt_BEG_55_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_zul += .U_Durchschnitt_BEG_40_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche

                                End If

                            ' Third class: the same sums as the first class, written to the
                            ' Solltemp_3 fields.
                            Case 2

                                ' Opaque sums of the third class, guarded by opaque area like the
                                ' other classes.
                                If .U_Durchschnitt_Opake_Flaeche > 0 Then
                                    ' Opaque zone count of the third class.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Opak += 1
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak += .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_zul += .U_Durchschnitt_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_vorh += .U_Durchschnitt_Opake_vorh * .U_Durchschnitt_Opake_Flaeche
                                    ' Tier opaque sums of the third class.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_100_zul += .U_Durchschnitt_BEG_100_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_85_zul += .U_Durchschnitt_BEG_85_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_70_zul += .U_Durchschnitt_BEG_70_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_55_zul += .U_Durchschnitt_BEG_55_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_40_zul += .U_Durchschnitt_BEG_40_Opake_zul * .U_Durchschnitt_Opake_Flaeche

                                End If

                                ' Window sums of the third class, guarded by window area.
                                If .U_Durchschnitt_Transparent_Flaeche > 0 Then
                                    ' Window zone count of the third class.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Transparent += 1
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent += .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_zul += .U_Durchschnitt_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_vorh += .U_Durchschnitt_Transparent_vorh * .U_Durchschnitt_Transparent_Flaeche
                                    ' Tier window sums of the third class.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_100_zul += .U_Durchschnitt_BEG_100_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_85_zul += .U_Durchschnitt_BEG_85_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_70_zul += .U_Durchschnitt_BEG_70_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_55_zul += .U_Durchschnitt_BEG_55_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_40_zul += .U_Durchschnitt_BEG_40_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche

                                End If

                                ' Skylight sums of the third class, guarded by strip area.
                                If .U_Durchschnitt_Lichtband_Flaeche > 0 Then
                                    ' Skylight zone count of the third class.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Lichtband += 1
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband += .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_zul += .U_Durchschnitt_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_vorh += .U_Durchschnitt_Lichtband_vorh * .U_Durchschnitt_Lichtband_Flaeche
                                    ' Tier strip sums of the third class. This is the last
                                    ' accumulation for this zone.
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_100_zul += .U_Durchschnitt_BEG_100_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_85_zul += .U_Durchschnitt_BEG_85_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_zul += .U_Durchschnitt_BEG_70_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_zul += .U_Durchschnitt_BEG_55_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_zul += .U_Durchschnitt_BEG_40_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche

                                End If

                        End Select

                    End If

                End With

            Next

            ' This runs once, after every zone has been added. Moving it into the loop would
            ' divide partial sums and then keep adding U*A products onto means.
            With VB_Allgemein.Nichtwohnbau_U_Durchschnitt

                ' The division only runs when the class has area of this part type. Otherwise the
                ' fields keep the 0 from the reset, and a mean of 0 means the class has no area of
                ' this type, not a U-value of zero. Bauteilflaeche is never divided and stays the
                ' total area of the class.
                If .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak > 0 Then
                    ' The division works in place, so these fields hold sums of U*A before this
                    ' block and means after it. The block must run exactly once per accumulation.
                    ' A second pass would divide the mean by the area again, for example turning a
                    ' mean of 0.35 over 150 m² into about 0.0023.
                    .U_Durchschnitt_Solltemp_1_Opak_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                    ' The actual value is divided by the same area as the legal limit just above,
                    ' so both results rest on one weighting.
                    .U_Durchschnitt_Solltemp_1_Opak_vorh /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                    ' The tier means are divided in the same step. Example: a first-tier sum of 32
                    ' over 150 m² becomes about 0.213.
                    .U_Durchschnitt_Solltemp_1_Opak_BEG_100_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_1_Opak_BEG_85_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_1_Opak_BEG_70_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_1_Opak_BEG_55_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_1_Opak_BEG_40_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                End If

                ' Window sums are divided by the total window area of the class, not by the opaque
                ' area.
                If .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent > 0 Then
                    ' Example: 61 over 50 m² of window area becomes 1.22.
                    .U_Durchschnitt_Solltemp_1_Transparent_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_1_Transparent_vorh /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_1_Transparent_BEG_100_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_1_Transparent_BEG_85_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_1_Transparent_BEG_70_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_1_Transparent_BEG_55_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_1_Transparent_BEG_40_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                End If

                ' Skylight strip sums are divided by the total strip area of the class. Without
                ' strip area, the fields stay 0.
                If .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband > 0 Then
                    ' Strip legal-limit mean of the first class. It is computed only because the
                    ' guard above found strip area.
                    .U_Durchschnitt_Solltemp_1_Lichtband_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_1_Lichtband_vorh /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_1_Lichtband_BEG_100_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_1_Lichtband_BEG_85_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                End If

                ' Second class, same rule: divide only when there is area, otherwise keep the
                ' zeros.
                If .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak > 0 Then
                    ' Opaque means of the second class, divided by the second class's opaque area.
                    .U_Durchschnitt_Solltemp_2_Opak_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_2_Opak_vorh /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_2_Opak_BEG_100_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_2_Opak_BEG_85_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_2_Opak_BEG_70_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_2_Opak_BEG_55_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_2_Opak_BEG_40_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                End If

                ' Window means of the second class, skipped when the class received no window
                ' area.
                If .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent > 0 Then
                    .U_Durchschnitt_Solltemp_2_Transparent_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_2_Transparent_vorh /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_2_Transparent_BEG_100_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_2_Transparent_BEG_85_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_2_Transparent_BEG_70_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_2_Transparent_BEG_55_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_2_Transparent_BEG_40_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                End If

                ' Skylight means of the second class, skipped when the class has no strips.
                If .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband > 0 Then
                    .U_Durchschnitt_Solltemp_2_Lichtband_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_2_Lichtband_vorh /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_2_Lichtband_BEG_100_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_2_Lichtband_BEG_85_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                End If

                ' Third class, same rule: divide only when there is area, otherwise keep the
                ' zeros.
                If .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak > 0 Then
                    ' Opaque means of the third class, divided by the third class's opaque area.
                    .U_Durchschnitt_Solltemp_3_Opak_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_3_Opak_vorh /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_3_Opak_BEG_100_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_3_Opak_BEG_85_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_3_Opak_BEG_70_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_3_Opak_BEG_55_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_3_Opak_BEG_40_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                End If

                ' Window means of the third class, guarded by its window area.
                If .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent > 0 Then
                    .U_Durchschnitt_Solltemp_3_Transparent_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_3_Transparent_vorh /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_3_Transparent_BEG_100_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_3_Transparent_BEG_85_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_3_Transparent_BEG_70_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_3_Transparent_BEG_55_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_3_Transparent_BEG_40_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                End If

                ' Skylight means of the third class. After this block every class mean of mode 0
                ' is final.
                If .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband > 0 Then
                    .U_Durchschnitt_Solltemp_3_Lichtband_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_3_Lichtband_vorh /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_3_Lichtband_BEG_100_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_3_Lichtband_BEG_85_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                End If

            End With

        End If

        ' Single-zone mode runs the same checks and sums as the zone loop, applied to
        ' VB_Einzonengebaeude. Every counter can only reach 0 or 1 here. After the division, each
        ' class mean equals this zone's own value for each part type that has area.
        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then

            ' With works directly on VB_Einzonengebaeude, so the percentages and texts below are
            ' stored on that record and not on any entry of VB_Zonen.
            With VB_Einzonengebaeude

                ' If the single zone has no net area, nothing is counted or summed. Zonen_vorh
                ' stays 0 and every mean keeps the reset value.
                If .Nettoflaeche > 0 Then

                    ' In this mode Zonen_vorh ends at 0 or 1, depending only on whether the single
                    ' zone has net area.
                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_vorh += 1

                    ' The boundary rule matches the zone loop: a ratio of exactly 100 percent
                    ' passes, and a failure clears the building-wide flag.
                    If .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_Opake_zul * 100 <= 100 Then
                        ' Example: vorh 0.28 against zul 0.35 gives 80 and a pass.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_Opake_erfuellt += 1
                        .U_Durchschnitt_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_Opake_zul * 100
                        .U_Durchschnitt_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        .U_Durchschnitt_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_Opake_zul * 100
                        ' Failure text for the opaque legal check of the single zone.
                        .U_Durchschnitt_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        ' For a zone with net area, the building flag in this mode ends false
                        ' exactly when at least one of its three legal checks fails, and true
                        ' otherwise.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Erfuellt = False
                    End If

                    ' Windows of the single zone follow the same percentage rule as the opaque
                    ' parts.
                    If .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_Transparent_zul * 100 <= 100 Then
                        ' Window counter for the single zone.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_Transparent_erfuellt += 1
                        .U_Durchschnitt_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_Transparent_zul * 100
                        .U_Durchschnitt_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        ' Example: vorh 1.5 against zul 1.3 gives about 115.4, stored with the
                        ' failure text.
                        .U_Durchschnitt_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_Transparent_zul * 100
                        .U_Durchschnitt_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Erfuellt = False
                    End If

                    ' Skylight strips of the single zone follow the same percentage rule.
                    If .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_Lichtband_zul * 100 <= 100 Then
                        ' Skylight counter for the single zone.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_Lichtband_erfuellt += 1
                        .U_Durchschnitt_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_Lichtband_zul * 100
                        .U_Durchschnitt_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        ' On failure the strip percentage is stored above 100.
                        .U_Durchschnitt_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_Lichtband_zul * 100
                        .U_Durchschnitt_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Erfuellt = False
                    End If
                    ' ######################################  beginn BEG_100

                    If .U_Durchschnitt_Opake_vorh <= .U_Durchschnitt_BEG_100_Opake_zul Then
                        ' The tiers are checked in a different order than in the zone loop,
                        ' grouped by part type instead of by tier. The order does not change any
                        ' result, because each check writes only its own counter, percentage and
                        ' text.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_100_Opake_erfuellt += 1
                        ' Relative to the first-tier opaque limit. Example: vorh 0.25 against 0.28
                        ' gives about 89.3 and a pass.
                        .U_Durchschnitt_BEG_100_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_100_Opake_zul * 100
                        .U_Durchschnitt_BEG_100_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        ' The first-tier opaque failure writes only this record's percentage and
                        ' text.
                        .U_Durchschnitt_BEG_100_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_100_Opake_zul * 100
                        .U_Durchschnitt_BEG_100_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    End If

                    ' ###############################  ENDE BEG_100

                    ' ############################### Beginn BEG_85

                    If .U_Durchschnitt_Opake_vorh <= .U_Durchschnitt_BEG_85_Opake_zul Then
                        ' Second-tier opaque counter. It can be 1 even when the first tier gave 0.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_85_Opake_erfuellt += 1
                        .U_Durchschnitt_BEG_85_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_85_Opake_zul * 100
                        .U_Durchschnitt_BEG_85_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        ' On failure the second-tier opaque percentage is stored above 100.
                        .U_Durchschnitt_BEG_85_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_85_Opake_zul * 100
                        .U_Durchschnitt_BEG_85_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    End If


                    ' Third-tier opaque check, against its own limit.
                    If .U_Durchschnitt_Opake_vorh <= .U_Durchschnitt_BEG_70_Opake_zul Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_70_Opake_erfuellt += 1
                        .U_Durchschnitt_BEG_70_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_70_Opake_zul * 100
                        .U_Durchschnitt_BEG_70_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        ' Third-tier opaque failure, with the percentage relative to the
                        ' third-tier limit.
                        .U_Durchschnitt_BEG_70_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_70_Opake_zul * 100
                        .U_Durchschnitt_BEG_70_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)

                    End If


                    ' Fourth-tier opaque check.
                    If .U_Durchschnitt_Opake_vorh <= .U_Durchschnitt_BEG_55_Opake_zul Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_55_Opake_erfuellt += 1
                        .U_Durchschnitt_BEG_55_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_55_Opake_zul * 100
                        .U_Durchschnitt_BEG_55_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        ' Fourth-tier opaque failure. The percentage exceeds 100.
                        .U_Durchschnitt_BEG_55_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_55_Opake_zul * 100
                        .U_Durchschnitt_BEG_55_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)

                    End If

                    ' Fifth-tier opaque check, which closes the opaque group of the single zone.
                    If .U_Durchschnitt_Opake_vorh <= .U_Durchschnitt_BEG_40_Opake_zul Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_40_Opake_erfuellt += 1
                        .U_Durchschnitt_BEG_40_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_40_Opake_zul * 100
                        .U_Durchschnitt_BEG_40_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        ' Fifth-tier opaque failure, written to the single-zone record only.
                        .U_Durchschnitt_BEG_40_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_BEG_40_Opake_zul * 100
                        .U_Durchschnitt_BEG_40_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    End If


                    ' Transparent parts are checked against all five tiers with the same direct
                    ' comparison. The percentage is relative to each tier limit, so one actual
                    ' value yields five different percentages.
                    If .U_Durchschnitt_Transparent_vorh <= .U_Durchschnitt_BEG_100_Transparent_zul Then
                        ' First-tier window check of the single zone.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_100_Transparent_erfuellt += 1
                        .U_Durchschnitt_BEG_100_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_100_Transparent_zul * 100
                        .U_Durchschnitt_BEG_100_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        ' First-tier window failure. The percentage is relative to the first-tier
                        ' window limit.
                        .U_Durchschnitt_BEG_100_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_100_Transparent_zul * 100
                        .U_Durchschnitt_BEG_100_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    End If

                    ' Second-tier window check.
                    If .U_Durchschnitt_Transparent_vorh <= .U_Durchschnitt_BEG_85_Transparent_zul Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_85_Transparent_erfuellt += 1
                        .U_Durchschnitt_BEG_85_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_85_Transparent_zul * 100
                        .U_Durchschnitt_BEG_85_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        ' Second-tier window failure.
                        .U_Durchschnitt_BEG_85_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_85_Transparent_zul * 100
                        .U_Durchschnitt_BEG_85_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    End If


                    ' Third-tier window check. Example: vorh 0.9 against 0.95 gives about 94.7 and
                    ' a pass.
                    If .U_Durchschnitt_Transparent_vorh <= .U_Durchschnitt_BEG_70_Transparent_zul Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_70_Transparent_erfuellt += 1
                        .U_Durchschnitt_BEG_70_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_70_Transparent_zul * 100
                        .U_Durchschnitt_BEG_70_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        ' Third-tier window failure.
                        .U_Durchschnitt_BEG_70_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_70_Transparent_zul * 100
                        .U_Durchschnitt_BEG_70_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)

                    End If

                    ' Fourth-tier window check.
                    If .U_Durchschnitt_Transparent_vorh <= .U_Durchschnitt_BEG_55_Transparent_zul Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_55_Transparent_erfuellt += 1
                        .U_Durchschnitt_BEG_55_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_55_Transparent_zul * 100
                        .U_Durchschnitt_BEG_55_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        ' Fourth-tier window failure.
                        .U_Durchschnitt_BEG_55_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_55_Transparent_zul * 100
                        .U_Durchschnitt_BEG_55_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)

                    End If


                    ' Fifth-tier window check, which closes the window group.
                    If .U_Durchschnitt_Transparent_vorh <= .U_Durchschnitt_BEG_40_Transparent_zul Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_40_Transparent_erfuellt += 1
                        .U_Durchschnitt_BEG_40_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_40_Transparent_zul * 100
                        .U_Durchschnitt_BEG_40_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        ' Fifth-tier window failure.
                        .U_Durchschnitt_BEG_40_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_BEG_40_Transparent_zul * 100
                        .U_Durchschnitt_BEG_40_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    End If

                    ' #############################################################
                    If .U_Durchschnitt_Lichtband_vorh <= .U_Durchschnitt_BEG_100_Lichtband_zul Then
                        ' First-tier skylight check of the single zone.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_100_Lichtband_erfuellt += 1
                        .U_Durchschnitt_BEG_100_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_100_Lichtband_zul * 100
                        .U_Durchschnitt_BEG_100_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        ' First-tier skylight failure.
                        .U_Durchschnitt_BEG_100_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_100_Lichtband_zul * 100
                        .U_Durchschnitt_BEG_100_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    End If

                    ' Second-tier skylight check.
                    If .U_Durchschnitt_Lichtband_vorh <= .U_Durchschnitt_BEG_85_Lichtband_zul Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_85_Lichtband_erfuellt += 1
                        .U_Durchschnitt_BEG_85_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_85_Lichtband_zul * 100
                        .U_Durchschnitt_BEG_85_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        ' Second-tier skylight failure.
                        .U_Durchschnitt_BEG_85_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_85_Lichtband_zul * 100
                        .U_Durchschnitt_BEG_85_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    End If


                    ' Third-tier skylight check.
                    If .U_Durchschnitt_Lichtband_vorh <= .U_Durchschnitt_BEG_70_Lichtband_zul Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_70_Lichtband_erfuellt += 1
                        .U_Durchschnitt_BEG_70_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_70_Lichtband_zul * 100
                        .U_Durchschnitt_BEG_70_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        ' Third-tier skylight failure.
                        .U_Durchschnitt_BEG_70_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_70_Lichtband_zul * 100
                        .U_Durchschnitt_BEG_70_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    End If

                    ' Fourth-tier skylight check.
                    If .U_Durchschnitt_Lichtband_vorh <= .U_Durchschnitt_BEG_55_Lichtband_zul Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_55_Lichtband_erfuellt += 1
                        .U_Durchschnitt_BEG_55_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_55_Lichtband_zul * 100
                        .U_Durchschnitt_BEG_55_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        ' Fourth-tier skylight failure.
                        .U_Durchschnitt_BEG_55_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_55_Lichtband_zul * 100
                        .U_Durchschnitt_BEG_55_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    End If

                    ' Fifth-tier skylight check. It is the last check before the class sums are
                    ' added.
                    If .U_Durchschnitt_Lichtband_vorh <= .U_Durchschnitt_BEG_40_Lichtband_zul Then
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_BEG_40_Lichtband_erfuellt += 1
                        .U_Durchschnitt_BEG_40_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_40_Lichtband_zul * 100
                        .U_Durchschnitt_BEG_40_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        ' Fifth-tier skylight failure.
                        .U_Durchschnitt_BEG_40_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_BEG_40_Lichtband_zul * 100
                        .U_Durchschnitt_BEG_40_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                    End If
                    '########### Ende BEG_40

                    Select Case .Raum_Solltemperatur

                        ' The class mapping is the same as in the zone loop: values 0, 1 and 2
                        ' feed Solltemp_1, 2 and 3. Other values leave every class sum empty.
                        Case 0

                            ' A part type without area is left out, so the class means of that
                            ' type stay at zero after the division step.
                            If .U_Durchschnitt_Opake_Flaeche > 0 Then
                                ' The zone count can only reach 1 in this mode, so it just records
                                ' that the single zone has opaque area.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Opak += 1
                                ' Opaque area of the single zone, which becomes the divisor for
                                ' the first class's opaque means.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak += .U_Durchschnitt_Opake_Flaeche
                                ' U times area is accumulated as in the zone loop. With a single
                                ' zone the later division just returns this zone's own U-value,
                                ' apart from floating-point rounding.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_zul += .U_Durchschnitt_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_vorh += .U_Durchschnitt_Opake_vorh * .U_Durchschnitt_Opake_Flaeche

                                ' Tier opaque limits weighted by opaque area. After the division
                                ' they return to the zone's own tier limits.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_100_zul += .U_Durchschnitt_BEG_100_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_85_zul += .U_Durchschnitt_BEG_85_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_70_zul += .U_Durchschnitt_BEG_70_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_55_zul += .U_Durchschnitt_BEG_55_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_40_zul += .U_Durchschnitt_BEG_40_Opake_zul * .U_Durchschnitt_Opake_Flaeche


                            End If

                            ' Window area of the single zone, weighted the same way as in the zone
                            ' loop.
                            If .U_Durchschnitt_Transparent_Flaeche > 0 Then
                                ' Window count of the first class, 0 or 1 in this mode.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Transparent += 1
                                ' Window area of the single zone, the divisor for the window
                                ' means.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent += .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_zul += .U_Durchschnitt_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_vorh += .U_Durchschnitt_Transparent_vorh * .U_Durchschnitt_Transparent_Flaeche

                                ' Tier window limits weighted by window area.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_100_zul += .U_Durchschnitt_BEG_100_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_85_zul += .U_Durchschnitt_BEG_85_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_70_zul += .U_Durchschnitt_BEG_70_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_55_zul += .U_Durchschnitt_BEG_55_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_40_zul += .U_Durchschnitt_BEG_40_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche


                            End If

                            ' Skylight strip area of the single zone, weighted the same way as in
                            ' the zone loop.
                            If .U_Durchschnitt_Lichtband_Flaeche > 0 Then
                                ' Strip count of the first class, 0 or 1 in this mode.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Lichtband += 1
                                ' Strip area of the single zone.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband += .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_zul += .U_Durchschnitt_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_vorh += .U_Durchschnitt_Lichtband_vorh * .U_Durchschnitt_Lichtband_Flaeche

                                ' Tier strip limits weighted by strip area.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_100_zul += .U_Durchschnitt_BEG_100_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_85_zul += .U_Durchschnitt_BEG_85_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_zul += .U_Durchschnitt_BEG_70_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_zul += .U_Durchschnitt_BEG_55_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_zul += .U_Durchschnitt_BEG_40_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche

                            End If

                        ' Second class of the single zone, written to the Solltemp_2 fields.
                        Case 1

                            ' Opaque sums of the second class for the single zone.
                            If .U_Durchschnitt_Opake_Flaeche > 0 Then
                                ' Opaque count of the second class.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Opak += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak += .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_zul += .U_Durchschnitt_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_vorh += .U_Durchschnitt_Opake_vorh * .U_Durchschnitt_Opake_Flaeche
                                ' Tier opaque sums of the second class.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_100_zul += .U_Durchschnitt_BEG_100_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_85_zul += .U_Durchschnitt_BEG_85_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_70_zul += .U_Durchschnitt_BEG_70_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_55_zul += .U_Durchschnitt_BEG_55_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_40_zul += .U_Durchschnitt_BEG_40_Opake_zul * .U_Durchschnitt_Opake_Flaeche

                            End If

                            ' Window sums of the second class.
                            If .U_Durchschnitt_Transparent_Flaeche > 0 Then
                                ' Window count of the second class.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Transparent += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent += .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_zul += .U_Durchschnitt_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_vorh += .U_Durchschnitt_Transparent_vorh * .U_Durchschnitt_Transparent_Flaeche
                                ' Tier window sums of the second class.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_100_zul += .U_Durchschnitt_BEG_100_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_85_zul += .U_Durchschnitt_BEG_85_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_70_zul += .U_Durchschnitt_BEG_70_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_55_zul += .U_Durchschnitt_BEG_55_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_40_zul += .U_Durchschnitt_BEG_40_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche


                            End If

                            ' Strip sums of the second class.
                            If .U_Durchschnitt_Lichtband_Flaeche > 0 Then
                                ' Strip count of the second class.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Lichtband += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband += .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_zul += .U_Durchschnitt_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_vorh += .U_Durchschnitt_Lichtband_vorh * .U_Durchschnitt_Lichtband_Flaeche
                                ' Tier strip sums of the second class.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_100_zul += .U_Durchschnitt_BEG_100_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_85_zul += .U_Durchschnitt_BEG_85_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_zul += .U_Durchschnitt_BEG_70_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_zul += .U_Durchschnitt_BEG_55_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_zul += .U_Durchschnitt_BEG_40_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                            End If

                        ' Third class of the single zone, written to the Solltemp_3 fields.
                        Case 2

                            ' Opaque sums of the third class for the single zone.
                            If .U_Durchschnitt_Opake_Flaeche > 0 Then
                                ' Opaque count of the third class.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Opak += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak += .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_zul += .U_Durchschnitt_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_vorh += .U_Durchschnitt_Opake_vorh * .U_Durchschnitt_Opake_Flaeche
                                ' Tier opaque sums of the third class.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_100_zul += .U_Durchschnitt_BEG_100_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_85_zul += .U_Durchschnitt_BEG_85_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_70_zul += .U_Durchschnitt_BEG_70_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_55_zul += .U_Durchschnitt_BEG_55_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_40_zul += .U_Durchschnitt_BEG_40_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                            End If

                            ' Window sums of the third class.
                            If .U_Durchschnitt_Transparent_Flaeche > 0 Then
                                ' Window count of the third class.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Transparent += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent += .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_zul += .U_Durchschnitt_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_vorh += .U_Durchschnitt_Transparent_vorh * .U_Durchschnitt_Transparent_Flaeche
                                ' Tier window sums of the third class.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_100_zul += .U_Durchschnitt_BEG_100_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_85_zul += .U_Durchschnitt_BEG_85_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_70_zul += .U_Durchschnitt_BEG_70_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_55_zul += .U_Durchschnitt_BEG_55_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_40_zul += .U_Durchschnitt_BEG_40_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                            End If

                            ' Strip sums of the third class.
                            If .U_Durchschnitt_Lichtband_Flaeche > 0 Then
                                ' Strip count of the third class.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Lichtband += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband += .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_zul += .U_Durchschnitt_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_vorh += .U_Durchschnitt_Lichtband_vorh * .U_Durchschnitt_Lichtband_Flaeche
                                ' Tier strip sums of the third class. This is the last
                                ' accumulation in mode 1.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_100_zul += .U_Durchschnitt_BEG_100_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_85_zul += .U_Durchschnitt_BEG_85_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_zul += .U_Durchschnitt_BEG_70_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_zul += .U_Durchschnitt_BEG_55_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_zul += .U_Durchschnitt_BEG_40_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                            End If

                    End Select

                End If

            End With

            ' This is the same in-place division as in the zone loop and must likewise run exactly
            ' once. A class without area keeps its zeros.
            With VB_Allgemein.Nichtwohnbau_U_Durchschnitt

                ' Example: 200 m² of opaque area at vorh 0.28 gives 56 before this division and
                ' 0.28 after it.
                If .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak > 0 Then
                    ' Legal opaque limit of the first class, returned to the zone's own value by
                    ' the division.
                    .U_Durchschnitt_Solltemp_1_Opak_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_1_Opak_vorh /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                    ' Tier opaque means of the first class, divided by the same opaque area.
                    .U_Durchschnitt_Solltemp_1_Opak_BEG_100_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_1_Opak_BEG_85_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_1_Opak_BEG_70_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_1_Opak_BEG_55_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_1_Opak_BEG_40_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak

                End If

                ' Window means of the first class, divided by the window area.
                If .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent > 0 Then
                    ' Example: 40 m² of windows at zul 1.3 give 52, and 52 / 40 brings the value
                    ' back to 1.3.
                    .U_Durchschnitt_Solltemp_1_Transparent_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_1_Transparent_vorh /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_1_Transparent_BEG_100_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_1_Transparent_BEG_85_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_1_Transparent_BEG_70_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_1_Transparent_BEG_55_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_1_Transparent_BEG_40_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                End If

                ' Strip means of the first class, guarded by strip area.
                If .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband > 0 Then
                    .U_Durchschnitt_Solltemp_1_Lichtband_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_1_Lichtband_vorh /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_1_Lichtband_BEG_100_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_1_Lichtband_BEG_85_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                End If

                ' Opaque means of the second class.
                If .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak > 0 Then
                    .U_Durchschnitt_Solltemp_2_Opak_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_2_Opak_vorh /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_2_Opak_BEG_100_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_2_Opak_BEG_85_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_2_Opak_BEG_70_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_2_Opak_BEG_55_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_2_Opak_BEG_40_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                End If

                ' Window means of the second class.
                If .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent > 0 Then
                    .U_Durchschnitt_Solltemp_2_Transparent_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_2_Transparent_vorh /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_2_Transparent_BEG_100_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_2_Transparent_BEG_85_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_2_Transparent_BEG_70_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_2_Transparent_BEG_55_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_2_Transparent_BEG_40_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                End If

                ' Strip means of the second class.
                If .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband > 0 Then
                    .U_Durchschnitt_Solltemp_2_Lichtband_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_2_Lichtband_vorh /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_2_Lichtband_BEG_100_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_2_Lichtband_BEG_85_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                End If

                ' Opaque means of the third class.
                If .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak > 0 Then
                    .U_Durchschnitt_Solltemp_3_Opak_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_3_Opak_vorh /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_3_Opak_BEG_100_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_3_Opak_BEG_85_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_3_Opak_BEG_70_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_3_Opak_BEG_55_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_3_Opak_BEG_40_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                End If

                ' Window means of the third class.
                If .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent > 0 Then
                    .U_Durchschnitt_Solltemp_3_Transparent_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_3_Transparent_vorh /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_3_Transparent_BEG_100_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_3_Transparent_BEG_85_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_3_Transparent_BEG_70_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_3_Transparent_BEG_55_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_3_Transparent_BEG_40_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                End If

                ' Strip means of the third class. After this block the mode 1 results are final.
                If .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband > 0 Then
                    .U_Durchschnitt_Solltemp_3_Lichtband_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_3_Lichtband_vorh /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_3_Lichtband_BEG_100_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_3_Lichtband_BEG_85_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                End If

            End With

        End If

        ' In this mode only the legal limits are evaluated, with no tier checks and no tier sums.
        ' The BEG counters and the BEG class means keep the zero set by the reset. A failed legal
        ' check clears the overall flag.
        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 3 Then

            ' With works on VB_Anbau, so the legal percentages and texts are stored on the
            ' extension record. Its tier percentages and texts are not written by this method in
            ' this mode.
            With VB_Anbau

                ' The extension is treated as a single zone. Without net area, nothing is counted
                ' and all outputs keep the reset values.
                If .Nettoflaeche > 0 Then

                    ' Zonen_vorh ends at 0 or 1 here too, so each legal counter shows whether the
                    ' extension met that check.
                    VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_vorh += 1

                    ' A value exactly at the limit gives 100 and passes. Failing here only sets
                    ' the text and leaves the counter unchanged.
                    If .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_Opake_zul * 100 <= 100 Then
                        ' Opaque counter for the extension. Example: vorh 0.30 against 0.35 gives
                        ' about 85.7 and lands here.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_Opake_erfuellt += 1
                        .U_Durchschnitt_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_Opake_zul * 100
                        .U_Durchschnitt_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        ' On failure the opaque percentage of the extension is stored above 100.
                        .U_Durchschnitt_Opake_Prozent = .U_Durchschnitt_Opake_vorh / .U_Durchschnitt_Opake_zul * 100
                        .U_Durchschnitt_Opake_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        ' One failing legal check of the extension makes the whole result false.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Erfuellt = False
                    End If

                    ' Windows of the extension are checked against the legal limit only.
                    If .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_Transparent_zul * 100 <= 100 Then
                        ' Window counter for the extension.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_Transparent_erfuellt += 1
                        .U_Durchschnitt_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_Transparent_zul * 100
                        .U_Durchschnitt_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        ' Window failure of the extension. The percentage is relative to the legal
                        ' limit.
                        .U_Durchschnitt_Transparent_Prozent = .U_Durchschnitt_Transparent_vorh / .U_Durchschnitt_Transparent_zul * 100
                        .U_Durchschnitt_Transparent_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        ' A failing window check alone is enough to make the overall result false
                        ' in this mode.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Erfuellt = False
                    End If

                    ' Skylight strips of the extension are checked against the legal limit only.
                    If .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_Lichtband_zul * 100 <= 100 Then
                        ' Strip counter for the extension.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Zonen_Lichtband_erfuellt += 1
                        .U_Durchschnitt_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_Lichtband_zul * 100
                        .U_Durchschnitt_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
                    Else
                        ' Strip failure of the extension.
                        .U_Durchschnitt_Lichtband_Prozent = .U_Durchschnitt_Lichtband_vorh / .U_Durchschnitt_Lichtband_zul * 100
                        .U_Durchschnitt_Lichtband_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
                        ' The third and last place in this mode where the overall flag can be
                        ' cleared.
                        VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Erfuellt = False
                    End If


                    ' The class mapping is again 0, 1 and 2 to Solltemp_1, 2 and 3. Only the legal
                    ' limit and the actual value are summed per class.
                    Select Case .Raum_Solltemperatur

                        ' Case 0 feeds the first class.
                        Case 0

                            ' Only part types with area contribute, so a missing part type leaves
                            ' its class mean at zero.
                            If .U_Durchschnitt_Opake_Flaeche > 0 Then
                                ' Opaque count of the first class, 0 or 1 in this mode.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Opak += 1
                                ' Opaque area of the extension, the divisor for the two opaque
                                ' means.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak += .U_Durchschnitt_Opake_Flaeche
                                ' U times area for the legal limit and the actual value, divided
                                ' by the class area after this block.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_zul += .U_Durchschnitt_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                ' No tier limits are added after this line, unlike in modes 0 and
                                ' 1.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_vorh += .U_Durchschnitt_Opake_vorh * .U_Durchschnitt_Opake_Flaeche

                            End If

                            ' Window area of the extension, summed only when present.
                            If .U_Durchschnitt_Transparent_Flaeche > 0 Then
                                ' Window count and sums of the first class for the extension.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Transparent += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent += .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_zul += .U_Durchschnitt_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_vorh += .U_Durchschnitt_Transparent_vorh * .U_Durchschnitt_Transparent_Flaeche
                            End If

                            ' Skylight strip area of the extension, summed only when present.
                            If .U_Durchschnitt_Lichtband_Flaeche > 0 Then
                                ' Strip count and sums of the first class for the extension.
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Anzahl_Zonen_Lichtband += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband += .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_zul += .U_Durchschnitt_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_vorh += .U_Durchschnitt_Lichtband_vorh * .U_Durchschnitt_Lichtband_Flaeche
                            End If

                        ' Second class of the extension, written to the Solltemp_2 fields.
                        Case 1

                            ' Opaque count and sums of the second class for the extension.
                            If .U_Durchschnitt_Opake_Flaeche > 0 Then
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Opak += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak += .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_zul += .U_Durchschnitt_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_vorh += .U_Durchschnitt_Opake_vorh * .U_Durchschnitt_Opake_Flaeche
                            End If

                            ' Window count and sums of the second class.
                            If .U_Durchschnitt_Transparent_Flaeche > 0 Then
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Transparent += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent += .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_zul += .U_Durchschnitt_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_vorh += .U_Durchschnitt_Transparent_vorh * .U_Durchschnitt_Transparent_Flaeche
                            End If

                            ' Strip count and sums of the second class.
                            If .U_Durchschnitt_Lichtband_Flaeche > 0 Then
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Anzahl_Zonen_Lichtband += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband += .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_zul += .U_Durchschnitt_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_vorh += .U_Durchschnitt_Lichtband_vorh * .U_Durchschnitt_Lichtband_Flaeche
                            End If

                        ' Third class of the extension, written to the Solltemp_3 fields.
                        Case 2

                            ' Opaque count and sums of the third class for the extension.
                            If .U_Durchschnitt_Opake_Flaeche > 0 Then
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Opak += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak += .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_zul += .U_Durchschnitt_Opake_zul * .U_Durchschnitt_Opake_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_vorh += .U_Durchschnitt_Opake_vorh * .U_Durchschnitt_Opake_Flaeche
                            End If

                            ' Window count and sums of the third class.
                            If .U_Durchschnitt_Transparent_Flaeche > 0 Then
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Transparent += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent += .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_zul += .U_Durchschnitt_Transparent_zul * .U_Durchschnitt_Transparent_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_vorh += .U_Durchschnitt_Transparent_vorh * .U_Durchschnitt_Transparent_Flaeche
                            End If

                            ' Strip count and sums of the third class. This is the last
                            ' accumulation in mode 3.
                            If .U_Durchschnitt_Lichtband_Flaeche > 0 Then
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Anzahl_Zonen_Lichtband += 1
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband += .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_zul += .U_Durchschnitt_Lichtband_zul * .U_Durchschnitt_Lichtband_Flaeche
                                VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_vorh += .U_Durchschnitt_Lichtband_vorh * .U_Durchschnitt_Lichtband_Flaeche
                            End If

                    End Select

                End If

            End With

            ' Only the legal limit and actual sums are divided here, because these are the only
            ' sums this mode fills. The tier fields are still 0 and need no division.
            With VB_Allgemein.Nichtwohnbau_U_Durchschnitt

                ' Only two fields per part type are divided here. The five tier fields of each
                ' class keep their zero from the reset.
                If .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak > 0 Then
                    ' Example: 80 m² at zul 0.35 give 28, and 28 / 80 returns 0.35.
                    .U_Durchschnitt_Solltemp_1_Opak_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_1_Opak_vorh /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak
                End If

                ' Window means of the extension's class, divided by the window area only when
                ' there is some.
                If .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent > 0 Then
                    ' Window limit and actual means of the first class.
                    .U_Durchschnitt_Solltemp_1_Transparent_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_1_Transparent_vorh /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent
                End If

                ' Strip limit and actual means of the first class.
                If .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband > 0 Then
                    .U_Durchschnitt_Solltemp_1_Lichtband_zul /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_1_Lichtband_vorh /= .U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband
                End If


                ' Opaque means of the second class.
                If .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak > 0 Then
                    .U_Durchschnitt_Solltemp_2_Opak_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_2_Opak_vorh /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak
                End If

                ' Window means of the second class.
                If .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent > 0 Then
                    .U_Durchschnitt_Solltemp_2_Transparent_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_2_Transparent_vorh /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent
                End If

                ' Strip means of the second class.
                If .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband > 0 Then
                    .U_Durchschnitt_Solltemp_2_Lichtband_zul /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_2_Lichtband_vorh /= .U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband
                End If


                ' Opaque means of the third class.
                If .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak > 0 Then
                    .U_Durchschnitt_Solltemp_3_Opak_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                    .U_Durchschnitt_Solltemp_3_Opak_vorh /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak
                End If

                ' Window means of the third class.
                If .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent > 0 Then
                    .U_Durchschnitt_Solltemp_3_Transparent_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                    .U_Durchschnitt_Solltemp_3_Transparent_vorh /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent
                End If

                ' Strip means of the third class. After this the mode 3 results are final.
                If .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband > 0 Then
                    .U_Durchschnitt_Solltemp_3_Lichtband_zul /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                    .U_Durchschnitt_Solltemp_3_Lichtband_vorh /= .U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband
                End If



            End With

        End If

        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 4 Then

        End If

    End Sub

End Module
