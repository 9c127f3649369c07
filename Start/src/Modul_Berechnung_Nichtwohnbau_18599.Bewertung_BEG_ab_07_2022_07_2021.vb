' Turns precomputed primary-energy and average-U results into EH 40/55/70 verdicts and a final
' rating text stored on VB_Allgemein.Bewertung.KfW. The PE routine sets level limits and QP_EH_*
' flags from Q_p_zul_Jahr and Q_p_Prozent. The Zonen routine writes one zone text per level from
' the opaque, transparent and Lichtband percentages. The Gesamtbewertung routine derives the
' U_Durchschnitt_EH_* flags itself and combines them with the QP_EH_* flags, so its result is
' current only after the PE routine has run on the same data. All state is shared through
' VB_Allgemein fields, and every displayed string is a My.MySettings entry passed through
' MySprache.
Option Explicit On
Option Strict On

Partial Module Modul_Berechnung_Nichtwohnbau_18599

    ''' <summary>
    ''' Derives U_Durchschnitt_EH_40/55/70 from either per-Solltemp results or zone percentages,
    ''' depending on U_Durchschnitt_Betrachtung. It then picks the rating text and sets
    ''' Anforderung_erfuellt. With Anlass_der_Berechnung = 0, only EH 40 together with the NH class
    ''' counts. Any other value walks the 70 → 55 → 40 ladder and reports the highest level met on
    ''' both criteria.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_BEG_ab_07_2022_Gesamtbewertung()

        ' Mode 0 sets a level's average-U flag to True only if all nine results for that level are
        ' True: three Solltemp groups times opaque, transparent and Lichtband. For
        ' U_Durchschnitt_Betrachtung values other than 0 or 1, neither block runs and the
        ' U_Durchschnitt_EH_* flags keep their previous values.
        If VB_Allgemein.Nichtwohnbau.U_Durchschnitt_Betrachtung = 0 Then

            If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_40_Bewertung_Ergebnis = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_40_Bewertung_Ergebnis = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_40_Bewertung_Ergebnis = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_40_Bewertung_Ergebnis = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_40_Bewertung_Ergebnis = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_40_Bewertung_Ergebnis = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_Bewertung_Ergebnis = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_Bewertung_Ergebnis = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_Bewertung_Ergebnis = True Then
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_EH_40 = True
            Else
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_EH_40 = False
            End If

            ' Applies the same nine-way test to the BEG_55 results. The levels are evaluated
            ' independently here, so EH 40 can end up True while EH 55 is False; the ladder below
            ' decides what that combination means.
            If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_55_Bewertung_Ergebnis = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_55_Bewertung_Ergebnis = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_55_Bewertung_Ergebnis = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_55_Bewertung_Ergebnis = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_55_Bewertung_Ergebnis = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_55_Bewertung_Ergebnis = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_Bewertung_Ergebnis = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_Bewertung_Ergebnis = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_Bewertung_Ergebnis = True Then
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_EH_55 = True
            Else
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_EH_55 = False
            End If

            If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_70_Bewertung_Ergebnis = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_70_Bewertung_Ergebnis = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_70_Bewertung_Ergebnis = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_70_Bewertung_Ergebnis = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_70_Bewertung_Ergebnis = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_70_Bewertung_Ergebnis = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_Bewertung_Ergebnis = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_Bewertung_Ergebnis = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_Bewertung_Ergebnis = True Then
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_EH_70 = True
            Else
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_EH_70 = False
            End If

        End If

        ' Mode 1 requires every component percentage to equal exactly 100, so a share such as 99.5
        ' fails the level. The Zonen routine applies the same test to build its texts.
        If VB_Allgemein.Nichtwohnbau.U_Durchschnitt_Betrachtung = 1 Then

            If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_40_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_40_Transparent_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_40_Lichtband_Prozent = 100 Then
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_EH_40 = True
            Else
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_EH_40 = False
            End If

            If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_55_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_55_Transparent_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_55_Lichtband_Prozent = 100 Then
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_EH_55 = True
            Else
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_EH_55 = False
            End If

            If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_70_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_70_Transparent_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_70_Lichtband_Prozent = 100 Then
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_EH_70 = True
            Else
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_EH_70 = False
            End If

        End If

        ' Anlass_der_Berechnung = 0 has a single success path. EH 55 and EH 70 results are ignored
        ' here, so a building meeting only EH 55 gets the not-fulfilled text.
        If VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung = 0 Then

            ' Both the primary-energy flag and the average-U flag must hold. If either is missing,
            ' the plain not-fulfilled text is written, without the NH reason.
            If VB_Allgemein.Bewertung.KfW.QP_EH_40 = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_EH_40 = True Then
                ' Without the NH class the rating fails even though EH 40 is met on both criteria,
                ' and the text appends the missing-class reason after " - ".
                If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True Then
                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_EH_40_NH_Neubau)
                    VB_Allgemein.Bewertung.KfW.Anforderung_erfuellt = True
                Else
                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_EH_nicht_erfuellt) + " - " + MySprache(My.MySettings.Default.Beschriftung_EH_NH_Klasse_fehlt)
                    VB_Allgemein.Bewertung.KfW.Anforderung_erfuellt = False
                End If

            Else
                VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_EH_nicht_erfuellt)
                VB_Allgemein.Bewertung.KfW.Anforderung_erfuellt = False
            End If

        Else

            ' Levels are nested from weakest to strongest: EH 70 must pass before EH 55 is tested,
            ' and EH 55 before EH 40. For example, QP_EH_40 True with QP_EH_55 False never reaches
            ' the EH 40 texts. Each level needs both its primary-energy flag and its average-U
            ' flag.
            If VB_Allgemein.Bewertung.KfW.QP_EH_70 = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_EH_70 = True Then
                If VB_Allgemein.Bewertung.KfW.QP_EH_55 = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_EH_55 = True Then
                    If VB_Allgemein.Bewertung.KfW.QP_EH_40 = True And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_EH_40 = True Then

                        ' The seven checks below cover all eight EE/NH/WPB combinations without
                        ' overlap, so exactly one text is written. For example, EE False, NH True
                        ' and WPB True selects the NH_WPB text.
                        If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse = False Then
                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_EH_40_Sanierung)
                        End If

                        If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse = False Then
                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_EH_40_EE_Sanierung)
                        End If

                        If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse = False Then
                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_EH_40_NH_Sanierung)
                        End If

                        If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse = True Then
                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_EH_40_WPB_Sanierung)
                        End If

                        If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse = True Then
                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_EH_40_EE_WPB_Sanierung)
                        End If

                        If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse = True Then
                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_EH_40_NH_WPB_Sanierung)
                        End If

                        ' Only EE and NH are tested here, so this case also catches EE, NH and WPB
                        ' all True and gives them the plain EH 40 text.
                        If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True Then
                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_EH_40_Sanierung)
                        End If

                        ' Set whenever EH 40 is met on both criteria, independent of which class
                        ' text was chosen above.
                        VB_Allgemein.Bewertung.KfW.Anforderung_erfuellt = True
                    Else

                        ' Reached when EH 70 and EH 55 pass but EH 40 fails. The class
                        ' combinations map to EH 55 texts in the same pattern as the EH 40 block.
                        If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse = False Then
                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_EH_55_Sanierung)
                        End If

                        If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse = False Then
                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_EH_55_EE_Sanierung)
                        End If

                        If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse = False Then
                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_EH_55_NH_Sanierung)
                        End If

                        If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse = True Then
                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_EH_55_WPB_Sanierung)
                        End If

                        If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse = True Then
                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_EH_55_EE_WPB_Sanierung)
                        End If

                        If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_WPB_Klasse = True Then
                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_EH_55_NH_WPB_Sanierung)
                        End If

                        If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True Then
                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_EH_55_Sanierung)
                        End If

                        ' As soon as EH 55 is met the rating counts as fulfilled, even though EH
                        ' 40 was not reached.
                        VB_Allgemein.Bewertung.KfW.Anforderung_erfuellt = True
                    End If
                Else

                    ' Reached when EH 70 passes but EH 55 fails. The EH 70 texts distinguish only
                    ' EE and NH, so WPB has no effect at this level, and the four checks cover
                    ' every combination.
                    If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False Then
                        VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_EH_70_Sanierung)
                    End If

                    If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = False Then
                        VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_EH_70_EE_Sanierung)
                    End If

                    If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = False And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True Then
                        VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_EH_70_NH_Sanierung)
                    End If

                    If VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse = True And VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse = True Then
                        VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_EH_70_Sanierung)
                    End If

                    ' Meeting EH 70 alone is enough to set Anforderung_erfuellt to True.
                    VB_Allgemein.Bewertung.KfW.Anforderung_erfuellt = True
                End If

            Else
                ' EH 70, the lowest level in the ladder, fails on at least one criterion, so no
                ' higher level is considered.
                VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_EH_nicht_erfuellt)
                VB_Allgemein.Bewertung.KfW.Anforderung_erfuellt = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Computes the absolute primary-energy limit for each level from Q_p_zul_Jahr and the pass
    ''' flags from Q_p_Prozent. The two results are independent, so Q_p_Prozent must already hold
    ''' the ratio for the current data. The QP_EH_* flags feed the Gesamtbewertung routine.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_BEG_ab_07_2021_PE()


        VB_Allgemein.Bewertung.KfW.QP_EH_100_Grenze = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr
        ' The factors scale the allowed value to 70, 55 and 40 percent; for example, Q_p_zul_Jahr
        ' = 200 gives limits of 140, 110 and 80. CSng narrows the Double product explicitly,
        ' because Option Strict On forbids implicit narrowing.
        VB_Allgemein.Bewertung.KfW.QP_EH_70_Grenze = CSng(VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr * 0.7)
        VB_Allgemein.Bewertung.KfW.QP_EH_55_Grenze = CSng(VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr * 0.55)
        VB_Allgemein.Bewertung.KfW.QP_EH_40_Grenze = CSng(VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr * 0.4)

        ' Each threshold is inclusive, so a value of exactly 70 still passes EH 70. The flags
        ' nest: Q_p_Prozent = 50 sets QP_EH_100, QP_EH_70 and QP_EH_55 to True and QP_EH_40 to
        ' False.
        If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 100 Then
            VB_Allgemein.Bewertung.KfW.QP_EH_100 = True

        Else
            VB_Allgemein.Bewertung.KfW.QP_EH_100 = False
        End If

        If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 70 Then
            VB_Allgemein.Bewertung.KfW.QP_EH_70 = True

        Else
            VB_Allgemein.Bewertung.KfW.QP_EH_70 = False
        End If

        If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 55 Then
            VB_Allgemein.Bewertung.KfW.QP_EH_55 = True

        Else
            VB_Allgemein.Bewertung.KfW.QP_EH_55 = False
        End If

        If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 40 Then
            VB_Allgemein.Bewertung.KfW.QP_EH_40 = True

        Else
            VB_Allgemein.Bewertung.KfW.QP_EH_40 = False
        End If

    End Sub

    ''' <summary>
    ''' Writes one pass/fail text per level (EH 40, 55, 70 and 100) using the exact-100-percent test
    ''' on the opaque, transparent and Lichtband shares. It sets no flags, so Gesamtbewertung in
    ''' mode 1 repeats the test itself rather than reading these texts.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_BEG_ab_07_2021_Zonen()

        ' All three shares must be exactly 100. If any one of them falls short, the not-fulfilled
        ' text for that level is chosen.
        If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_40_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_40_Transparent_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_40_Lichtband_Prozent = 100 Then
            VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_EH_40_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH40)
        Else
            VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_EH_40_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH40)
        End If

        If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_55_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_55_Transparent_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_55_Lichtband_Prozent = 100 Then
            VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_EH_55_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH55)
        Else
            VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_EH_55_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH55)
        End If

        If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_70_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_70_Transparent_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_70_Lichtband_Prozent = 100 Then
            VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_EH_70_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH70)
        Else
            VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_EH_70_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH70)
        End If

        ' The EH 100 zone text is produced only here; Gesamtbewertung evaluates no EH 100
        ' average-U flag.
        If VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_100_Opake_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_100_Transparent_Prozent = 100 And VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_BEG_100_Lichtband_Prozent = 100 Then
            VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_EH_100_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_EH100)
        Else
            VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Zonen_EH_100_Bewertung_Text = MySprache(My.MySettings.Default.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH100)
        End If

    End Sub

End Module
