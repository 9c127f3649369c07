' Grades a non-residential building against efficiency-house levels 40 to 100 and writes the
' results into the shared object VB_Allgemein.Bewertung.KfW, which all three routines read and
' write through a With block. The primary-energy routine turns the percentage Q_p_Prozent into
' pass flags QP_EH_100 to QP_EH_40, and also derives absolute limits from Q_p_zul_Jahr. The zone
' routine turns the per-level zone percentages for opaque, transparent and Lichtband areas into
' status texts. The overall routine combines the QP flags with mean-U-value flags into one verdict
' text and the Anforderung_erfuellt flag, so the primary-energy routine has to run before it or it
' grades stale flags. All display strings pass through MySprache with keys from My.Settings.
Imports System.Math

Partial Module Modul_Berechnung_Nichtwohnbau_18599

    ''' <summary>
    ''' Builds the overall verdict in two stages. First it derives U_Durchschnitt_EH_40/55/70 from
    ''' the U-value results, in the mode chosen by U_Durchschnitt_Betrachtung. Then it combines them
    ''' with QP_EH_40/55/70 according to Anlass_der_Berechnung. Every path of the second stage
    ''' assigns both Gesamt_Bewertung_Text and Anforderung_erfuellt.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_BEG_ab_03_2023_Gesamtbewertung()

        With VB_Allgemein.Bewertung.KfW

            ' Mode 0 judges the three set-temperature groups separately. A level counts only if
            ' the opaque, transparent and Lichtband results are all True in groups 1, 2 and 3, so
            ' a single False among the nine results drops that level.
            If VB_Allgemein.Nichtwohnbau.U_Durchschnitt_Betrachtung = 0 Then
                If (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_40_Bewertung_Ergebnis And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_40_Bewertung_Ergebnis And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_40_Bewertung_Ergebnis And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_40_Bewertung_Ergebnis And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_40_Bewertung_Ergebnis And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_40_Bewertung_Ergebnis And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_Bewertung_Ergebnis And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_Bewertung_Ergebnis And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_Bewertung_Ergebnis) = True Then .U_Durchschnitt_EH_40 = True Else .U_Durchschnitt_EH_40 = False
                If (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_55_Bewertung_Ergebnis And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_55_Bewertung_Ergebnis And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_55_Bewertung_Ergebnis And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_55_Bewertung_Ergebnis And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_55_Bewertung_Ergebnis And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_55_Bewertung_Ergebnis And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_Bewertung_Ergebnis And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_Bewertung_Ergebnis And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_Bewertung_Ergebnis) = True Then .U_Durchschnitt_EH_55 = True Else .U_Durchschnitt_EH_55 = False
                If (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_70_Bewertung_Ergebnis And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_70_Bewertung_Ergebnis And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_70_Bewertung_Ergebnis And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_70_Bewertung_Ergebnis And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_70_Bewertung_Ergebnis And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_70_Bewertung_Ergebnis And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_Bewertung_Ergebnis And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_Bewertung_Ergebnis And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_Bewertung_Ergebnis) = True Then .U_Durchschnitt_EH_70 = True Else .U_Durchschnitt_EH_70 = False
            End If
            ' Mode 1 uses the zone shares instead, and a level counts only if all three
            ' percentages equal exactly 100, so 99.5 still fails. If U_Durchschnitt_Betrachtung is
            ' neither 0 nor 1, neither block runs and the U flags keep whatever values they
            ' already held.
            If VB_Allgemein.Nichtwohnbau.U_Durchschnitt_Betrachtung = 1 Then
                If (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_40_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_40_Transparent_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_40_Lichtband_Prozent = 100) Then .U_Durchschnitt_EH_40 = True Else .U_Durchschnitt_EH_40 = False
                If (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_55_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_55_Transparent_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_55_Lichtband_Prozent = 100) Then .U_Durchschnitt_EH_55 = True Else .U_Durchschnitt_EH_55 = False
                If (VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_70_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_70_Transparent_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_70_Lichtband_Prozent = 100) Then .U_Durchschnitt_EH_70 = True Else .U_Durchschnitt_EH_70 = False
            End If


            ' A value of 0 grades only level 40 and uses the new-build label; any other value goes
            ' through the refurbishment ladder below.
            If VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung = 0 Then
                ' The = binds tighter than And, so this reads QP_EH_40 And (U_Durchschnitt_EH_40 =
                ' True); both the primary energy and the mean U value must pass.
                If .QP_EH_40 And .U_Durchschnitt_EH_40 = True Then
                    ' Passing both values is not enough on its own. Without the NH class flag, the
                    ' text becomes the failure label with the missing-NH suffix, and
                    ' Anforderung_erfuellt is False.
                    If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True Then
                        .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_NH_Neubau)
                        .Anforderung_erfuellt = True
                    Else
                        .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt) + " - " + MySprache(My.Settings.Beschriftung_EH_NH_Klasse_fehlt)
                        .Anforderung_erfuellt = False
                    End If
                Else
                    .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                    .Anforderung_erfuellt = False
                End If
            Else
                ' The ladder is nested: level 55 is checked only after 70 passes, and level 40
                ' only after 55 passes. For example, QP and U passing for 40 and 70 but U failing
                ' for 55 yields the level 70 text, because the level 40 branch is never reached.
                If .QP_EH_70 And .U_Durchschnitt_EH_70 = True Then
                    If .QP_EH_55 And .U_Durchschnitt_EH_55 = True Then
                        If .QP_EH_40 And .U_Durchschnitt_EH_40 = True Then
                            ' The seven tests are mutually exclusive and together cover all eight
                            ' combinations of the EE, NH and WPB flags, so exactly one text is
                            ' assigned.
                            If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse = False Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_Sanierung)
                            End If
                            If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse = False Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_EE_Sanierung)
                            End If
                            If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse = False Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_NH_Sanierung)
                            End If
                            If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse = True Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_WPB_Sanierung)
                            End If
                            If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse = True Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_EE_WPB_Sanierung)
                            End If
                            If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse = True Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_NH_WPB_Sanierung)
                            End If
                            ' With both EE and NH set, the WPB flag is ignored and the plain
                            ' level-40 refurbishment text is used, the same text as when no flag
                            ' is set.
                            If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_Sanierung)
                            End If

                            ' Fulfilment is True whatever class flags are set; the flags only
                            ' change the text.
                            .Anforderung_erfuellt = True
                        Else
                            ' This is the same combination table as for level 40, using level-55
                            ' texts.
                            If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse = False Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_Sanierung)
                            End If
                            If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse = False Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_EE_Sanierung)
                            End If
                            If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse = False Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_NH_Sanierung)
                            End If
                            If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse = True Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_WPB_Sanierung)
                            End If
                            If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse = True Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_EE_WPB_Sanierung)
                            End If
                            If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse = True Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_NH_WPB_Sanierung)
                            End If
                            ' As at level 40, EE together with NH falls back to the plain level-55
                            ' text regardless of WPB.
                            If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_Sanierung)
                            End If

                            .Anforderung_erfuellt = True
                        End If
                    Else
                        ' At level 70 the WPB flag plays no part. The four tests cover every EE/NH
                        ' combination, and EE together with NH again gives the plain level-70
                        ' text.
                        If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False Then
                            .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_Sanierung)
                        End If
                        If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False Then
                            .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_EE_Sanierung)
                        End If
                        If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True Then
                            .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_NH_Sanierung)
                        End If
                        If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True Then
                            .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_Sanierung)
                        End If

                        .Anforderung_erfuellt = True
                    End If
                Else
                    ' Failing level 70 ends the ladder, so the result is the failure text even if
                    ' the level 55 or 40 flags are set.
                    .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                    .Anforderung_erfuellt = False
                End If
            End If



        End With
    End Sub

    ''' <summary>
    ''' Derives the primary-energy limits and pass flags. The limits are Q_p_zul_Jahr scaled by 1,
    ''' 0.85, 0.7, 0.55 and 0.4, so Q_p_zul_Jahr = 200 gives 200, 170, 140, 110 and 80. The flags do
    ''' not use these limits; they compare Q_p_Prozent against 100, 85, 70, 55 and 40, each bound
    ''' inclusive. For example, Q_p_Prozent = 55 sets QP_EH_100 through QP_EH_55 and clears
    ''' QP_EH_40. The overall routine reads QP_EH_70/55/40, so this routine has to run before it.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_BEG_ab_07_2022_PE()

        With VB_Allgemein.Bewertung.KfW
            .QP_EH_100_Grenze = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr
            .QP_EH_85_Grenze = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr * 0.85
            .QP_EH_70_Grenze = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr * 0.7
            .QP_EH_55_Grenze = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr * 0.55
            .QP_EH_40_Grenze = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr * 0.4
            ' Each flag is assigned on both branches, so a value left over from an earlier run is
            ' always overwritten.
            If .Q_p_Prozent <= 100 Then .QP_EH_100 = True Else .QP_EH_100 = False
            If .Q_p_Prozent <= 85 Then .QP_EH_85 = True Else .QP_EH_85 = False
            If .Q_p_Prozent <= 70 Then .QP_EH_70 = True Else .QP_EH_70 = False
            If .Q_p_Prozent <= 55 Then .QP_EH_55 = True Else .QP_EH_55 = False
            If .Q_p_Prozent <= 40 Then .QP_EH_40 = True Else .QP_EH_40 = False
        End With

    End Sub


    ''' <summary>
    ''' Sets a status text for each of the levels 40, 55, 70, 85 and 100 from the zone percentages,
    ''' using the same rule as mode 1 of the overall routine: all three shares must be exactly 100.
    ''' This routine writes only texts and leaves the U_Durchschnitt_EH flags untouched. Levels 85
    ''' and 100 appear nowhere in the overall verdict.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_BEG_ab_07_2022_Zonen()

        With VB_Allgemein.Bewertung.KfW
            ' For example, opaque 100, transparent 100 and Lichtband 80 give the not-fulfilled
            ' text for level 40, since one share below 100 is enough to fail.
            If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_40_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_40_Transparent_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_40_Lichtband_Prozent = 100 Then .U_Durchschnitt_Zonen_EH_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH40) Else .U_Durchschnitt_Zonen_EH_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH40)
            If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_55_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_55_Transparent_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_55_Lichtband_Prozent = 100 Then .U_Durchschnitt_Zonen_EH_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH55) Else .U_Durchschnitt_Zonen_EH_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH55)
            If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_70_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_70_Transparent_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_70_Lichtband_Prozent = 100 Then .U_Durchschnitt_Zonen_EH_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH70) Else .U_Durchschnitt_Zonen_EH_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH70)
            If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_85_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_85_Transparent_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_85_Lichtband_Prozent = 100 Then .U_Durchschnitt_Zonen_EH_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH85) Else .U_Durchschnitt_Zonen_EH_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH85)
            If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_100_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_100_Transparent_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_100_Lichtband_Prozent = 100 Then .U_Durchschnitt_Zonen_EH_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH100) Else .U_Durchschnitt_Zonen_EH_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH100)
        End With

    End Sub

End Module
