' Rates a non-residential building against the BEG EH levels 40, 55, 70, 85 and 100, and writes
' the outcome as flags and localised texts onto the shared VB_Allgemein.Bewertung.KfW record. The
' PE routine derives the primary-energy limits from Q_p_zul_Jahr and sets the QP_EH_* flags from
' Q_p_Prozent. The zone routine turns the per-zone U-value percentages into one text per level.
' The overall routine reads the QP_EH_* flags, so the PE routine has to run first in the same
' pass, or it works on values left from an earlier calculation. It then combines those flags with
' its own U_Durchschnitt_EH_* flags and the subsidy-class switches into Gesamt_Bewertung_Text and
' Anforderung_erfuellt.
Imports DLL_Structure
Imports System.Math

Partial Module Modul_Berechnung_Nichtwohnbau_18599

#Region "Bewertung BEG"


    ''' <summary>
    ''' Builds the overall verdict in two stages. First it sets U_Durchschnitt_EH_40/55/70 according
    ''' to the U-value mode. Then it picks one label and the pass flag from QP_EH_* (set by the PE
    ''' routine), the U flags and the Foerderbedingungen_* class switches. Only levels 40, 55 and 70
    ''' take part here; 85 and 100 are evaluated by the other routines but never reach the overall
    ''' verdict.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_BEG_ab_12_2025_Gesamtbewertung()
        With VB_Allgemein.Bewertung.KfW

            ' Mode 0 works per set-temperature band. A level counts as met only when all nine
            ' stored results are True: bands 1 to 3, each for opaque, transparent and Lichtband
            ' parts. A single False among the nine fails that level.
            If VB_Allgemein.Nichtwohnbau.U_Durchschnitt_Betrachtung = 0 Then
                If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_40_Bewertung_Ergebnis And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_40_Bewertung_Ergebnis And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_40_Bewertung_Ergebnis And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_40_Bewertung_Ergebnis And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_40_Bewertung_Ergebnis And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_40_Bewertung_Ergebnis And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_Bewertung_Ergebnis And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_Bewertung_Ergebnis And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_Bewertung_Ergebnis Then
                    .U_Durchschnitt_EH_40 = True
                Else
                    .U_Durchschnitt_EH_40 = False
                End If

                If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_55_Bewertung_Ergebnis And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_55_Bewertung_Ergebnis And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_55_Bewertung_Ergebnis And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_55_Bewertung_Ergebnis And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_55_Bewertung_Ergebnis And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_55_Bewertung_Ergebnis And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_Bewertung_Ergebnis And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_Bewertung_Ergebnis And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_Bewertung_Ergebnis Then
                    .U_Durchschnitt_EH_55 = True
                Else
                    .U_Durchschnitt_EH_55 = False
                End If

                If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_70_Bewertung_Ergebnis And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_70_Bewertung_Ergebnis And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_70_Bewertung_Ergebnis And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_70_Bewertung_Ergebnis And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_70_Bewertung_Ergebnis And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_70_Bewertung_Ergebnis And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_Bewertung_Ergebnis And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_Bewertung_Ergebnis And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_Bewertung_Ergebnis Then
                    .U_Durchschnitt_EH_70 = True
                Else
                    .U_Durchschnitt_EH_70 = False
                End If
            End If

            ' Mode 1 works on zone percentages instead. A level is met only when the opaque,
            ' transparent and Lichtband shares are each exactly 100, so a share of 99.9 fails. If
            ' U_Durchschnitt_Betrachtung is neither 0 nor 1, neither block runs and the
            ' U_Durchschnitt_EH_* flags keep whatever values they already held.
            If VB_Allgemein.Nichtwohnbau.U_Durchschnitt_Betrachtung = 1 Then
                If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_40_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_40_Transparent_Prozent = 100 And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_40_Lichtband_Prozent = 100 Then
                    .U_Durchschnitt_EH_40 = True
                Else
                    .U_Durchschnitt_EH_40 = False
                End If


                If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_55_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_55_Transparent_Prozent = 100 And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_55_Lichtband_Prozent = 100 Then
                    .U_Durchschnitt_EH_55 = True
                Else
                    .U_Durchschnitt_EH_55 = False
                End If


                If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_70_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_70_Transparent_Prozent = 100 And
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_70_Lichtband_Prozent = 100 Then
                    .U_Durchschnitt_EH_70 = True
                Else
                    .U_Durchschnitt_EH_70 = False
                End If
            End If
            ' Anlass_der_Berechnung 0 takes the new-build rules, and every other value takes the
            ' renovation rules. For a new build the entry level is EH 55, and EH 70 is not looked
            ' at. A level only counts when both its primary-energy flag and its U-value flag are
            ' True.
            If VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung = 0 Then
                'Anforderungen für Neubauten

                If .QP_EH_55 And .U_Durchschnitt_EH_55 Then
                    ' For a new build, reaching EH 40 only passes together with the KFN class.
                    ' Example: QP_EH_40 and U_Durchschnitt_EH_40 both True but
                    ' Foerderbedingungen_KFN_Klasse False gives the "not fulfilled" text and
                    ' Anforderung_erfuellt False, even though EH 55 was also met.
                    If .QP_EH_40 And .U_Durchschnitt_EH_40 Then
                        If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_KFN_Klasse Then
                            .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_KFN_Neubau)
                            .Anforderung_erfuellt = True
                        Else
                            .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                            .Anforderung_erfuellt = False
                        End If
                    Else
                        ' This branch is reached with EH 55 met and EH 40 missed. If both KNN and
                        ' KFN are set, the second If overwrites the first, so the KFN text is the
                        ' one that remains. Without either class the plain EH 55 new-build label
                        ' is used, and the check still counts as passed.
                        If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_KNN_Klasse Or VB_Allgemein.Nichtwohnbau.Foerderbedingungen_KFN_Klasse Then
                            If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_KNN_Klasse Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_KNN_Neubau)
                                .Anforderung_erfuellt = True
                            End If
                            If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_KFN_Klasse Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_KFN_Neubau)
                                .Anforderung_erfuellt = True
                            End If
                        Else
                            .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_Neubau)
                            .Anforderung_erfuellt = True
                        End If

                    End If
                Else
                    ' Reached when either the primary-energy flag or the U-value flag for EH 55 is
                    ' False.
                    .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                    .Anforderung_erfuellt = False
                End If
            Else
                'Anforderungen für Sanierungen
                If .QP_EH_70 And .U_Durchschnitt_EH_70 Then
                    ' The renovation checks nest from EH 70 down to EH 55 and then EH 40, so the
                    ' deepest level met on both criteria decides the label. Example: QP_EH_70,
                    ' U_Durchschnitt_EH_70 and QP_EH_55 all True but U_Durchschnitt_EH_55 False
                    ' ends in the EH 70 branch.
                    If .QP_EH_55 And .U_Durchschnitt_EH_55 Then
                        If .QP_EH_40 And .U_Durchschnitt_EH_40 Then
                            ' The EE, NH and WPB switches are tested by separate Ifs rather than
                            ' ElseIf, and all eight combinations are covered, so exactly one label
                            ' is always left. EE plus NH matches none of the first six tests,
                            ' whatever WPB is. The closing EE-and-NH test then assigns the plain
                            ' EH 40 label for both of those cases.
                            If Not VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse And Not VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse And Not VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_Sanierung)
                            End If
                            If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse And Not VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse And Not VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_EE_Sanierung)
                            End If
                            If Not VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse And Not VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_NH_Sanierung)
                            End If
                            If Not VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse And Not VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_WPB_Sanierung)
                            End If

                            If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse And Not VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_EE_WPB_Sanierung)
                            End If

                            If Not VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_NH_WPB_Sanierung)
                            End If


                            If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_Sanierung)
                            End If
                            ' Set for every class combination, because the EH 40 renovation level
                            ' itself is the condition. The switches only change which label is
                            ' shown.
                            .Anforderung_erfuellt = True

                        Else
                            ' Same eight-way selection as the EH 40 block, but with the EH 55
                            ' labels. EE together with NH again falls back to the plain EH 55
                            ' label through the last test.
                            If Not VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse And Not VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse And Not VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_Sanierung)
                            End If
                            If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse And Not VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse And Not VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_EE_Sanierung)
                            End If
                            If Not VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse And Not VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_NH_Sanierung)
                            End If
                            If Not VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse And Not VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_WPB_Sanierung)
                            End If

                            If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse And Not VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_EE_WPB_Sanierung)
                            End If
                            If Not VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_NH_WPB_Sanierung)
                            End If

                            ' Covers EE with NH, with or without WPB, since none of the five tests
                            ' above matches those combinations.
                            If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_Sanierung)
                            End If

                            .Anforderung_erfuellt = True
                        End If
                    Else

                        ' The EH 70 renovation label depends only on EE and NH, and WPB is ignored
                        ' at this level. The four tests cover all four combinations, and EE with
                        ' NH again yields the plain EH 70 label.
                        If Not VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse And Not VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse Then
                            .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_Sanierung)
                        End If
                        If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse And Not VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse Then
                            .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_EE_Sanierung)
                        End If
                        If Not VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse Then
                            .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_NH_Sanierung)
                        End If
                        If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse Then
                            .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_Sanierung)
                        End If

                        ' Passes as soon as EH 70 is met on both criteria, regardless of the class
                        ' switches.
                        .Anforderung_erfuellt = True
                    End If
                Else
                    ' Reached when either the primary-energy flag or the U-value flag for EH 70 is
                    ' False; nothing lower than EH 70 passes a renovation.
                    .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                    .Anforderung_erfuellt = False
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Fills the primary-energy part of the rating: a limit value per level and a pass flag per
    ''' level. Gesamtbewertung reads these QP_EH_* flags, so this has to run before it.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_BEG_ab_10_2024_PE()
        With VB_Allgemein.Bewertung.KfW

            ' Each limit is the allowed annual value scaled by the level number as a percentage.
            ' Example: Q_p_zul_Jahr 200 gives limits of 200, 170, 140, 110 and 80 for EH 100, 85,
            ' 70, 55 and 40. The limits are only stored here and are not used in the comparisons
            ' below.
            .QP_EH_100_Grenze = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr
            .QP_EH_85_Grenze = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr * 0.85
            .QP_EH_70_Grenze = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr * 0.7
            .QP_EH_55_Grenze = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr * 0.55
            .QP_EH_40_Grenze = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr * 0.4

            ' The flags come from Q_p_Prozent, not from the limits above, and each threshold is
            ' inclusive. Example: Q_p_Prozent 55 sets EH 100, 85, 70 and 55 to True and EH 40 to
            ' False. Because the thresholds only get stricter, a True at a lower level always
            ' implies True at every higher one.
            If .Q_p_Prozent <= 100 Then
                .QP_EH_100 = True
            Else
                .QP_EH_100 = False
            End If

            If .Q_p_Prozent <= 85 Then
                .QP_EH_85 = True
            Else
                .QP_EH_85 = False
            End If

            If .Q_p_Prozent <= 70 Then
                .QP_EH_70 = True
            Else
                .QP_EH_70 = False
            End If

            If .Q_p_Prozent <= 55 Then
                .QP_EH_55 = True
            Else
                .QP_EH_55 = False
            End If

            If .Q_p_Prozent <= 40 Then
                .QP_EH_40 = True
            Else
                .QP_EH_40 = False
            End If

        End With
    End Sub

    ''' <summary>
    ''' Produces one fulfilled or not-fulfilled text per level from 40 to 100, using the same
    ''' exact-100 test on the three zone shares as mode 1 of the overall routine. It sets no Boolean
    ''' flags, and it runs regardless of U_Durchschnitt_Betrachtung.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_BEG_ab_10_2024_Zonen()
        With VB_Allgemein.Bewertung.KfW

            If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_40_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_40_Transparent_Prozent = 100 And
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_40_Lichtband_Prozent = 100 Then
                .U_Durchschnitt_Zonen_EH_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH40)                    'erfüllt
            Else
                .U_Durchschnitt_Zonen_EH_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH40)          'nicht erfüllt
            End If

            If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_55_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_55_Transparent_Prozent = 100 And
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_55_Lichtband_Prozent = 100 Then
                .U_Durchschnitt_Zonen_EH_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH55)                    'erfüllt
            Else
                .U_Durchschnitt_Zonen_EH_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH55)          'nicht erfüllt
            End If


            If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_70_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_70_Transparent_Prozent = 100 And
                   VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_70_Lichtband_Prozent = 100 Then
                .U_Durchschnitt_Zonen_EH_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH70)                    'erfüllt
            Else
                .U_Durchschnitt_Zonen_EH_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH70)          'nicht erfüllt
            End If

            ' EH 85 and EH 100 are rated only here for the display texts; the overall verdict
            ' never reads them.
            If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_85_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_85_Transparent_Prozent = 100 And
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_85_Lichtband_Prozent = 100 Then
                .U_Durchschnitt_Zonen_EH_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH85)                    'erfüllt
            Else
                .U_Durchschnitt_Zonen_EH_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH85)          'nicht erfüllt
            End If

            ' Same test for EH 100. Because each level compares its own three stored shares, the
            ' texts for different levels are independent, and a lower level is not forced to
            ' follow a higher one.
            If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_100_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_100_Transparent_Prozent = 100 And
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_100_Lichtband_Prozent = 100 Then
                .U_Durchschnitt_Zonen_EH_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH100)                    'erfüllt
            Else
                .U_Durchschnitt_Zonen_EH_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH100)           'nicht erfüllt
            End If
        End With

    End Sub

#End Region


End Module
