' Rates a non-residential building against efficiency-house levels by combining a primary-energy
' check with envelope U-value checks. Every routine reads and writes VB_Allgemein.Bewertung.KfW
' through a With block. The primary-energy routine turns the percentage Q_p_Prozent into pass
' flags for levels 100 to 40 and stores the matching limit values. The zone routine turns
' per-category zone percentages into display texts for the same five levels. The overall rating
' reads the QP flags, derives the U-average flags for levels 40, 55 and 70 itself, and then picks
' one result text and the Anforderung_erfuellt flag, so its result is current only after the
' primary-energy routine has run.
Imports DLL_Structure.Class_Structure

Partial Module Modul_Berechnung_Nichtwohnbau_18599

#Region "Gesamtbewertung"
    ''' <summary>
    ''' Sets U_Durchschnitt_EH_40/55/70 by one of two envelope methods, chosen by
    ''' U_Durchschnitt_Betrachtung, then pairs each with the matching QP flag to choose
    ''' Gesamt_Bewertung_Text and Anforderung_erfuellt. A level counts only when both its
    ''' primary-energy flag and its U-average flag are True. The levels are tested from the weakest
    ''' required one upward in nested Ifs, so the highest level met decides the text. Values of
    ''' U_Durchschnitt_Betrachtung other than 0 and 1 leave the three U-average flags at whatever
    ''' they held before.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_BEG_ab_10_2024_Gesamtbewertung()

        With VB_Allgemein.Bewertung.KfW

            ' Method 0: a level passes only when all nine per-range results are True, i.e. three
            ' target-temperature ranges times the opaque, transparent and light-band categories; a
            ' single False among the nine fails that level.
            If VB_Allgemein.Nichtwohnbau.U_Durchschnitt_Betrachtung = 0 Then
                If (.U_Durchschnitt_Solltemp_1_Opak_BEG_40_Bewertung_Ergebnis = True And .U_Durchschnitt_Solltemp_2_Opak_BEG_40_Bewertung_Ergebnis = True And .U_Durchschnitt_Solltemp_3_Opak_BEG_40_Bewertung_Ergebnis = True And .U_Durchschnitt_Solltemp_1_Transparent_BEG_40_Bewertung_Ergebnis = True And .U_Durchschnitt_Solltemp_2_Transparent_BEG_40_Bewertung_Ergebnis = True And .U_Durchschnitt_Solltemp_3_Transparent_BEG_40_Bewertung_Ergebnis = True And .U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_Bewertung_Ergebnis = True And .U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_Bewertung_Ergebnis = True And .U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_Bewertung_Ergebnis = True) Then
                    .U_Durchschnitt_EH_40 = True
                Else
                    .U_Durchschnitt_EH_40 = False
                End If
                If (.U_Durchschnitt_Solltemp_1_Opak_BEG_55_Bewertung_Ergebnis = True And .U_Durchschnitt_Solltemp_2_Opak_BEG_55_Bewertung_Ergebnis = True And .U_Durchschnitt_Solltemp_3_Opak_BEG_55_Bewertung_Ergebnis = True And .U_Durchschnitt_Solltemp_1_Transparent_BEG_55_Bewertung_Ergebnis = True And .U_Durchschnitt_Solltemp_2_Transparent_BEG_55_Bewertung_Ergebnis = True And .U_Durchschnitt_Solltemp_3_Transparent_BEG_55_Bewertung_Ergebnis = True And .U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_Bewertung_Ergebnis = True And .U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_Bewertung_Ergebnis = True And .U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_Bewertung_Ergebnis = True) Then
                    .U_Durchschnitt_EH_55 = True
                Else
                    .U_Durchschnitt_EH_55 = False
                End If
                If (.U_Durchschnitt_Solltemp_1_Opak_BEG_70_Bewertung_Ergebnis = True And .U_Durchschnitt_Solltemp_2_Opak_BEG_70_Bewertung_Ergebnis = True And .U_Durchschnitt_Solltemp_3_Opak_BEG_70_Bewertung_Ergebnis = True And .U_Durchschnitt_Solltemp_1_Transparent_BEG_70_Bewertung_Ergebnis = True And .U_Durchschnitt_Solltemp_2_Transparent_BEG_70_Bewertung_Ergebnis = True And .U_Durchschnitt_Solltemp_3_Transparent_BEG_70_Bewertung_Ergebnis = True And .U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_Bewertung_Ergebnis = True And .U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_Bewertung_Ergebnis = True And .U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_Bewertung_Ergebnis = True) Then
                    .U_Durchschnitt_EH_70 = True
                Else
                    .U_Durchschnitt_EH_70 = False
                End If
            End If

            ' Ist der maximal zulässige Transmissionswärmeverlust für die geometrisch komplex zusammengesetzte Gebäudehülle eingehalten?
            If VB_Allgemein.Nichtwohnbau.U_Durchschnitt_Betrachtung = 1 Then
                ' Method 1: each category must reach exactly 100 percent of zones; the test is an
                ' equality, so 99.5 in any one category fails the level just as 0 would.
                If (.U_Durchschnitt_Zonen_BEG_40_Opake_Prozent = 100 And .U_Durchschnitt_Zonen_BEG_40_Transparent_Prozent = 100 And .U_Durchschnitt_Zonen_BEG_40_Lichtband_Prozent = 100) Then
                    .U_Durchschnitt_EH_40 = True
                Else
                    .U_Durchschnitt_EH_40 = False
                End If
                If (.U_Durchschnitt_Zonen_BEG_55_Opake_Prozent = 100 And .U_Durchschnitt_Zonen_BEG_55_Transparent_Prozent = 100 And .U_Durchschnitt_Zonen_BEG_55_Lichtband_Prozent = 100) Then
                    .U_Durchschnitt_EH_55 = True
                Else
                    .U_Durchschnitt_EH_55 = False
                End If
                If (.U_Durchschnitt_Zonen_BEG_70_Opake_Prozent = 100 And .U_Durchschnitt_Zonen_BEG_70_Transparent_Prozent = 100 And .U_Durchschnitt_Zonen_BEG_70_Lichtband_Prozent = 100) Then
                    .U_Durchschnitt_EH_70 = True
                Else
                    .U_Durchschnitt_EH_70 = False
                End If
            End If

            ' Anlass_der_Berechnung 0 rates only levels 55 and 40 with new-build texts; any other
            ' value takes the renovation path below, which starts at level 70. Here a failed level
            ' 55 means not met even when level 70 would pass.
            If VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung = 0 Then
                If (.QP_EH_55 = True And .U_Durchschnitt_EH_55 = True) Then
                    ' Example: QP_EH_40 and QP_EH_55 True but U_Durchschnitt_EH_40 False lands in
                    ' the Else branch and offers the level 55 text instead.
                    If (.QP_EH_40 = True And .U_Durchschnitt_EH_40 = True) Then
                        ' When EH 40 is met but the KFN class is off, the level is not met.
                        If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_KFN_Klasse = True Then
                            .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_KFN_Neubau)
                            ' Level 40 together with the KFN class is the only new-build outcome
                            ' that names level 40.
                            .Anforderung_erfuellt = True
                        Else
                            .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                            .Anforderung_erfuellt = False
                        End If
                    Else
                        ' If level 55 is met but Foerderbedingungen_KNN_Klasse is False, neither
                        ' the text nor Anforderung_erfuellt is assigned here, so both keep their
                        ' earlier values.
                        If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_KNN_Klasse = True Then
                            .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_KNN_Neubau)
                            .Anforderung_erfuellt = True
                        End If
                    End If
                Else
                    .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                    .Anforderung_erfuellt = False
                End If
            Else
                ' Renovation path: the nested checks go 70, then 55, then 40, so a building
                ' passing 40 but failing 55 in either flag is rated at level 70, and one failing
                ' 70 is not met at all.
                If (.QP_EH_70 = True And .U_Durchschnitt_EH_70 = True) Then
                    If (.QP_EH_55 = True And .U_Durchschnitt_EH_55 = True) Then
                        ' When level 40 passes, the seven independent checks below cover all eight
                        ' combinations of the EE, NH and WPB flags, each combination matching
                        ' exactly one: all False gives the plain level text, one or two set give
                        ' the combined text, and EE with NH together falls back to the plain text
                        ' whatever WPB is.
                        If (.QP_EH_40 = True And .U_Durchschnitt_EH_40 = True) Then
                            ' Bedingung zur Anzeige in der Zusammenfassung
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
                            If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_Sanierung)
                            End If
                            ' Set whichever text was chosen, since passing level 40 in both flags
                            ' already means the requirement is met.
                            .Anforderung_erfuellt = True
                        Else
                            ' Bedingung zur Anzeige in der Zusammenfassung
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
                            If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True Then
                                .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_Sanierung)
                            End If
                            ' The text choice above mirrors the level 40 block with level 55
                            ' texts, so this flag ends True for every combination of EE, NH and
                            ' WPB.
                            .Anforderung_erfuellt = True
                        End If
                    Else
                        ' Level 70 texts depend only on EE and NH; WPB is not checked at this
                        ' level, and EE with NH both set again selects the plain text.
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
                        ' Level 70 passed in both flags, so the requirement counts as met even
                        ' though levels 55 and 40 failed.
                        .Anforderung_erfuellt = True
                    End If
                Else
                    ' Reached when level 70 fails in either its QP flag or its U-average flag.
                    .Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                    .Anforderung_erfuellt = False
                End If
            End If

        End With

    End Sub

