Partial Module Modul_Berechnung_Nichtwohnbau_18599

#Region "Bewertung BEG"
    ''' <summary>
    ''' Derives the four U_Durchschnitt_EH flags from the envelope results, then combines them with
    ''' the QP_EH flags into Gesamt_Bewertung_Text and Anforderung_erfuellt. The QP_EH flags must
    ''' already be set before this runs. Levels are checked from least to most strict, so a stricter
    ''' level is only reported when every less strict level checked for that case also passes.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_BEG_ab_07_2021_Gesamtbewertung()


        ' Every dotted member in this block, read or written, belongs to
        ' VB_Allgemein.Bewertung.KfW. The conditions spell that path out in full but address the
        ' same object, so the flag writes below are exactly what the cascade further down reads.
        With VB_Allgemein.Bewertung.KfW
            ' Mode 0 judges each of the three set-temperature groups separately. A level holds
            ' only if the opaque, transparent and Lichtband parts pass in all three groups, nine
            ' results in all. For any value other than 0 or 1 none of these blocks runs, and the
            ' four U_Durchschnitt_EH flags keep whatever values they held before the call.
            If VB_Allgemein.Nichtwohnbau.U_Durchschnitt_Betrachtung = 0 Then
                ' VB's And does not short-circuit, so all nine results are read before the outcome
                ' is decided, and the level holds only when each one is True. If only
                ' Solltemp_3_Lichtband fails, U_Durchschnitt_EH_40 is still cleared although the
                ' other eight pass.
                If (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_40_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_40_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_40_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_40_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_40_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_40_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_Bewertung_Ergebnis = True) Then
                    ' Either branch writes the flag, so in mode 0 the value left by an earlier
                    ' call is always replaced.
                    .U_Durchschnitt_EH_40 = True
                Else
                    .U_Durchschnitt_EH_40 = False
                End If
            End If

            ' Each level is tested on its own, with no link to the level 40 result above. A
            ' building can therefore pass 40 here and fail 55, and the cascade below decides which
            ' level is reported.
            If VB_Allgemein.Nichtwohnbau.U_Durchschnitt_Betrachtung = 0 Then
                ' Same nine-part test as for level 40, now against the level 55 results of each
                ' set-temperature group and part type.
                If (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_55_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_55_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_55_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_55_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_55_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_55_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_Bewertung_Ergebnis = True) Then
                    .U_Durchschnitt_EH_55 = True
                Else
                    ' One failing part among the nine clears the level 55 flag. In the new build
                    ' branch that alone leads to the not met text.
                    .U_Durchschnitt_EH_55 = False

                End If
            End If


            ' The level 70 flag matters only for the renovation cascade, where it sits between
            ' level 100 and level 55.
            If VB_Allgemein.Nichtwohnbau.U_Durchschnitt_Betrachtung = 0 Then
                ' All nine level 70 results must be True. There is no partial credit for, say, two
                ' of three groups.
                If (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_70_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_70_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_70_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_70_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_70_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_70_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_Bewertung_Ergebnis = True) Then
                    .U_Durchschnitt_EH_70 = True
                Else
                    ' A cleared level 70 flag caps a renovation at the EH 100 texts, provided
                    ' level 100 passed.
                    .U_Durchschnitt_EH_70 = False

                End If
            End If


            ' Level 100 is the entry gate of the renovation cascade, so this flag decides whether
            ' a renovation can be met at all.
            If VB_Allgemein.Nichtwohnbau.U_Durchschnitt_Betrachtung = 0 Then
                If (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_100_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_100_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_100_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_100_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_100_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_100_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_100_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_100_Bewertung_Ergebnis = True And
       VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_100_Bewertung_Ergebnis = True) Then
                    .U_Durchschnitt_EH_100 = True
                Else
                    ' When this ends up False, a renovation gets the not met text whatever the
                    ' three stricter flags say.
                    .U_Durchschnitt_EH_100 = False

                End If
            End If


            ' Mode 1 works on zone shares instead, and each of the three part types must reach
            ' exactly 100 percent. The test is an equality, so a share of 99.9 fails the level
            ' just as 50 would.
            If VB_Allgemein.Nichtwohnbau.U_Durchschnitt_Betrachtung = 1 Then
                ' Three shares per level are compared, and the mode 0 per-group results are not
                ' read in this branch. The two modes exclude each other because they test
                ' different values of the same setting.
                If (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_40_Opake_Prozent = 100) And
     (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_40_Transparent_Prozent = 100) And
     (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_40_Lichtband_Prozent = 100) Then
                    ' Set only when all three shares are exactly 100. For example 100, 100 and 80
                    ' clears the flag.
                    .U_Durchschnitt_EH_40 = True
                Else
                    .U_Durchschnitt_EH_40 = False
                End If
                ' Levels stay independent as in mode 0, so the level 55 flag may be True while the
                ' level 40 flag is False, which gives the EH 55 texts for a new build.
                If (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_55_Opake_Prozent = 100) And
     (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_55_Transparent_Prozent = 100) And
     (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_55_Lichtband_Prozent = 100) Then
                    .U_Durchschnitt_EH_55 = True
                Else
                    .U_Durchschnitt_EH_55 = False
                End If
                ' Same three-share test for level 70, read only by the renovation cascade.
                If (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_70_Opake_Prozent = 100) And
     (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_70_Transparent_Prozent = 100) And
     (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_70_Lichtband_Prozent = 100) Then
                    .U_Durchschnitt_EH_70 = True
                Else
                    .U_Durchschnitt_EH_70 = False
                End If
                ' Same test for level 100, the renovation entry gate.
                If (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_100_Opake_Prozent = 100) And
     (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_100_Transparent_Prozent = 100) And
     (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_100_Lichtband_Prozent = 100) Then
                    .U_Durchschnitt_EH_100 = True
                Else
                    ' Like the other three flags, written in both branches, so mode 1 never leaves
                    ' a stale level flag behind.
                    .U_Durchschnitt_EH_100 = False
                End If
            End If


            ' Anlass_der_Berechnung 0 is treated as a new build, and only levels 55 and 40 are
            ' considered. Every other value takes the renovation branch below, which starts at
            ' level 100.
            If VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung = 0 Then


                ' Level 40 is only examined inside this condition. A new build that meets level 40
                ' but misses level 55, in either primary energy or envelope, therefore still ends
                ' up as not met.
                If .QP_EH_55 = True And .U_Durchschnitt_EH_55 = True Then

                    ' Reached only with both level 55 flags True, and both level 40 flags must
                    ' hold as well to report level 40. Example: QP_EH_40 True but
                    ' U_Durchschnitt_EH_40 False falls through to the EH 55 texts.
                    If .QP_EH_40 = True And .U_Durchschnitt_EH_40 = True Then


                        ' The four EE/NH blocks test different combinations of the two flags, so
                        ' at most one of them sets the text. Anforderung_erfuellt is set after the
                        ' four blocks and does not depend on which one matched.
                        If (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False) And
                  (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False) Then
                            ' Neither EE nor NH class is selected, so the plain EH 40 new build
                            ' label from the settings is passed through MySprache and the result
                            ' stored.
                            .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_Neubau)
                        End If
                        If (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True) And
                            (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False) Then
                            ' EE class only picks the EE variant of the EH 40 new build label.
                            .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_EE_Neubau)
                        End If
                        If (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False) And
                  (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True) Then
                            ' NH class only picks the NH variant.
                            .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_NH_Neubau)
                        End If
                        If (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True) And
                  (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True) Then
                            ' Both classes selected pick the combined EE and NH label.
                            .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_EE_NH_Neubau)
                        End If
                        ' If none of the four blocks matched, Gesamt_Bewertung_Text keeps the
                        ' value it had before the call, while this flag is still set to True.
                        .Anforderung_erfuellt = True


                    Else


                        ' Reached when level 55 holds and level 40 fails in primary energy,
                        ' envelope or both. The same four EE/NH combinations now pick among the EH
                        ' 55 new build labels. Example: EE True and NH False stores the text from
                        ' Beschriftung_EH_55_EE_Neubau.
                        If (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False) And
                  (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False) Then
                            .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_Neubau)
                        End If
                        If (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True) And
                            (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False) Then
                            .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_EE_Neubau)
                        End If
                        If (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False) And
                  (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True) Then
                            .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_NH_Neubau)
                        End If
                        If (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True) And
                  (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True) Then
                            .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_EE_NH_Neubau)
                        End If
                        ' Meeting level 55 alone counts as met for a new build.
                        .Anforderung_erfuellt = True

                    End If

                Else
                    ' Reached whenever level 55 fails. The level 70 and 100 flags and texts are
                    ' never used for a new build.
                    .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                    ' Every path through both cascades writes Anforderung_erfuellt, so it never
                    ' keeps a value from an earlier call. Only the EE/NH blocks can leave the text
                    ' unwritten.
                    .Anforderung_erfuellt = False
                End If

            Else

                ' The renovation cascade runs 100, then 70, then 55, then 40, and the deepest
                ' level whose primary energy and envelope flags both hold is reported. For
                ' example, passing 100 and 70 but failing 55 yields the EH 70 texts. Failing level
                ' 100 gives not met even if a stricter level passes.
                If .QP_EH_100 = True And .U_Durchschnitt_EH_100 = True Then
                    ' Level 100 passed. Level 70 is checked next, and its failure stops the
                    ' descent at EH 100.
                    If .QP_EH_70 = True And .U_Durchschnitt_EH_70 = True Then
                        ' Levels 100 and 70 passed, and level 55 is checked next.
                        If .QP_EH_55 = True And .U_Durchschnitt_EH_55 = True Then

                            ' Levels 100, 70 and 55 passed, and only level 40 remains.
                            If .QP_EH_40 = True And .U_Durchschnitt_EH_40 = True Then


                                ' All four levels held, so the EE/NH combination picks among the
                                ' EH 40 renovation labels, chosen the same way as for a new build.
                                If (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False) And
                      (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False) Then
                                    .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_Sanierung)
                                End If
                                If (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True) And
                                (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False) Then
                                    .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_EE_Sanierung)
                                End If
                                If (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False) And
                      (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True) Then
                                    .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_NH_Sanierung)
                                End If
                                If (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True) And
                      (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True) Then
                                    .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_EE_NH_Sanierung)
                                End If
                                ' Level 40 reached through the full renovation descent counts as
                                ' met.
                                .Anforderung_erfuellt = True


                            Else


                                ' Level 40 failed after 100, 70 and 55 passed, so the EH 55
                                ' renovation labels apply.
                                If (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False) And
                          (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False) Then
                                    .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_Sanierung)
                                End If
                                If (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True) And
                        (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False) Then
                                    .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_EE_Sanierung)
                                End If
                                If (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False) And
                          (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True) Then
                                    .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_NH_Sanierung)
                                End If
                                If (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True) And
                          (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True) Then
                                    .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_EE_NH_Sanierung)
                                End If
                                ' Met at level 55 regardless of which EE/NH label was stored.
                                .Anforderung_erfuellt = True

                            End If
                        Else


                            ' Level 55 failed after 100 and 70 passed. The result is EH 70 even
                            ' when both level 40 flags are True, because the level 40 test sits
                            ' inside the level 55 branch.
                            If (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False) And
            (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False) Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_Sanierung)
                            End If
                            If (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True) And
                            (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False) Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_EE_Sanierung)
                            End If
                            If (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False) And
                            (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True) Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_NH_Sanierung)
                            End If
                            If (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True) And
                            (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True) Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_EE_NH_Sanierung)
                            End If
                            ' Stopping at level 70 still counts as met.
                            .Anforderung_erfuellt = True

                        End If
                    Else


                        ' Level 70 failed after 100 passed, which gives the least strict
                        ' renovation labels. The 55 and 40 flags are not read on this path.
                        If (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False) And
          (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False) Then
                            .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_100_Sanierung)
                        End If
                        If (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True) And
                          (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False) Then
                            .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_100_EE_Sanierung)
                        End If
                        If (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False) And
        (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True) Then
                            .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_100_NH_Sanierung)
                        End If
                        If (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True) And
        (VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True) Then
                            .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_100_EE_NH_Sanierung)
                        End If
                        ' Level 100 alone is enough for a renovation to count as met.
                        .Anforderung_erfuellt = True

                    End If
                Else
                    ' Level 100 failed in primary energy, envelope or both, and the same not met
                    ' label as for a new build is stored.
                    .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                    .Anforderung_erfuellt = False
                End If
            End If

        End With

    End Sub
    ''' <summary>
    ''' Sets the primary energy limits as fixed fractions of Q_p_zul_Jahr. For example, 200 gives
    ''' 200, 140 and 110 for levels 100, 70 and 55. The pass flags below compare Q_p_Prozent against
    ''' the same percentages and do not read these limits.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_BEG_bis_07_2021_PE()
        ' Only members of the KfW object are touched. Q_p_zul_Jahr and Q_p_Prozent are read and
        ' must already hold the current results, since nothing else is derived here.
        With VB_Allgemein.Bewertung.KfW
            ' Level 100 uses the allowed yearly value unchanged, that is a factor of one.
            .QP_EH_100_Grenze = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr
            ' No rounding is applied, so a Q_p_zul_Jahr of 123 gives a level 70 limit of 86.1.
            .QP_EH_70_Grenze = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr * (0.7)
            ' 123 times 0.55 gives 67.65. No level 40 limit is computed in this routine.
            .QP_EH_55_Grenze = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr * (0.55)

            ' Bounds are inclusive, so a Q_p_Prozent of exactly 70 passes level 70. A value of 60
            ' sets levels 100 and 70 and clears 55. Only levels 100, 70 and 55 are written here,
            ' and QP_EH_40 keeps whatever value it had.
            If .Q_p_Prozent <= 100 Then
                ' A Q_p_Prozent of 100.5 fails all three levels, as each flag is a separate
                ' comparison against 100, 70 or 55.
                .QP_EH_100 = True
            Else
                .QP_EH_100 = False
            End If
            ' Since 70 is below 100, any value that sets this flag also sets QP_EH_100, so the
            ' flags nest from strict to lenient.
            If .Q_p_Prozent <= 70 Then
                .QP_EH_70 = True
            Else
                .QP_EH_70 = False
            End If
            ' Example: 55 sets all three flags, while 55.1 clears only this one.
            If .Q_p_Prozent <= 55 Then
                .QP_EH_55 = True
            Else
                .QP_EH_55 = False
            End If
        End With

    End Sub
    Public Sub Berechnen_NWB_18599_Bewertung_BEG_bis_07_2021_Zonen()

    End Sub
    ''' <summary>
    ''' Under this rule set only the opaque and transparent results of the three set-temperature
    ''' groups count. Lichtband results, U_Durchschnitt_Betrachtung and the four U_Durchschnitt_EH
    ''' flags are not consulted.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_BEG_bis_07_2021_Gesamtbewertung()

        ' KfW
        With VB_Allgemein.Bewertung.KfW
            ' For a new build, level 70 is the entry condition and level 55 is only examined once
            ' 70 passes. Failing 70 gives not met even if 55 would pass.
            If VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung = 0 Then
                ' The primary energy flag written by
                ' Berechnen_NWB_18599_Bewertung_BEG_bis_07_2021_PE is combined with six envelope
                ' results, three set-temperature groups times opaque and transparent. That routine
                ' has to run first, or a stale QP flag is used.
                If (.QP_EH_70 = True) And
               (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_70_Bewertung_Ergebnis = True) And
    (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_70_Bewertung_Ergebnis = True) And
    (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_70_Bewertung_Ergebnis = True) And
    (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_70_Bewertung_Ergebnis = True) And
    (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_70_Bewertung_Ergebnis = True) And
    (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_70_Bewertung_Ergebnis = True) Then
                    ' Reached only with level 70 met. The same six-part test is repeated with
                    ' QP_EH_55 and the level 55 results.
                    If (.QP_EH_55 = True) And
               (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_55_Bewertung_Ergebnis = True) And
    (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_55_Bewertung_Ergebnis = True) And
    (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_55_Bewertung_Ergebnis = True) And
    (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_55_Bewertung_Ergebnis = True) And
    (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_55_Bewertung_Ergebnis = True) And
    (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_55_Bewertung_Ergebnis = True) Then
                        ' This rule set has no EE/NH distinction, so a single label per outcome is
                        ' stored.
                        .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW55_erfuellt)
                        .Anforderung_erfuellt = True
                    Else
                        ' Level 70 met but level 55 missed, in primary energy or in any of the six
                        ' envelope results.
                        .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW70_erfuellt)
                        .Anforderung_erfuellt = True
                    End If
                Else
                    ' Any one of the seven conditions failing leads here. After the PE routine, a
                    ' Q_p_Prozent of 72 clears QP_EH_70 and gives not met even if all envelope
                    ' results are True.
                    .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW_nicht_erfuellt)
                    .Anforderung_erfuellt = False
                End If
            Else
                ' This renovation path is used for every Anlass_der_Berechnung other than 0. Level
                ' 100 is the entry condition, and 70 is the highest level reported, so level 55 is
                ' never checked here.
                If (.QP_EH_100 = True) And
               (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_100_Bewertung_Ergebnis = True) And
    (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_100_Bewertung_Ergebnis = True) And
    (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_100_Bewertung_Ergebnis = True) And
    (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_100_Bewertung_Ergebnis = True) And
    (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_100_Bewertung_Ergebnis = True) And
    (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_100_Bewertung_Ergebnis = True) Then
                    ' Level 100 passed, so the level 70 flag and results decide between the two
                    ' renovation labels.
                    If (.QP_EH_70 = True) And
               (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_70_Bewertung_Ergebnis = True) And
    (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_70_Bewertung_Ergebnis = True) And
    (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_70_Bewertung_Ergebnis = True) And
    (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_70_Bewertung_Ergebnis = True) And
    (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_70_Bewertung_Ergebnis = True) And
    (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_70_Bewertung_Ergebnis = True) Then
                        ' Best renovation outcome this rule set can report.
                        .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW70_Sanieren_erfuellt)
                        .Anforderung_erfuellt = True
                    Else
                        ' Level 100 met and level 70 missed still counts as met.
                        .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW100_Sanieren_erfuellt)
                        .Anforderung_erfuellt = True
                    End If
                Else
                    ' Level 100 missed, so the same not met label as on the new build path is
                    ' stored.
                    .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW_nicht_erfuellt)
                    .Anforderung_erfuellt = False
                End If
            End If
        End With
    End Sub

#End Region

End Module