#End Region

#Region "Bewertung"

    ''' <summary>
    ''' Stores the absolute primary-energy limits for each level as fractions of Q_p_zul_Jahr and
    ''' sets one pass flag per level from Q_p_Prozent, which is compared as a percentage of that
    ''' allowed value. The overall rating reads the flags; the stored limits are not used in these
    ''' comparisons.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_BEG_ab_03_2023_PE()

        ' Prüfung aller Effizienzhausstandards für den jeweiligen Q_P

        With VB_Allgemein.Bewertung.KfW

            ' Level 100 uses the allowed value itself as its limit.
            .QP_EH_100_Grenze = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr
            ' Multiplying by a Double literal yields a Double, so CSng narrows each result back.
            ' Example: Q_p_zul_Jahr 200 gives limits 170, 140, 110 and 80 for levels 85, 70, 55
            ' and 40.
            .QP_EH_85_Grenze = CSng(VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr * 0.85)
            .QP_EH_70_Grenze = CSng(VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr * 0.7)
            .QP_EH_55_Grenze = CSng(VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr * 0.55)
            .QP_EH_40_Grenze = CSng(VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr * 0.4)

            ' Bounds are inclusive and nested: Q_p_Prozent 55 passes levels 100, 85, 70 and 55 but
            ' not 40, and 62.5 passes only 100, 85 and 70.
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
    ''' Builds the display text for each of levels 40 to 100 from the zone percentages of opaque,
    ''' transparent and light-band elements, using the same all-three-equal-100 test as method 1 of
    ''' the overall rating. It sets no pass flags, so the overall rating does not depend on it
    ''' having run.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_BEG_ab_03_2023_Zonen()

        With VB_Allgemein.Bewertung.KfW

            ' Each level is checked on its own, so a building can show met for level 70 and not
            ' met for level 55 at the same time.
            If (.U_Durchschnitt_Zonen_BEG_40_Opake_Prozent = 100 And .U_Durchschnitt_Zonen_BEG_40_Transparent_Prozent = 100 And .U_Durchschnitt_Zonen_BEG_40_Lichtband_Prozent = 100) Then
                .U_Durchschnitt_Zonen_EH_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH40)
            Else
                .U_Durchschnitt_Zonen_EH_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH40)
            End If

            If (.U_Durchschnitt_Zonen_BEG_55_Opake_Prozent = 100 And .U_Durchschnitt_Zonen_BEG_55_Transparent_Prozent = 100 And .U_Durchschnitt_Zonen_BEG_55_Lichtband_Prozent = 100) Then
                .U_Durchschnitt_Zonen_EH_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH55)
            Else
                .U_Durchschnitt_Zonen_EH_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH55)
            End If

            If (.U_Durchschnitt_Zonen_BEG_70_Opake_Prozent = 100 And .U_Durchschnitt_Zonen_BEG_70_Transparent_Prozent = 100 And .U_Durchschnitt_Zonen_BEG_70_Lichtband_Prozent = 100) Then
                .U_Durchschnitt_Zonen_EH_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH70)
            Else
                .U_Durchschnitt_Zonen_EH_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH70)
            End If

            ' Levels 85 and 100 are tested only here; the overall rating evaluates U-average
            ' results for 40, 55 and 70 alone.
            If (.U_Durchschnitt_Zonen_BEG_85_Opake_Prozent = 100 And .U_Durchschnitt_Zonen_BEG_85_Transparent_Prozent = 100 And .U_Durchschnitt_Zonen_BEG_85_Lichtband_Prozent = 100) Then
                .U_Durchschnitt_Zonen_EH_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH85)
            Else
                .U_Durchschnitt_Zonen_EH_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH85)
            End If

            If (.U_Durchschnitt_Zonen_BEG_100_Opake_Prozent = 100 And .U_Durchschnitt_Zonen_BEG_100_Transparent_Prozent = 100 And .U_Durchschnitt_Zonen_BEG_100_Lichtband_Prozent = 100) Then
                .U_Durchschnitt_Zonen_EH_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH100)
            Else
                .U_Durchschnitt_Zonen_EH_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH100)
            End If

        End With

    End Sub

#End Region

End Module
