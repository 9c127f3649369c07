' Computes the assessment results of a residential calculation from building and
' reference-building figures that must already sit in VB_Allgemein, and writes the results back
' into VB_Allgemein.Bewertung and VB_Allgemein.ErneuerbareEnergien_ab_2024. One routine runs fixed
' stages in order: reset the legal fields, derive per-area limits and percentages by Energiegesetz
' and Anlass_der_Berechnung, turn them into pass/fail texts and a letter class, grade the KfW
' level from two percentages, copy the EE2024 shares and list every nonzero generator cell as a
' row, then total the EE_Klasse series. Later stages read fields that earlier stages set, so the
' stages must stay in this order.
Option Strict Off
Option Explicit On

Partial Module Modul_Berechnung_Wohnbau_18599

    ''' <summary>
    ''' The routine takes no parameters and returns nothing; every input and output goes through the
    ''' shared VB_Allgemein structure. Only some fields are reset at the start. Fields the resets
    ''' skip, such as HT_Prozent, HT_zul_2, the KfW percentages, the KfW grade text and flag, and
    ''' rows of Angaben_erneuerbare_Energien_65EE_Regel, keep the value from an earlier call
    ''' whenever the branch taken does not overwrite them.
    ''' </summary>
    Sub Berechnen_WB_18599_Bewertung()
        ' Loop counter for the generator dimension of every EE2024 array. It is declared Single,
        ' and Option Strict Off lets it convert implicitly to an integer index when it subscripts
        ' an array. The loops start at 0 and step by 1, so the value is always a whole number and
        ' the conversion is exact.
        Dim i_EE2024_Erzeuger As Single
        ' Counter for the energy-carrier dimension. The same index picks both a value in each
        ' EE2024 array and its caption in VB_Konstante.EE2024_Energietraeger, so the array axis
        ' and the caption list must line up position by position.
        Dim i_EE2024_Energietraeger As Single
        ' Scale applied to the reference building's Q_f_HW and Q_p totals to form the allowed
        ' per-area values. It starts at 1, so an Energiegesetz value that the selection below does
        ' not list leaves the reference unscaled. Example: law 10 with Anlass_der_Berechnung 0
        ' sets 0.55, which turns a reference of 100 per unit area into an allowed 55.
        Dim Faktor As Single = 1

        ' Everything below reads its inputs from, and writes its outputs into, this one
        ' VB_Allgemein instance. Bewertung receives the results, Wohnbau_18599 holds the
        ' building's own results, and Wohnbau_18599_Referenzgebaeude holds the reference
        ' building's results.
        With VB_Allgemein
            ' The legal result fields are cleared first. If the area test below fails and the
            ' calculation block is skipped, the pass/fail checks and the letter class then work on
            ' zeros rather than on figures from an earlier run. With everything at zero, HT_vorh
            ' <= HT_zul and Q_p_vorh_Jahr <= Q_p_zul_Jahr both hold, and the letter class comes
            ' out as A+.
            .Bewertung.HT_vorh = 0
            .Bewertung.HT_zul = 0
            .Bewertung.HT_Bewertung_Text = ""
            .Bewertung.Q_p_vorh_Jahr = 0
            .Bewertung.Q_p_zul_Jahr = 0
            .Bewertung.Q_p_Bewertung_Text = ""
            .Bewertung.Q_f_vorh_Jahr = 0
            .Bewertung.Q_f_zul_Jahr = 0
            .Bewertung.Q_f_Waerme_Jahr = 0
            .Bewertung.Q_f_Hilfe_Jahr = 0
            .Bewertung.CO2_vorh_Jahr = 0
            .Bewertung.CO2_zul_Jahr = 0
            .Bewertung.Q_p_Prozent = 0
            ' The class text is cleared too. The Select Case further down assigns it again in
            ' every ordinary case, so the empty string remains only if no case matches the value.
            .Bewertung.Energieeffizienzklasse = ""
            ' The whole legal calculation, including CO2, HT, Q_f, Q_p and all limits, runs only
            ' when Gesamtnettoflaeche is positive. Otherwise every legal figure stays at the zeros
            ' set above.
            If .Wohnbau_18599.Gesamtnettoflaeche > 0 Then
                ' CO2 is divided by Gesamtnutzflaeche for both the building and the reference, so
                ' both values are on the same per-area basis and can be compared directly.
                ' Example: 4000 and 5000 over an area of 200 give 20 and 25.
                .Bewertung.CO2_vorh_Jahr = .Wohnbau_18599.CO2 / .Wohnbau_18599.Gesamtnutzflaeche
                .Bewertung.CO2_zul_Jahr = .Wohnbau_18599_Referenzgebaeude.CO2 / .Wohnbau_18599.Gesamtnutzflaeche
                ' The building's own HT_vorh is taken unchanged. Only the allowed value, and with
                ' it the percentage, depends on the law and the calculation reason chosen below.
                .Bewertung.HT_vorh = .Wohnbau_18599.HT_vorh
                ' Energiegesetz decides how the allowed HT is formed. Under 14, 12, 10 and 8,
                ' reason 0 is measured against the reference building's HT_vorh, and any other
                ' reason against the building's own HT_zul raised by 40 %. Values other than 14,
                ' 12, 10, 8, 6 and 5 match no case and leave HT_zul at zero.
                Select Case .Wohnbau_Allgemein.Energiegesetz
                    Case Is = 14
                        If .Wohnbau_18599.Anlass_der_Berechnung = 0 Then
                            .Bewertung.HT_zul = .Wohnbau_18599_Referenzgebaeude.HT_vorh
                            ' Percentage of the limit that is used. Example: HT_vorh 0.35 against
                            ' a reference of 0.40 gives 87.5, so results below 100 lie under the
                            ' limit.
                            .Bewertung.HT_Prozent = .Bewertung.HT_vorh / .Bewertung.HT_zul * 100
                        Else
                            ' Any reason other than 0 uses 1.4 times the building's own HT_zul.
                            ' Example: an HT_zul of 0.40 becomes 0.56, and an HT_vorh of 0.35 then
                            ' scores 62.5.
                            .Bewertung.HT_zul = .Wohnbau_18599.HT_zul * 1.4
                            .Bewertung.HT_Prozent = .Bewertung.HT_vorh / .Bewertung.HT_zul * 100
                        End If
                    ' Laws 10 and 12 share one case whose rule is identical to the law 14 rule.
                    ' The branches are separate code, so a change to one law's HT rule has to be
                    ' repeated in each branch that should follow it.
                    Case Is = 10, 12
                        If .Wohnbau_18599.Anlass_der_Berechnung = 0 Then
                            .Bewertung.HT_zul = .Wohnbau_18599_Referenzgebaeude.HT_vorh
                            .Bewertung.HT_Prozent = .Bewertung.HT_vorh / .Bewertung.HT_zul * 100
                        Else
                            .Bewertung.HT_zul = .Wohnbau_18599.HT_zul * 1.4
                            .Bewertung.HT_Prozent = .Bewertung.HT_vorh / .Bewertung.HT_zul * 100
                        End If
                    ' Law 8 repeats the reference-based rule once more as its own case.
                    Case Is = 8
                        If .Wohnbau_18599.Anlass_der_Berechnung = 0 Then
                            .Bewertung.HT_zul = .Wohnbau_18599_Referenzgebaeude.HT_vorh
                            .Bewertung.HT_Prozent = .Bewertung.HT_vorh / .Bewertung.HT_zul * 100
                        Else
                            .Bewertung.HT_zul = .Wohnbau_18599.HT_zul * 1.4
                            .Bewertung.HT_Prozent = .Bewertung.HT_vorh / .Bewertung.HT_zul * 100
                        End If
                    ' Under law 6, reason 0 is tested against the building's own HT_zul rather
                    ' than the reference. The reference HT_vorh becomes a second, separate limit
                    ' below, held in HT_zul_2.
                    Case Is = 6
                        If .Wohnbau_18599.Anlass_der_Berechnung = 0 Then
                            ' Reason 0 here uses HT_zul without the 1.4 uplift. Example: HT_zul
                            ' 0.40 with HT_vorh 0.35 gives 87.5.
                            .Bewertung.HT_zul = .Wohnbau_18599.HT_zul
                            .Bewertung.HT_Prozent = .Bewertung.HT_vorh / .Bewertung.HT_zul * 100
                        Else
                            .Bewertung.HT_zul = .Wohnbau_18599.HT_zul * 1.4
                            .Bewertung.HT_Prozent = .Bewertung.HT_vorh / .Bewertung.HT_zul * 100
                        End If
                        ' HT_zul_2 and HT_Prozent_2 hold the comparison with the reference for
                        ' either reason. Example: HT_vorh 0.35 against a reference of 0.50 gives
                        ' 70. These two fields feed the second pass/fail text further down.
                        .Bewertung.HT_zul_2 = .Wohnbau_18599_Referenzgebaeude.HT_vorh
                        .Bewertung.HT_Prozent_2 = .Bewertung.HT_vorh / .Bewertung.HT_zul_2 * 100
                    ' Law 5 forms the main HT limit exactly as law 6 does, but it has no second
                    ' reference limit.
                    Case Is = 5
                        If .Wohnbau_18599.Anlass_der_Berechnung = 0 Then
                            .Bewertung.HT_zul = .Wohnbau_18599.HT_zul
                            .Bewertung.HT_Prozent = .Bewertung.HT_vorh / .Bewertung.HT_zul * 100
                        Else
                            .Bewertung.HT_zul = .Wohnbau_18599.HT_zul * 1.4
                            .Bewertung.HT_Prozent = .Bewertung.HT_vorh / .Bewertung.HT_zul * 100
                        End If
                        ' The second limit is zeroed for law 5. With HT_zul_2 at 0, the second
                        ' comparison below is true only for an HT_vorh of 0 or less.
                        .Bewertung.HT_zul_2 = 0
                        .Bewertung.HT_Prozent_2 = 0
                End Select
                ' Q_f per area after subtracting Strom_PV_Q_f_vorh.Jahr from Q_f_HW.Jahr. The
                ' subtracted value therefore lowers both this figure and the letter class.
                ' Example: 30000 minus 4000 over an area of 200 gives 130.
                .Bewertung.Q_f_vorh_Jahr = (.Wohnbau_18599.Q_f_HW.Jahr - .Bewertung.Strom_PV_Q_f_vorh.Jahr) / .Wohnbau_18599.Gesamtnutzflaeche
                ' The whole adjusted Q_f is booked as Waerme and the Hilfe part is set to 0.
                ' Q_f_Waerme_Jahr plus Q_f_Hilfe_Jahr therefore always equals Q_f_vorh_Jahr on
                ' this path.
                .Bewertung.Q_f_Waerme_Jahr = .Bewertung.Q_f_vorh_Jahr
                .Bewertung.Q_f_Hilfe_Jahr = 0
                ' Picks Faktor for the reference Q_f and Q_p. Reason 0 gets 0.55 under laws 10 and
                ' 12 and 0.75 under laws 6 and 8. Every other reason under those laws, both
                ' reasons under law 14, and law 5 get 1.
                Select Case .Wohnbau_Allgemein.Energiegesetz
                    Case Is = 14
                        If .Wohnbau_18599.Anlass_der_Berechnung = 0 Then
                            ' Both reason branches of law 14 give 1, so the reference is used
                            ' unscaled in the legal check. The 0.55 reduction for law 14 appears
                            ' only in the KfW totals further down.
                            Faktor = 1.0
                        Else
                            Faktor = 1.0
                        End If
                    Case Is = 10, 12
                        If .Wohnbau_18599.Anlass_der_Berechnung = 0 Then
                            Faktor = 0.55
                        Else
                            Faktor = 1.0
                        End If
                    Case Is = 6, 8
                        If .Wohnbau_18599.Anlass_der_Berechnung = 0 Then
                            Faktor = 0.75
                        Else
                            Faktor = 1.0
                        End If
                    ' Law 5 does not look at the calculation reason at all.
                    Case Is = 5
                        Faktor = 1.0
                End Select
                ' Q_p per area after subtracting Strom_PV_Q_p_vorh.Jahr. Faktor does not enter
                ' this value; it scales only the allowed side.
                .Bewertung.Q_p_vorh_Jahr = (.Wohnbau_18599.Q_p.Jahr - .Bewertung.Strom_PV_Q_p_vorh.Jahr) / .Wohnbau_18599.Gesamtnutzflaeche
                ' Allowed Q_f per area is the reference Q_f_HW total times Faktor. Example: a
                ' reference of 24000 with Faktor 0.75 over an area of 200 gives 90.
                Dim Q_f_zul As Single = .Wohnbau_18599_Referenzgebaeude.Q_f_HW.Jahr * Faktor / .Wohnbau_18599.Gesamtnutzflaeche
                .Bewertung.Q_f_zul_Jahr = Q_f_zul
                ' Allowed Q_p per area is built the same way. It is kept in this local and reaches
                ' Bewertung only through the Neubau and Altbau fields below, between which the
                ' reason then chooses.
                Dim Q_p_zul As Single = .Wohnbau_18599_Referenzgebaeude.Q_p.Jahr * Faktor / .Wohnbau_18599.Gesamtnutzflaeche
                ' Each Neubau/Altbau pair keeps both variants of a limit so that both exist
                ' whatever the reason. In every pair the Altbau value is 1.4 times the Neubau
                ' value. The HT pair starts from the building's own HT_zul, not from the HT limit
                ' chosen above.
                .Bewertung.HT_Neubau_Jahr = .Wohnbau_18599.HT_zul
                .Bewertung.HT_Altbau_Jahr = .Wohnbau_18599.HT_zul * 1.4
                ' The CO2 pair starts from the reference CO2 per area computed above, which Faktor
                ' never touches. Example: 25 gives 25 and 35.
                .Bewertung.CO2_Neubau_Jahr = .Bewertung.CO2_zul_Jahr
                .Bewertung.CO2_Altbau_Jahr = .Bewertung.CO2_zul_Jahr * 1.4
                ' Q_f pair from the scaled Q_f_zul. Example: 90 gives 90 and 126.
                .Bewertung.Q_f_Neubau_Jahr = Q_f_zul
                .Bewertung.Q_f_Altbau_Jahr = Q_f_zul * 1.4
                ' Q_p pair from the scaled Q_p_zul. Example: 55 gives 55 and 77.
                .Bewertung.Q_p_Neubau_Jahr = Q_p_zul
                .Bewertung.Q_p_Altbau_Jahr = Q_p_zul * 1.4
                ' Only the Q_p limit switches by reason: 0 takes the Neubau value and any other
                ' value takes the Altbau value. Q_f_zul_Jahr keeps the Neubau value whatever the
                ' reason.
                If .Wohnbau_18599.Anlass_der_Berechnung = 0 Then
                    .Bewertung.Q_p_zul_Jahr = .Bewertung.Q_p_Neubau_Jahr
                Else
                    .Bewertung.Q_p_zul_Jahr = .Bewertung.Q_p_Altbau_Jahr
                End If

                ' Q_p result as a percentage of the chosen limit. Example: 44 against an allowed
                ' 55 gives 80.
                .Bewertung.Q_p_Prozent = .Bewertung.Q_p_vorh_Jahr / .Bewertung.Q_p_zul_Jahr * 100

            End If
            ' The pass/fail texts are set even when the area block was skipped. A result exactly
            ' equal to its limit counts as met, because each comparison uses <=. Each text is the
            ' settings label passed through MySprache.
            If .Bewertung.HT_vorh <= .Bewertung.HT_zul Then
                .Bewertung.HT_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
            Else
                .Bewertung.HT_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
            End If
            ' Second HT verdict, against HT_zul_2. HT_zul_2 is set in the law 6 and law 5 branches
            ' above.
            If .Bewertung.HT_vorh <= .Bewertung.HT_zul_2 Then
                .Bewertung.HT_Bewertung_Text_2 = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
            Else
                .Bewertung.HT_Bewertung_Text_2 = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
            End If
            ' Q_p verdict against whichever limit the reason selected: the Neubau value or the
            ' 1.4-fold Altbau value.
            If .Bewertung.Q_p_vorh_Jahr <= .Bewertung.Q_p_zul_Jahr Then
                .Bewertung.Q_p_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)
            Else
                .Bewertung.Q_p_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
            End If
            ' Letter class from the adjusted Q_f per area. Cases are tested from the top and the
            ' first match wins, so each Is < bound covers the range from the previous bound up to
            ' just below this one. Example: 130 is not below 130 but is below 160, so it gets E. A
            ' skipped area block leaves 0, which gives A+.
            Select Case .Bewertung.Q_f_vorh_Jahr
                Case Is < 30
                    .Bewertung.Energieeffizienzklasse = "A+"
                Case Is < 50
                    .Bewertung.Energieeffizienzklasse = "A"
                Case Is < 75
                    .Bewertung.Energieeffizienzklasse = "B"
                Case Is < 100
                    .Bewertung.Energieeffizienzklasse = "C"
                Case Is < 130
                    .Bewertung.Energieeffizienzklasse = "D"
                Case Is < 160
                    .Bewertung.Energieeffizienzklasse = "E"
                Case Is < 200
                    .Bewertung.Energieeffizienzklasse = "F"
                Case Is < 250
                    .Bewertung.Energieeffizienzklasse = "G"
                ' The last case takes 250 and above. Together with the cases before it, every
                ' ordinary number lands in exactly one class.
                Case Is >= 250
                    .Bewertung.Energieeffizienzklasse = "H"
            End Select

            ' KfW grading. Energiegesetz decides how the comparison percentages are formed.
            ' Foerderbedingungen together with Anlass_der_Berechnung picks the ladder of
            ' thresholds and the label. A law, Foerderbedingungen value or reason that matches no
            ' case leaves every KfW field as it was.
            Select Case .Wohnbau_Allgemein.Energiegesetz
                Case Is = 14
                    ' The KfW Q_p subtracts Strom_PV_Q_p_vorh_KfW, which is separate from the
                    ' value subtracted for the legal check. The legal and KfW Q_p figures can
                    ' therefore differ for the same building.
                    .Bewertung.KfW.Q_p_vorh_Jahr = (.Wohnbau_18599.Q_p.Jahr - .Bewertung.Strom_PV_Q_p_vorh_KfW.Jahr) / .Wohnbau_18599.Gesamtnutzflaeche
                    ' The KfW limit is the full, unscaled reference Q_p per area, so the
                    ' percentage reads directly as a share of the reference. Example: 8800 against
                    ' 22000 on the same area gives 40.
                    .Bewertung.KfW.Q_p_zul_Jahr = .Wohnbau_18599_Referenzgebaeude.Q_p.Jahr / .Wohnbau_18599.Gesamtnutzflaeche
                    .Bewertung.KfW.Q_p_Prozent = .Bewertung.KfW.Q_p_vorh_Jahr / .Bewertung.KfW.Q_p_zul_Jahr * 100
                    ' These absolute values are whole-building totals, not per area, and are only
                    ' stored. The grading below uses nothing but the two percentages.
                    .Bewertung.KfW.Q_f_vorh = .Wohnbau_18599.Q_f_HW.Jahr
                    .Bewertung.KfW.Q_p_vorh = .Wohnbau_18599.Q_p.Jahr - .Bewertung.Strom_PV_Q_p_vorh_KfW.Jahr
                    .Bewertung.KfW.CO2_vorh = .Wohnbau_18599.CO2
                    ' Under law 14 the absolute allowed totals are 55 % of the reference totals.
                    ' They are stored only and do not enter the grading.
                    .Bewertung.KfW.Q_f_zul = .Wohnbau_18599_Referenzgebaeude.Q_f_HW.Jahr * 0.55
                    .Bewertung.KfW.Q_p_zul = .Wohnbau_18599_Referenzgebaeude.Q_p.Jahr * 0.55
                    .Bewertung.KfW.CO2_zul = .Wohnbau_18599_Referenzgebaeude.CO2 * 0.55
                    .Bewertung.KfW.HT_vorh = .Wohnbau_18599.HT_vorh
                    ' The KfW HT limit is always the reference building's HT_vorh, whatever the
                    ' reason. Example: 0.30 against 0.50 gives 60.
                    .Bewertung.KfW.HT_zul = .Wohnbau_18599_Referenzgebaeude.HT_vorh
                    .Bewertung.KfW.HT_Prozent = .Bewertung.KfW.HT_vorh / .Bewertung.KfW.HT_zul * 100
                    ' Under law 14 only Foerderbedingungen 11 is graded. Any other value leaves
                    ' the grade text and Anforderung_erfuellt untouched.
                    Select Case .Wohnbau_18599.Foerderbedingungen
                        Case 11
                            Select Case .Wohnbau_18599.Anlass_der_Berechnung
                                ' Reason 0 uses two nested levels. Both the Q_p and the HT
                                ' percentage must be inside a level, so the weaker of the two
                                ' decides. Example: Q_p 45 with HT 60 passes the 55 level (45 <=
                                ' 55, 60 <= 70) but fails the 40 level (45 > 40), and so lands in
                                ' the 55 branch.
                                Case 0
                                    If .Bewertung.KfW.Q_p_Prozent <= 55 And .Bewertung.KfW.HT_Prozent <= 70 Then ' KfW55
                                        If .Bewertung.KfW.Q_p_Prozent <= 40 And .Bewertung.KfW.HT_Prozent <= 55 Then ' KfW40
                                            ' At the 40 level the result counts as met only when
                                            ' the KFN flag is set. Without it the result is
                                            ' reported as not met, even though the numbers reach
                                            ' 40, and there is no fallback to a 55 label.
                                            If .Wohnbau_18599.Foerderbedingungen_KFN_Klasse Then 'KfW 40/ KFN
                                                .Bewertung.KfW.Anforderung_erfuellt = True
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_KFN_Neubau)
                                            Else
                                                .Bewertung.KfW.Anforderung_erfuellt = False
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                                            End If
                                        Else 'KfW 55
                                            ' At the 55 level, KNN and KFN are tested one after
                                            ' the other rather than as alternatives. When both
                                            ' flags are set, the KFN label is written second and
                                            ' is the one that remains. With neither flag set, the
                                            ' plain 55 label is used and the requirement still
                                            ' counts as met.
                                            If .Wohnbau_18599.Foerderbedingungen_KNN_Klasse Or .Wohnbau_18599.Foerderbedingungen_KFN_Klasse Then
                                                If .Wohnbau_18599.Foerderbedingungen_KNN_Klasse Then 'KfW 55 / KNN
                                                    .Bewertung.KfW.Anforderung_erfuellt = True
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_KNN_Neubau)
                                                End If
                                                If .Wohnbau_18599.Foerderbedingungen_KFN_Klasse Then ' KfW 55 / KFN
                                                    .Bewertung.KfW.Anforderung_erfuellt = True
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_KFN_Neubau)
                                                End If
                                            Else
                                                .Bewertung.KfW.Anforderung_erfuellt = True
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_Neubau)
                                            End If
                                        End If
                                    Else
                                        ' Failing either threshold of the 55 level means not met:
                                        ' the flag is cleared and the not-met label is written.
                                        .Bewertung.KfW.Anforderung_erfuellt = False
                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                                    End If
                                ' Reason 1 uses a ladder of 85, 70, 55 and 40 for Q_p, with HT
                                ' caps of 100, 85, 70 and 55, each 15 points above the Q_p step.
                                ' Anforderung_erfuellt is set once on entering the 85 level, and
                                ' the deeper levels only choose the label. Example: Q_p 30 with HT
                                ' 90 passes 85 but fails 70, because 90 > 85, so it is graded 85
                                ' despite the low Q_p.
                                Case 1
                                    If .Bewertung.KfW.Q_p_Prozent <= 85 And .Bewertung.KfW.HT_Prozent <= 100 Then 'KfW85
                                        .Bewertung.KfW.Anforderung_erfuellt = True
                                        ' Each deeper step tests both percentages again. A level
                                        ' is reached only when both fit, so a single high HT stops
                                        ' the descent.
                                        If .Bewertung.KfW.Q_p_Prozent <= 70 And .Bewertung.KfW.HT_Prozent <= 85 Then 'KfW 70
                                            If .Bewertung.KfW.Q_p_Prozent <= 55 And .Bewertung.KfW.HT_Prozent <= 70 Then 'KfW 55
                                                If .Bewertung.KfW.Q_p_Prozent <= 40 And .Bewertung.KfW.HT_Prozent <= 55 Then 'KfW40
                                                    ' At the 40 and 55 levels the label depends on two
                                                    ' flags, EE and WPB, which gives four labels per
                                                    ' level. At the 70 and 85 levels only EE is
                                                    ' consulted.
                                                    If Not .Wohnbau_18599.Foerderbedingungen_EE_Klasse Then 'KfW40ohne EE
                                                        If .Wohnbau_18599.Foerderbedingungen_WPB_Klasse Then 'KfW40ohne EE mit WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_WPB_Sanierung)
                                                        Else 'KfW40ohne EE ohne WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_Sanierung)
                                                        End If
                                                    Else 'KfW40 mit EE
                                                        If (.Wohnbau_18599.Foerderbedingungen_WPB_Klasse) Then 'KfW40 mit EE mit WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_EE_WPB_Sanierung)
                                                        Else 'KfW40 mit EE ohne WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_EE_Sanierung)
                                                        End If
                                                    End If
                                                Else 'KfW55
                                                    If Not .Wohnbau_18599.Foerderbedingungen_EE_Klasse Then 'KfW55 ohne EE
                                                        If .Wohnbau_18599.Foerderbedingungen_WPB_Klasse Then 'KfW55 ohne EE mit WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_WPB_Sanierung)
                                                        Else 'KfW55 ohne EE ohne WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_Sanierung)
                                                        End If
                                                    Else 'KfW55 mit EE
                                                        If (.Wohnbau_18599.Foerderbedingungen_WPB_Klasse) Then 'KfW55 mit EE mit WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_EE_WPB_Sanierung)
                                                        Else 'KfW55 mit EE ohne WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_EE_Sanierung)
                                                        End If
                                                    End If
                                                End If
                                            Else ' KfW70
                                                ' The 70 level labels by EE only; WPB is not read on
                                                ' this step.
                                                If .Wohnbau_18599.Foerderbedingungen_EE_Klasse = False Then 'KfW70 ohne EE
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_Sanierung)
                                                Else 'KfW 70 mit EE
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_EE_Sanierung)
                                                End If
                                            End If
                                        Else 'KfW85
                                            ' The 85 level also labels by EE only.
                                            If .Wohnbau_18599.Foerderbedingungen_EE_Klasse = False Then ' KfW85 ohne EE
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_85_Sanierung)
                                            Else 'KfW 85 mit EE
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_85_EE_Sanierung)
                                            End If
                                        End If
                                    Else 'KfW 115
                                        ' Missing the 85 step on either percentage means not met,
                                        ' and the flag is cleared.
                                        .Bewertung.KfW.Anforderung_erfuellt = False
                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                                    End If
                            End Select
                    End Select

                ' Laws 6, 8, 10 and 12 share one branch. The two percentages are formed exactly as
                ' under law 14; what differs is the factor on the stored absolute totals and the
                ' wider set of Foerderbedingungen.
                Case Is = 6, 8, 10, 12
                    .Bewertung.KfW.Q_p_vorh_Jahr = (.Wohnbau_18599.Q_p.Jahr - .Bewertung.Strom_PV_Q_p_vorh_KfW.Jahr) / .Wohnbau_18599.Gesamtnutzflaeche
                    .Bewertung.KfW.Q_p_zul_Jahr = .Wohnbau_18599_Referenzgebaeude.Q_p.Jahr / .Wohnbau_18599.Gesamtnutzflaeche
                    .Bewertung.KfW.Q_p_Prozent = .Bewertung.KfW.Q_p_vorh_Jahr / .Bewertung.KfW.Q_p_zul_Jahr * 100
                    ' Absolute totals are stored for display, as in the law 14 branch. They do not
                    ' enter any threshold test below.
                    .Bewertung.KfW.Q_f_vorh = .Wohnbau_18599.Q_f_HW.Jahr
                    .Bewertung.KfW.Q_p_vorh = .Wohnbau_18599.Q_p.Jahr - .Bewertung.Strom_PV_Q_p_vorh_KfW.Jahr
                    .Bewertung.KfW.CO2_vorh = .Wohnbau_18599.CO2
                    ' The absolute allowed totals use 0.75 of the reference for laws 6 and 8 and
                    ' 0.55 for laws 10 and 12. These are the same factors the legal check applies
                    ' to reason 0.
                    Select Case .Wohnbau_Allgemein.Energiegesetz
                        Case 6, 8
                            .Bewertung.KfW.Q_f_zul = .Wohnbau_18599_Referenzgebaeude.Q_f_HW.Jahr * 0.75
                            .Bewertung.KfW.Q_p_zul = .Wohnbau_18599_Referenzgebaeude.Q_p.Jahr * 0.75
                            .Bewertung.KfW.CO2_zul = .Wohnbau_18599_Referenzgebaeude.CO2 * 0.75
                        Case 10, 12
                            .Bewertung.KfW.Q_f_zul = .Wohnbau_18599_Referenzgebaeude.Q_f_HW.Jahr * 0.55
                            .Bewertung.KfW.Q_p_zul = .Wohnbau_18599_Referenzgebaeude.Q_p.Jahr * 0.55
                            .Bewertung.KfW.CO2_zul = .Wohnbau_18599_Referenzgebaeude.CO2 * 0.55
                    End Select
                    ' The HT percentage again compares against the reference HT_vorh. Example:
                    ' 0.28 against 0.40 gives 70, which just meets a 70 cap because the test is
                    ' <=.
                    .Bewertung.KfW.HT_vorh = .Wohnbau_18599.HT_vorh
                    .Bewertung.KfW.HT_zul = .Wohnbau_18599_Referenzgebaeude.HT_vorh
                    .Bewertung.KfW.HT_Prozent = .Bewertung.KfW.HT_vorh / .Bewertung.KfW.HT_zul * 100
                    ' Foerderbedingungen chooses among several rule sets. The value 11 applies the
                    ' same ladders and labels as under law 14, so changing those rules means
                    ' editing both copies to keep them in step.
                    Select Case .Wohnbau_18599.Foerderbedingungen
                        Case 11
                            Select Case .Wohnbau_18599.Anlass_der_Berechnung
                                Case 0
                                    ' Same reason-0 logic as under law 14: two nested levels, KFN
                                    ' required at 40, and KNN or KFN (with KFN winning) or the
                                    ' plain label at 55.
                                    If .Bewertung.KfW.Q_p_Prozent <= 55 And .Bewertung.KfW.HT_Prozent <= 70 Then ' KfW55
                                        If .Bewertung.KfW.Q_p_Prozent <= 40 And .Bewertung.KfW.HT_Prozent <= 55 Then ' KfW40
                                            If .Wohnbau_18599.Foerderbedingungen_KFN_Klasse Then 'KfW 40/ KFN
                                                .Bewertung.KfW.Anforderung_erfuellt = True
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_KFN_Neubau)
                                            Else
                                                .Bewertung.KfW.Anforderung_erfuellt = False
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                                            End If
                                        Else 'KfW 55
                                            If .Wohnbau_18599.Foerderbedingungen_KNN_Klasse Or .Wohnbau_18599.Foerderbedingungen_KFN_Klasse Then
                                                If .Wohnbau_18599.Foerderbedingungen_KNN_Klasse Then 'KfW 55 / KNN
                                                    .Bewertung.KfW.Anforderung_erfuellt = True
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_KNN_Neubau)
                                                End If
                                                If .Wohnbau_18599.Foerderbedingungen_KFN_Klasse Then ' KfW 55 / KFN
                                                    .Bewertung.KfW.Anforderung_erfuellt = True
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_KFN_Neubau)
                                                End If
                                            Else
                                                .Bewertung.KfW.Anforderung_erfuellt = True
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_Neubau)
                                            End If
                                        End If
                                    Else
                                        .Bewertung.KfW.Anforderung_erfuellt = False
                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                                    End If
                                Case 1
                                    ' Same reason-1 ladder as under law 14, from 85 down to 40,
                                    ' with EE and WPB choosing the labels at the lower two levels.
                                    If .Bewertung.KfW.Q_p_Prozent <= 85 And .Bewertung.KfW.HT_Prozent <= 100 Then 'KfW85
                                        .Bewertung.KfW.Anforderung_erfuellt = True
                                        If .Bewertung.KfW.Q_p_Prozent <= 70 And .Bewertung.KfW.HT_Prozent <= 85 Then 'KfW 70
                                            If .Bewertung.KfW.Q_p_Prozent <= 55 And .Bewertung.KfW.HT_Prozent <= 70 Then 'KfW 55
                                                If .Bewertung.KfW.Q_p_Prozent <= 40 And .Bewertung.KfW.HT_Prozent <= 55 Then 'KfW40
                                                    If Not .Wohnbau_18599.Foerderbedingungen_EE_Klasse Then 'KfW40ohne EE
                                                        If .Wohnbau_18599.Foerderbedingungen_WPB_Klasse Then 'KfW40ohne EE mit WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_WPB_Sanierung)
                                                        Else 'KfW40ohne EE ohne WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_Sanierung)
                                                        End If
                                                    Else 'KfW40 mit EE
                                                        If (.Wohnbau_18599.Foerderbedingungen_WPB_Klasse) Then 'KfW40 mit EE mit WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_EE_WPB_Sanierung)
                                                        Else 'KfW40 mit EE ohne WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_EE_Sanierung)
                                                        End If
                                                    End If
                                                Else 'KfW55
                                                    If Not .Wohnbau_18599.Foerderbedingungen_EE_Klasse Then 'KfW55 ohne EE
                                                        If .Wohnbau_18599.Foerderbedingungen_WPB_Klasse Then 'KfW55 ohne EE mit WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_WPB_Sanierung)
                                                        Else 'KfW55 ohne EE ohne WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_Sanierung)
                                                        End If
                                                    Else 'KfW55 mit EE
                                                        If (.Wohnbau_18599.Foerderbedingungen_WPB_Klasse) Then 'KfW55 mit EE mit WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_EE_WPB_Sanierung)
                                                        Else 'KfW55 mit EE ohne WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_EE_Sanierung)
                                                        End If
                                                    End If
                                                End If
                                            Else ' KfW70
                                                If .Wohnbau_18599.Foerderbedingungen_EE_Klasse = False Then 'KfW70 ohne EE
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_Sanierung)
                                                Else 'KfW 70 mit EE
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_EE_Sanierung)
                                                End If
                                            End If
                                        Else 'KfW85
                                            If .Wohnbau_18599.Foerderbedingungen_EE_Klasse = False Then ' KfW85 ohne EE
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_85_Sanierung)
                                            Else 'KfW 85 mit EE
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_85_EE_Sanierung)
                                            End If
                                        End If
                                    Else 'KfW 115
                                        .Bewertung.KfW.Anforderung_erfuellt = False
                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                                    End If
                            End Select
                        ' Foerderbedingungen 10 matches 11 for reason 1. For reason 0, however,
                        ' the 55 level needs the KNN flag and has no plain 55 label to fall back
                        ' on, so without KNN it is not met.
                        Case 10
                            Select Case .Wohnbau_18599.Anlass_der_Berechnung
                                Case 0
                                    If .Bewertung.KfW.Q_p_Prozent <= 55 And .Bewertung.KfW.HT_Prozent <= 70 Then ' KfW55
                                        If .Bewertung.KfW.Q_p_Prozent <= 40 And .Bewertung.KfW.HT_Prozent <= 55 Then ' KfW40
                                            ' As under 11, the 40 level needs the KFN flag;
                                            ' missing it reports not met.
                                            If .Wohnbau_18599.Foerderbedingungen_KFN_Klasse Then ' KfW40 / KFN
                                                .Bewertung.KfW.Anforderung_erfuellt = True
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_KFN_Neubau)
                                            Else
                                                .Bewertung.KfW.Anforderung_erfuellt = False
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                                            End If
                                        Else ' KfW55
                                            ' Only KNN is consulted at this level. KFN plays no
                                            ' part at 55 under this Foerderbedingungen value.
                                            If .Wohnbau_18599.Foerderbedingungen_KNN_Klasse Then 'KfW55
                                                .Bewertung.KfW.Anforderung_erfuellt = True
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_KNN_Neubau)
                                            Else
                                                .Bewertung.KfW.Anforderung_erfuellt = False
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                                            End If
                                        End If
                                    Else
                                        .Bewertung.KfW.Anforderung_erfuellt = False
                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                                    End If
                                Case 1
                                    ' Reason 1 again uses the 85/70/55/40 ladder with the EE and
                                    ' WPB label choice.
                                    If .Bewertung.KfW.Q_p_Prozent <= 85 And .Bewertung.KfW.HT_Prozent <= 100 Then 'KfW85
                                        .Bewertung.KfW.Anforderung_erfuellt = True
                                        If .Bewertung.KfW.Q_p_Prozent <= 70 And .Bewertung.KfW.HT_Prozent <= 85 Then 'KfW 70
                                            If .Bewertung.KfW.Q_p_Prozent <= 55 And .Bewertung.KfW.HT_Prozent <= 70 Then 'KfW 55
                                                If .Bewertung.KfW.Q_p_Prozent <= 40 And .Bewertung.KfW.HT_Prozent <= 55 Then 'KfW40
                                                    If Not .Wohnbau_18599.Foerderbedingungen_EE_Klasse Then 'KfW40ohne EE
                                                        If .Wohnbau_18599.Foerderbedingungen_WPB_Klasse Then 'KfW40ohne EE mit WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_WPB_Sanierung)
                                                        Else 'KfW40ohne EE ohne WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_Sanierung)
                                                        End If
                                                    Else 'KfW40 mit EE
                                                        If (.Wohnbau_18599.Foerderbedingungen_WPB_Klasse) Then 'KfW40 mit EE mit WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_EE_WPB_Sanierung)
                                                        Else 'KfW40 mit EE ohne WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_EE_Sanierung)
                                                        End If
                                                    End If
                                                Else 'KfW55
                                                    If Not .Wohnbau_18599.Foerderbedingungen_EE_Klasse Then 'KfW55 ohne EE
                                                        If .Wohnbau_18599.Foerderbedingungen_WPB_Klasse Then 'KfW55 ohne EE mit WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_WPB_Sanierung)
                                                        Else 'KfW55 ohne EE ohne WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_Sanierung)
                                                        End If
                                                    Else 'KfW55 mit EE
                                                        If (.Wohnbau_18599.Foerderbedingungen_WPB_Klasse) Then 'KfW55 mit EE mit WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_EE_WPB_Sanierung)
                                                        Else 'KfW55 mit EE ohne WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_EE_Sanierung)
                                                        End If
                                                    End If
                                                End If
                                            Else ' KfW70
                                                If .Wohnbau_18599.Foerderbedingungen_EE_Klasse = False Then 'KfW70 ohne EE
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_Sanierung)
                                                Else 'KfW 70 mit EE
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_EE_Sanierung)
                                                End If
                                            End If
                                        Else 'KfW85
                                            If .Wohnbau_18599.Foerderbedingungen_EE_Klasse = False Then ' KfW85 ohne EE
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_85_Sanierung)
                                            Else 'KfW 85 mit EE
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_85_EE_Sanierung)
                                            End If
                                        End If
                                    Else 'KfW 115
                                        .Bewertung.KfW.Anforderung_erfuellt = False
                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                                    End If
                            End Select
                        ' Foerderbedingungen 8 and 9 grade reason 0 on a single level: both
                        ' percentages must be within 40 and 55, and the NH flag must be set.
                        ' Anything above 40 is not met. No 55 level exists here.
                        Case 8, 9
                            Select Case .Wohnbau_18599.Anlass_der_Berechnung
                                Case 0
                                    If .Bewertung.KfW.Q_p_Prozent <= 40 And .Bewertung.KfW.HT_Prozent <= 55 Then 'KfW40
                                        If .Wohnbau_18599.Foerderbedingungen_NH_Klasse Then
                                            .Bewertung.KfW.Anforderung_erfuellt = True
                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_NH_Neubau)
                                        Else
                                            .Bewertung.KfW.Anforderung_erfuellt = False
                                            ' When the numbers qualify but NH is missing, the
                                            ' not-met text and the NH text are joined with a
                                            ' spaced hyphen so that both are shown.
                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt) & " - " & MySprache(My.Settings.Beschriftung_EH_NH_Klasse_fehlt)
                                        End If
                                    Else
                                        .Bewertung.KfW.Anforderung_erfuellt = False
                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                                    End If
                                Case 1
                                    ' Reason 1 for 8 and 9 uses the same ladder and labels as for
                                    ' 10 and 11.
                                    If .Bewertung.KfW.Q_p_Prozent <= 85 And .Bewertung.KfW.HT_Prozent <= 100 Then 'KfW85
                                        .Bewertung.KfW.Anforderung_erfuellt = True
                                        If .Bewertung.KfW.Q_p_Prozent <= 70 And .Bewertung.KfW.HT_Prozent <= 85 Then 'KfW 70
                                            If .Bewertung.KfW.Q_p_Prozent <= 55 And .Bewertung.KfW.HT_Prozent <= 70 Then 'KfW 55
                                                If .Bewertung.KfW.Q_p_Prozent <= 40 And .Bewertung.KfW.HT_Prozent <= 55 Then 'KfW40
                                                    If Not .Wohnbau_18599.Foerderbedingungen_EE_Klasse Then 'KfW40ohne EE
                                                        If .Wohnbau_18599.Foerderbedingungen_WPB_Klasse Then 'KfW40ohne EE mit WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_WPB_Sanierung)
                                                        Else 'KfW40ohne EE ohne WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_Sanierung)
                                                        End If
                                                    Else 'KfW40 mit EE
                                                        If (.Wohnbau_18599.Foerderbedingungen_WPB_Klasse) Then 'KfW40 mit EE mit WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_EE_WPB_Sanierung)
                                                        Else 'KfW40 mit EE ohne WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_EE_Sanierung)
                                                        End If
                                                    End If
                                                Else 'KfW55
                                                    If Not .Wohnbau_18599.Foerderbedingungen_EE_Klasse Then 'KfW55 ohne EE
                                                        If .Wohnbau_18599.Foerderbedingungen_WPB_Klasse Then 'KfW55 ohne EE mit WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_WPB_Sanierung)
                                                        Else 'KfW55 ohne EE ohne WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_Sanierung)
                                                        End If
                                                    Else 'KfW55 mit EE
                                                        If (.Wohnbau_18599.Foerderbedingungen_WPB_Klasse) Then 'KfW55 mit EE mit WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_EE_WPB_Sanierung)
                                                        Else 'KfW55 mit EE ohne WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_EE_Sanierung)
                                                        End If
                                                    End If
                                                End If
                                            Else ' KfW70
                                                If .Wohnbau_18599.Foerderbedingungen_EE_Klasse = False Then 'KfW70 ohne EE
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_Sanierung)
                                                Else 'KfW 70 mit EE
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_EE_Sanierung)
                                                End If
                                            End If
                                        Else 'KfW85
                                            If .Wohnbau_18599.Foerderbedingungen_EE_Klasse = False Then ' KfW85 ohne EE
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_85_Sanierung)
                                            Else 'KfW 85 mit EE
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_85_EE_Sanierung)
                                            End If
                                        End If
                                    Else 'KfW 115
                                        .Bewertung.KfW.Anforderung_erfuellt = False
                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                                    End If
                            End Select
                        ' Foerderbedingungen 7 applies the same rules as 8 and 9 in a case of its
                        ' own. Changing one without the other makes them diverge.
                        Case 7
                            Select Case .Wohnbau_18599.Anlass_der_Berechnung
                                Case 0
                                    ' Single 40 level with the NH requirement, as for 8 and 9.
                                    ' Example: Q_p 38 with HT 50 and NH set is met.
                                    If .Bewertung.KfW.Q_p_Prozent <= 40 And .Bewertung.KfW.HT_Prozent <= 55 Then 'KfW40
                                        If .Wohnbau_18599.Foerderbedingungen_NH_Klasse Then
                                            .Bewertung.KfW.Anforderung_erfuellt = True
                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_NH_Neubau)
                                        Else
                                            .Bewertung.KfW.Anforderung_erfuellt = False
                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt) & " - " & MySprache(My.Settings.Beschriftung_EH_NH_Klasse_fehlt)
                                        End If
                                    Else
                                        .Bewertung.KfW.Anforderung_erfuellt = False
                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                                    End If
                                Case 1
                                    If .Bewertung.KfW.Q_p_Prozent <= 85 And .Bewertung.KfW.HT_Prozent <= 100 Then 'KfW85
                                        .Bewertung.KfW.Anforderung_erfuellt = True
                                        If .Bewertung.KfW.Q_p_Prozent <= 70 And .Bewertung.KfW.HT_Prozent <= 85 Then 'KfW 70
                                            If .Bewertung.KfW.Q_p_Prozent <= 55 And .Bewertung.KfW.HT_Prozent <= 70 Then 'KfW 55
                                                If .Bewertung.KfW.Q_p_Prozent <= 40 And .Bewertung.KfW.HT_Prozent <= 55 Then 'KfW40
                                                    If Not .Wohnbau_18599.Foerderbedingungen_EE_Klasse Then 'KfW40ohne EE
                                                        If .Wohnbau_18599.Foerderbedingungen_WPB_Klasse Then 'KfW40ohne EE mit WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_WPB_Sanierung)
                                                        Else 'KfW40ohne EE ohne WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_Sanierung)
                                                        End If
                                                    Else 'KfW40 mit EE
                                                        If (.Wohnbau_18599.Foerderbedingungen_WPB_Klasse) Then 'KfW40 mit EE mit WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_EE_WPB_Sanierung)
                                                        Else 'KfW40 mit EE ohne WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_EE_Sanierung)
                                                        End If
                                                    End If
                                                Else 'KfW55
                                                    If Not .Wohnbau_18599.Foerderbedingungen_EE_Klasse Then 'KfW55 ohne EE
                                                        If .Wohnbau_18599.Foerderbedingungen_WPB_Klasse Then 'KfW55 ohne EE mit WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_WPB_Sanierung)
                                                        Else 'KfW55 ohne EE ohne WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_Sanierung)
                                                        End If
                                                    Else 'KfW55 mit EE
                                                        If (.Wohnbau_18599.Foerderbedingungen_WPB_Klasse) Then 'KfW55 mit EE mit WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_EE_WPB_Sanierung)
                                                        Else 'KfW55 mit EE ohne WP
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_EE_Sanierung)
                                                        End If
                                                    End If
                                                End If
                                            Else ' KfW70
                                                If .Wohnbau_18599.Foerderbedingungen_EE_Klasse = False Then 'KfW70 ohne EE
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_Sanierung)
                                                Else 'KfW 70 mit EE
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_EE_Sanierung)
                                                End If
                                            End If
                                        Else 'KfW85
                                            If .Wohnbau_18599.Foerderbedingungen_EE_Klasse = False Then ' KfW85 ohne EE
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_85_Sanierung)
                                            Else 'KfW 85 mit EE
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_85_EE_Sanierung)
                                            End If
                                        End If
                                    Else 'KfW 115
                                        .Bewertung.KfW.Anforderung_erfuellt = False
                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                                    End If
                            End Select
                        ' Foerderbedingungen 6, reason 0: meeting the 55 thresholds sets the flag
                        ' to true at once, and each level then labels by the EE and NH flags. The
                        ' four If blocks each cover one EE/NH combination, so exactly one label is
                        ' written.
                        Case 6
                            Select Case .Wohnbau_18599.Anlass_der_Berechnung
                                Case 0
                                    If .Bewertung.KfW.Q_p_Prozent <= 55 And .Bewertung.KfW.HT_Prozent <= 70 Then ' KfW55
                                        .Bewertung.KfW.Anforderung_erfuellt = True
                                        If .Bewertung.KfW.Q_p_Prozent <= 40 And .Bewertung.KfW.HT_Prozent <= 55 Then ' KfW40
                                            ' Without the Plus flag, the 40 level is labelled by
                                            ' EE and NH. With Plus, only a set EE flag is
                                            ' accepted; Plus without EE turns the flag back to
                                            ' false and reports not met, overriding the true
                                            ' written just above.
                                            If Not .Wohnbau_18599.Foerderbedingungen_Plus_Klasse Then
                                                If Not .Wohnbau_18599.Foerderbedingungen_EE_Klasse And Not .Wohnbau_18599.Foerderbedingungen_NH_Klasse Then
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_Neubau)
                                                End If
                                                If .Wohnbau_18599.Foerderbedingungen_EE_Klasse And Not .Wohnbau_18599.Foerderbedingungen_NH_Klasse Then
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_EE_Neubau)
                                                End If
                                                If Not .Wohnbau_18599.Foerderbedingungen_EE_Klasse And .Wohnbau_18599.Foerderbedingungen_NH_Klasse Then
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_NH_Neubau)
                                                End If
                                                If .Wohnbau_18599.Foerderbedingungen_EE_Klasse And .Wohnbau_18599.Foerderbedingungen_NH_Klasse Then
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_EE_NH_Neubau)
                                                End If
                                            Else
                                                If .Wohnbau_18599.Foerderbedingungen_EE_Klasse Then
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_Plus_EE_Neubau)
                                                Else
                                                    .Bewertung.KfW.Anforderung_erfuellt = False
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                                                End If
                                            End If
                                        Else ' KfW55
                                            ' The 55 level uses the same four-way EE/NH pattern,
                                            ' with no Plus variant.
                                            If Not .Wohnbau_18599.Foerderbedingungen_EE_Klasse And Not .Wohnbau_18599.Foerderbedingungen_NH_Klasse Then
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_Neubau)
                                            End If
                                            If .Wohnbau_18599.Foerderbedingungen_EE_Klasse And Not .Wohnbau_18599.Foerderbedingungen_NH_Klasse Then
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_EE_Neubau)
                                            End If
                                            If Not .Wohnbau_18599.Foerderbedingungen_EE_Klasse And .Wohnbau_18599.Foerderbedingungen_NH_Klasse Then
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_NH_Neubau)
                                            End If
                                            If .Wohnbau_18599.Foerderbedingungen_EE_Klasse And .Wohnbau_18599.Foerderbedingungen_NH_Klasse Then
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_EE_NH_Neubau)
                                            End If
                                        End If
                                    Else
                                        .Bewertung.KfW.Anforderung_erfuellt = False
                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                                    End If
                                ' Reason 1 under Foerderbedingungen 6 starts one step higher, at
                                ' 100 with an HT cap of 115, and labels only by the EE flag; WPB
                                ' is not read here. Example: Q_p 95 with HT 110 passes 100 but
                                ' fails 85, which gives the 100 label.
                                Case 1
                                    If .Bewertung.KfW.Q_p_Prozent <= 100 And .Bewertung.KfW.HT_Prozent <= 115 Then 'KfW100
                                        .Bewertung.KfW.Anforderung_erfuellt = True
                                        If .Bewertung.KfW.Q_p_Prozent <= 85 And .Bewertung.KfW.HT_Prozent <= 100 Then 'KfW85
                                            If .Bewertung.KfW.Q_p_Prozent <= 70 And .Bewertung.KfW.HT_Prozent <= 85 Then 'KfW 70
                                                If .Bewertung.KfW.Q_p_Prozent <= 55 And .Bewertung.KfW.HT_Prozent <= 70 Then 'KfW 55
                                                    If .Bewertung.KfW.Q_p_Prozent <= 40 And .Bewertung.KfW.HT_Prozent <= 55 Then 'KfW40
                                                        If Not .Wohnbau_18599.Foerderbedingungen_EE_Klasse Then 'KfW40 ohne EE
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_Sanierung)
                                                        Else 'KfW 40 mit EE
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_EE_Sanierung)
                                                        End If
                                                    Else 'KfW55
                                                        If Not .Wohnbau_18599.Foerderbedingungen_EE_Klasse Then ' KfW 55 ohne EE
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_Sanierung)
                                                        Else 'KfW 55 mit EE
                                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_EE_Sanierung)
                                                        End If
                                                    End If
                                                Else 'KfW70
                                                    If Not .Wohnbau_18599.Foerderbedingungen_EE_Klasse Then ' KfW70 ohne EE
                                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_Sanierung)
                                                    Else 'KfW 70 mit EE
                                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_EE_Sanierung)
                                                    End If
                                                End If
                                            Else 'KfW85
                                                If Not .Wohnbau_18599.Foerderbedingungen_EE_Klasse Then ' KfW85 ohne EE
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_85_Sanierung)
                                                Else 'KfW 85 mit EE
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_85_EE_Sanierung)
                                                End If
                                            End If
                                        Else 'KfW100
                                            If Not .Wohnbau_18599.Foerderbedingungen_EE_Klasse Then ' KfW100 ohne EE
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_100_Sanierung)
                                            Else 'KfW 100 mit EE
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_100_EE_Sanierung)
                                            End If
                                        End If
                                    Else 'KfW 115
                                        .Bewertung.KfW.Anforderung_erfuellt = False
                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)
                                    End If
                            End Select
                        ' Foerderbedingungen 5 writes only label texts and never sets
                        ' Anforderung_erfuellt, so that flag keeps its previous value on this
                        ' path. Its labels come from a different family of settings
                        ' (Beschriftung_Bewertung_KfW…) than the cases above.
                        Case 5
                            Select Case .Wohnbau_18599.Anlass_der_Berechnung
                                Case 0
                                    If .Bewertung.KfW.Q_p_Prozent <= 55 And .Bewertung.KfW.HT_Prozent <= 70 Then ' KfW55
                                        If .Bewertung.KfW.Q_p_Prozent <= 40 And .Bewertung.KfW.HT_Prozent <= 55 Then ' KfW40
                                            ' The Plus flag is read from .Wohnbau here, not from
                                            ' .Wohnbau_18599 as under Foerderbedingungen 6.
                                            If .Wohnbau.Foerderbedingungen_Plus_Klasse = False Then
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW40_erfuellt)
                                            Else
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW40Plus_erfuellt)
                                            End If
                                        Else
                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW55_erfuellt)
                                        End If
                                    Else
                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW_nicht_erfuellt)
                                    End If
                                ' The reason-1 ladder runs from 115 down to 55, with HT caps each
                                ' 15 points higher; failing 115 is not met. Example: Q_p 110 with
                                ' HT 120 passes 115 (120 <= 130) but fails 100 (110 > 100), which
                                ' gives the 115 label.
                                Case 1
                                    If .Bewertung.KfW.Q_p_Prozent <= 115 And .Bewertung.KfW.HT_Prozent <= 130 Then 'KfW115
                                        If .Bewertung.KfW.Q_p_Prozent <= 100 And .Bewertung.KfW.HT_Prozent <= 115 Then 'KfW 100
                                            If .Bewertung.KfW.Q_p_Prozent <= 85 And .Bewertung.KfW.HT_Prozent <= 100 Then 'KfW 85
                                                If .Bewertung.KfW.Q_p_Prozent <= 70 And .Bewertung.KfW.HT_Prozent <= 85 Then 'KfW 70
                                                    If .Bewertung.KfW.Q_p_Prozent <= 55 And .Bewertung.KfW.HT_Prozent <= 70 Then 'KfW 55
                                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW55_Sanieren_erfuellt)
                                                    Else 'KfW70
                                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW70_Sanieren_erfuellt)
                                                    End If
                                                Else 'KfW85
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW85_Sanieren_erfuellt)
                                                End If
                                            Else 'KfW100
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW100_Sanieren_erfuellt)
                                            End If
                                        Else 'KfW115
                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW115_Sanieren_erfuellt)
                                        End If
                                    Else
                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW_nicht_erfuellt)
                                    End If
                            End Select
                        ' Foerderbedingungen 4, reason 0: graded 70, 55 or 40, and anything above
                        ' 70 is not met. Reason 1 uses the same 115-to-55 ladder as
                        ' Foerderbedingungen 5. Only labels are written.
                        Case 4
                            Select Case .Wohnbau_18599.Anlass_der_Berechnung
                                Case 0
                                    ' Example: Q_p 60 with HT 80 passes 70 but fails 55 (60 > 55),
                                    ' which gives the 70 label.
                                    If .Bewertung.KfW.Q_p_Prozent <= 70 And .Bewertung.KfW.HT_Prozent <= 85 Then 'KfW70
                                        If .Bewertung.KfW.Q_p_Prozent <= 55 And .Bewertung.KfW.HT_Prozent <= 70 Then 'KfW55
                                            If .Bewertung.KfW.Q_p_Prozent <= 40 And .Bewertung.KfW.HT_Prozent <= 55 Then 'KfW40
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW40_erfuellt)
                                            Else 'KfW55
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW55_erfuellt)
                                            End If
                                        Else 'KfW70
                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW70_erfuellt)
                                        End If
                                    Else 'KfW85
                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW_nicht_erfuellt)
                                    End If
                                Case 1
                                    If .Bewertung.KfW.Q_p_Prozent <= 115 And .Bewertung.KfW.HT_Prozent <= 130 Then 'KfW115
                                        If .Bewertung.KfW.Q_p_Prozent <= 100 And .Bewertung.KfW.HT_Prozent <= 115 Then 'KfW 100
                                            If .Bewertung.KfW.Q_p_Prozent <= 85 And .Bewertung.KfW.HT_Prozent <= 100 Then 'KfW 85
                                                If .Bewertung.KfW.Q_p_Prozent <= 70 And .Bewertung.KfW.HT_Prozent <= 85 Then 'KfW 70
                                                    If .Bewertung.KfW.Q_p_Prozent <= 55 And .Bewertung.KfW.HT_Prozent <= 70 Then 'KfW 55
                                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW55_Sanieren_erfuellt)
                                                    Else 'KfW70
                                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW70_Sanieren_erfuellt)
                                                    End If
                                                Else 'KfW85
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW85_Sanieren_erfuellt)
                                                End If
                                            Else 'KfW100
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW100_Sanieren_erfuellt)
                                            End If
                                        Else 'KfW115
                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW115_Sanieren_erfuellt)
                                        End If
                                    Else 'KfW130
                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW_nicht_erfuellt)
                                    End If
                            End Select
                    End Select

                ' Law 5 builds the KfW Q_p percentage from legal results already in Bewertung:
                ' Q_p_vorh_Jahr, with its legal subtraction, and Q_p_Neubau_Jahr, which is
                ' unscaled because Faktor is 1 for law 5. Both come from the area-guarded block
                ' above, so this branch relies on that block having run. No absolute totals are
                ' stored on this path.
                Case Is = 5
                    .Bewertung.KfW.Q_p_vorh_Jahr = .Bewertung.Q_p_vorh_Jahr
                    .Bewertung.KfW.Q_p_zul_Jahr = .Bewertung.Q_p_Neubau_Jahr
                    ' Example: 48 against 60 gives 80.
                    .Bewertung.KfW.Q_p_Prozent = .Bewertung.KfW.Q_p_vorh_Jahr / .Bewertung.KfW.Q_p_zul_Jahr * 100
                    .Bewertung.KfW.HT_vorh = .Wohnbau_18599.HT_vorh
                    .Bewertung.KfW.HT_zul = .Wohnbau_18599_Referenzgebaeude.HT_vorh
                    ' The HT percentage is formed as in the other laws, against the reference
                    ' HT_vorh.
                    .Bewertung.KfW.HT_Prozent = .Bewertung.KfW.HT_vorh / .Bewertung.KfW.HT_zul * 100
                    ' Foerderbedingungen 2 and 3 share one rule set, 1 has its own, and 0 a third.
                    ' All three write only labels, like Foerderbedingungen 5 and 4 above, and
                    ' leave Anforderung_erfuellt unchanged.
                    Select Case .Wohnbau_18599.Foerderbedingungen
                        ' Reason 0: levels 70, 55 and 40, with HT caps 85, 70 and 55; above 70 is
                        ' not met. Reason 1: the 115-to-55 ladder. Case 1 below repeats these
                        ' thresholds with the same labels.
                        Case 2, 3 ' Förderung 40-EE
                            Select Case .Wohnbau_18599.Anlass_der_Berechnung
                                Case 0
                                    ' Example: Q_p 52 with HT 72 passes 70 (72 <= 85) but fails
                                    ' 55, because 72 > 70, so it is labelled 70.
                                    If .Bewertung.KfW.Q_p_Prozent <= 70 And .Bewertung.KfW.HT_Prozent <= 85 Then 'KfW70
                                        If .Bewertung.KfW.Q_p_Prozent <= 55 And .Bewertung.KfW.HT_Prozent <= 70 Then 'KfW55
                                            If .Bewertung.KfW.Q_p_Prozent <= 40 And .Bewertung.KfW.HT_Prozent <= 55 Then 'KfW40
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW40_erfuellt)
                                            Else 'KfW55
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW55_erfuellt)
                                            End If
                                        Else 'KfW 70
                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW70_erfuellt)
                                        End If
                                    Else 'KfW85
                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW_nicht_erfuellt)
                                    End If
                                Case 1
                                    If .Bewertung.KfW.Q_p_Prozent <= 115 And .Bewertung.KfW.HT_Prozent <= 130 Then 'KfW115
                                        If .Bewertung.KfW.Q_p_Prozent <= 100 And .Bewertung.KfW.HT_Prozent <= 115 Then 'KfW 100
                                            If .Bewertung.KfW.Q_p_Prozent <= 85 And .Bewertung.KfW.HT_Prozent <= 100 Then 'KfW 85
                                                If .Bewertung.KfW.Q_p_Prozent <= 70 And .Bewertung.KfW.HT_Prozent <= 85 Then 'KfW 70
                                                    If .Bewertung.KfW.Q_p_Prozent <= 55 And .Bewertung.KfW.HT_Prozent <= 70 Then 'KfW 55
                                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW55_Sanieren_erfuellt)
                                                    Else 'KfW70
                                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW70_Sanieren_erfuellt)
                                                    End If
                                                Else 'KfW85
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW85_Sanieren_erfuellt)
                                                End If
                                            Else 'KfW100
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW100_Sanieren_erfuellt)
                                            End If
                                        Else 'KfW115
                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW115_Sanieren_erfuellt)
                                        End If
                                    Else 'KfW130
                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW_nicht_erfuellt)
                                    End If
                            End Select
                        Case 1 ' Förderung 40
                            ' Same thresholds and labels as Foerderbedingungen 2 and 3, in their
                            ' own case.
                            Select Case .Wohnbau_18599.Anlass_der_Berechnung
                                Case 0
                                    If .Bewertung.KfW.Q_p_Prozent <= 70 And .Bewertung.KfW.HT_Prozent <= 85 Then 'KfW70
                                        If .Bewertung.KfW.Q_p_Prozent <= 55 And .Bewertung.KfW.HT_Prozent <= 70 Then 'KfW55
                                            If .Bewertung.KfW.Q_p_Prozent <= 40 And .Bewertung.KfW.HT_Prozent <= 55 Then 'KfW40
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW40_erfuellt)
                                            Else 'KfW55
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW55_erfuellt)
                                            End If
                                        Else 'KfW 70
                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW70_erfuellt)
                                        End If
                                    Else 'KfW85
                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW_nicht_erfuellt)
                                    End If
                                Case 1
                                    If .Bewertung.KfW.Q_p_Prozent <= 115 And .Bewertung.KfW.HT_Prozent <= 130 Then 'KfW115
                                        If .Bewertung.KfW.Q_p_Prozent <= 100 And .Bewertung.KfW.HT_Prozent <= 115 Then 'KfW 100
                                            If .Bewertung.KfW.Q_p_Prozent <= 85 And .Bewertung.KfW.HT_Prozent <= 100 Then 'KfW 85
                                                If .Bewertung.KfW.Q_p_Prozent <= 70 And .Bewertung.KfW.HT_Prozent <= 85 Then 'KfW 70
                                                    If .Bewertung.KfW.Q_p_Prozent <= 55 And .Bewertung.KfW.HT_Prozent <= 70 Then 'KfW 55
                                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW55_Sanieren_erfuellt)
                                                    Else 'KfW70
                                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW70_Sanieren_erfuellt)
                                                    End If
                                                Else 'KfW85
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW85_Sanieren_erfuellt)
                                                End If
                                            Else 'KfW100
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW100_Sanieren_erfuellt)
                                            End If
                                        Else 'KfW115
                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW115_Sanieren_erfuellt)
                                        End If
                                    Else 'KfW130
                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW_nicht_erfuellt)
                                    End If
                            End Select
                        ' Foerderbedingungen 0 shifts both ladders upward. Reason 0 is graded 85,
                        ' 70 or 55, with HT caps 100, 85 and 70; reason 1 is graded 130 down to
                        ' 85, with caps 145 down to 100. Example for reason 0: Q_p 80 with HT 90
                        ' passes 85 but fails 70, which gives the 85 label.
                        Case 0 ' Förderung 55
                            Select Case .Wohnbau_18599.Anlass_der_Berechnung
                                Case 0
                                    If .Bewertung.KfW.Q_p_Prozent <= 85 And .Bewertung.KfW.HT_Prozent <= 100 Then 'KfW100
                                        If .Bewertung.KfW.Q_p_Prozent <= 70 And .Bewertung.KfW.HT_Prozent <= 85 Then 'KfW70
                                            If .Bewertung.KfW.Q_p_Prozent <= 55 And .Bewertung.KfW.HT_Prozent <= 70 Then 'KfW55
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW55_erfuellt)
                                            Else 'KfW70
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW70_erfuellt)
                                            End If
                                        Else 'KfW85
                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW85_erfuellt)
                                        End If
                                    Else 'KfW115
                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW_nicht_erfuellt)
                                    End If
                                Case 1
                                    ' Reason 1 example: Q_p 125 with HT 140 passes 130 (140 <=
                                    ' 145) but fails 115, so it is graded 130. Failing 130 is not
                                    ' met.
                                    If .Bewertung.KfW.Q_p_Prozent <= 130 And .Bewertung.KfW.HT_Prozent <= 145 Then 'KfW130
                                        If .Bewertung.KfW.Q_p_Prozent <= 115 And .Bewertung.KfW.HT_Prozent <= 130 Then 'KfW 115
                                            If .Bewertung.KfW.Q_p_Prozent <= 100 And .Bewertung.KfW.HT_Prozent <= 115 Then 'KfW 100
                                                If .Bewertung.KfW.Q_p_Prozent <= 85 And .Bewertung.KfW.HT_Prozent <= 100 Then 'KfW 85
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW85_Sanieren_erfuellt)
                                                Else 'KfW100
                                                    .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW100_Sanieren_erfuellt)
                                                End If
                                            Else 'KfW115
                                                .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW115_Sanieren_erfuellt)
                                            End If
                                        Else 'KfW130
                                            .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW130_Sanieren_erfuellt)
                                        End If
                                    Else 'KfW160
                                        .Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW_nicht_erfuellt)
                                    End If
                            End Select
                    End Select
            End Select

            ' The twelve EE2024 result arrays are created anew with the current counts on every
            ' call, so their shape follows VB_Anzahl_EE2024_Erzeuger and
            ' VB_Anzahl_EE2024_Energietraeger. ReDim takes upper bounds, so each dimension holds
            ' one more slot than its count, matching the 0 To loops below.
            ReDim .Bewertung.EE2024.EE2024_Q_Solarthermie(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger)
            ReDim .Bewertung.EE2024.EE2024_Q_w_Solarthermie(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger)
            ReDim .Bewertung.EE2024.EE2024_Q_h_Solarthermie(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger)
            ReDim .Bewertung.EE2024.EE2024_Anteil_Solarthermie(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger)
            ReDim .Bewertung.EE2024.EE2024_Anteil_w_Solarthermie(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger)
            ReDim .Bewertung.EE2024.EE2024_Anteil_h_Solarthermie(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger)
            ReDim .Bewertung.EE2024.EE2024_Q_Waermeerzeuger(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger)
            ReDim .Bewertung.EE2024.EE2024_Q_w_Waermeerzeuger(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger)
            ReDim .Bewertung.EE2024.EE2024_Q_h_Waermeerzeuger(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger)
            ReDim .Bewertung.EE2024.EE2024_Anteil_Waermeerzeuger(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger)
            ReDim .Bewertung.EE2024.EE2024_Anteil_w_Waermeerzeuger(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger)
            ReDim .Bewertung.EE2024.EE2024_Anteil_h_Waermeerzeuger(VB_Anzahl_EE2024_Erzeuger, VB_Anzahl_EE2024_Energietraeger)
            ' Every total, source value and percentage is zeroed. Laws and Foerderbedingungen
            ' values without an EE2024 branch below, and sources whose total is zero, therefore
            ' report 0 rather than old values.
            .Bewertung.EE2024.EE2024_Q_outg = 0
            .Bewertung.EE2024.EE2024_Q_w_outg = 0
            .Bewertung.EE2024.EE2024_Q_h_outg = 0
            .Bewertung.EE2024.EE2024_Q_outg_Sol = 0
            .Bewertung.EE2024.EE2024_Q_outg_Kessel = 0
            .Bewertung.EE2024.EE2024_Q_outg_WP_el = 0
            .Bewertung.EE2024.EE2024_Q_outg_Biomasse = 0
            .Bewertung.EE2024.EE2024_Q_outg_Waermenetz = 0
            .Bewertung.EE2024.EE2024_Q_outg_Strom = 0
            .Bewertung.EE2024.EE2024_Q_outg_Abwaerme = 0
            .Bewertung.EE2024.EE2024_Q_outg_WP_Gas = 0
            .Bewertung.EE2024.EE2024_Q_outg_WP_RLT = 0
            .Bewertung.EE2024.EE2024_Q_w_outg_Sol = 0
            .Bewertung.EE2024.EE2024_Q_w_outg_Kessel = 0
            .Bewertung.EE2024.EE2024_Q_w_outg_WP_el = 0
            .Bewertung.EE2024.EE2024_Q_w_outg_Biomasse = 0
            .Bewertung.EE2024.EE2024_Q_w_outg_Waermenetz = 0
            .Bewertung.EE2024.EE2024_Q_w_outg_Strom = 0
            .Bewertung.EE2024.EE2024_Q_w_outg_Abwaerme = 0
            .Bewertung.EE2024.EE2024_Q_w_outg_WP_Gas = 0
            .Bewertung.EE2024.EE2024_Q_w_outg_WP_RLT = 0
            .Bewertung.EE2024.EE2024_Q_h_outg_Sol = 0
            .Bewertung.EE2024.EE2024_Q_h_outg_Kessel = 0
            .Bewertung.EE2024.EE2024_Q_h_outg_WP_el = 0
            .Bewertung.EE2024.EE2024_Q_h_outg_Biomasse = 0
            .Bewertung.EE2024.EE2024_Q_h_outg_Waermenetz = 0
            .Bewertung.EE2024.EE2024_Q_h_outg_Strom = 0
            .Bewertung.EE2024.EE2024_Q_h_outg_Abwaerme = 0
            .Bewertung.EE2024.EE2024_Q_h_outg_WP_Gas = 0
            .Bewertung.EE2024.EE2024_Q_h_outg_WP_RLT = 0
            .Bewertung.EE2024.EE2024_Q_outg_Sol_Prozent = 0
            .Bewertung.EE2024.EE2024_Q_outg_Kessel_Prozent = 0
            .Bewertung.EE2024.EE2024_Q_outg_WP_el_Prozent = 0
            .Bewertung.EE2024.EE2024_Q_outg_Biomasse_Prozent = 0
            .Bewertung.EE2024.EE2024_Q_outg_Waermenetz_Prozent = 0
            .Bewertung.EE2024.EE2024_Q_outg_Strom_Prozent = 0
            .Bewertung.EE2024.EE2024_Q_outg_Abwaerme_Prozent = 0
            .Bewertung.EE2024.EE2024_Q_outg_WP_Gas_Prozent = 0
            .Bewertung.EE2024.EE2024_Q_outg_WP_RLT_Prozent = 0
            .Bewertung.EE2024.EE2024_Q_w_outg_Sol_Prozent = 0
            .Bewertung.EE2024.EE2024_Q_w_outg_Kessel_Prozent = 0
            .Bewertung.EE2024.EE2024_Q_w_outg_WP_el_Prozent = 0
            .Bewertung.EE2024.EE2024_Q_w_outg_Biomasse_Prozent = 0
            .Bewertung.EE2024.EE2024_Q_w_outg_Waermenetz_Prozent = 0
            .Bewertung.EE2024.EE2024_Q_w_outg_Strom_Prozent = 0
            .Bewertung.EE2024.EE2024_Q_w_outg_Abwaerme_Prozent = 0
            .Bewertung.EE2024.EE2024_Q_w_outg_WP_Gas_Prozent = 0
            .Bewertung.EE2024.EE2024_Q_w_outg_WP_RLT_Prozent = 0
            .Bewertung.EE2024.EE2024_Q_h_outg_Sol_Prozent = 0
            .Bewertung.EE2024.EE2024_Q_h_outg_Kessel_Prozent = 0
            .Bewertung.EE2024.EE2024_Q_h_outg_WP_el_Prozent = 0
            .Bewertung.EE2024.EE2024_Q_h_outg_Biomasse_Prozent = 0
            .Bewertung.EE2024.EE2024_Q_h_outg_Waermenetz_Prozent = 0
            .Bewertung.EE2024.EE2024_Q_h_outg_Strom_Prozent = 0
            .Bewertung.EE2024.EE2024_Q_h_outg_Abwaerme_Prozent = 0
            .Bewertung.EE2024.EE2024_Q_h_outg_WP_Gas_Prozent = 0
            .Bewertung.EE2024.EE2024_Q_h_outg_WP_RLT_Prozent = 0

            ' Every cell of the fresh arrays is set to 0 before any copy, so cells stay 0 whenever
            ' the copy branches below are not taken.
            For i_EE2024_Erzeuger = 0 To VB_Anzahl_EE2024_Erzeuger
                For i_EE2024_Energietraeger = 0 To VB_Anzahl_EE2024_Energietraeger
                    .Bewertung.EE2024.EE2024_Q_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0
                    .Bewertung.EE2024.EE2024_Q_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0
                    .Bewertung.EE2024.EE2024_Q_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0
                    'Solarthermie
                    .Bewertung.EE2024.EE2024_Anteil_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0
                    .Bewertung.EE2024.EE2024_Anteil_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0
                    .Bewertung.EE2024.EE2024_Anteil_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0
                    .Bewertung.EE2024.EE2024_Q_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0
                    .Bewertung.EE2024.EE2024_Q_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0
                    .Bewertung.EE2024.EE2024_Q_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0
                    .Bewertung.EE2024.EE2024_Anteil_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0
                    .Bewertung.EE2024.EE2024_Anteil_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0
                    .Bewertung.EE2024.EE2024_Anteil_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0
                Next i_EE2024_Energietraeger
            Next i_EE2024_Erzeuger

            ' EE2024 values are copied only under law 14 with Foerderbedingungen 11 and under law
            ' 12 with Foerderbedingungen 9 to 11. The two branches do the same steps.
            Select Case .Wohnbau_Allgemein.Energiegesetz
                Case Is = 14
                    Select Case .Wohnbau_18599.Foerderbedingungen
                        Case 11
                            ' Totals come from Wohnbau_18599. Each _h_ value is stored as the sum
                            ' of the source's _h_ and _c_ values, while the overall and _w_ values
                            ' are copied unchanged. Example: an _h_ of 8000 plus a _c_ of 500 is
                            ' stored as 8500.
                            .Bewertung.EE2024.EE2024_Q_outg = .Wohnbau_18599.EE2024_Q_outg
                            .Bewertung.EE2024.EE2024_Q_w_outg = .Wohnbau_18599.EE2024_Q_w_outg
                            .Bewertung.EE2024.EE2024_Q_h_outg = .Wohnbau_18599.EE2024_Q_h_outg + .Wohnbau_18599.EE2024_Q_c_outg
                            .Bewertung.EE2024.EE2024_Q_outg_Sol = .Wohnbau_18599.EE2024_Q_outg_Sol
                            .Bewertung.EE2024.EE2024_Q_w_outg_Sol = .Wohnbau_18599.EE2024_Q_w_outg_Sol
                            .Bewertung.EE2024.EE2024_Q_h_outg_Sol = .Wohnbau_18599.EE2024_Q_h_outg_Sol + .Wohnbau_18599.EE2024_Q_c_outg_Sol
                            .Bewertung.EE2024.EE2024_Q_outg_Kessel = .Wohnbau_18599.EE2024_Q_outg_Kessel
                            .Bewertung.EE2024.EE2024_Q_w_outg_Kessel = .Wohnbau_18599.EE2024_Q_w_outg_Kessel
                            .Bewertung.EE2024.EE2024_Q_h_outg_Kessel = .Wohnbau_18599.EE2024_Q_h_outg_Kessel + .Wohnbau_18599.EE2024_Q_c_outg_Kessel
                            .Bewertung.EE2024.EE2024_Q_outg_WP_el = .Wohnbau_18599.EE2024_Q_outg_WP_el
                            .Bewertung.EE2024.EE2024_Q_w_outg_WP_el = .Wohnbau_18599.EE2024_Q_w_outg_WP_el
                            .Bewertung.EE2024.EE2024_Q_h_outg_WP_el = .Wohnbau_18599.EE2024_Q_h_outg_WP_el + .Wohnbau_18599.EE2024_Q_c_outg_WP_el
                            .Bewertung.EE2024.EE2024_Q_outg_Biomasse = .Wohnbau_18599.EE2024_Q_outg_Biomasse
                            .Bewertung.EE2024.EE2024_Q_w_outg_Biomasse = .Wohnbau_18599.EE2024_Q_w_outg_Biomasse
                            .Bewertung.EE2024.EE2024_Q_h_outg_Biomasse = .Wohnbau_18599.EE2024_Q_h_outg_Biomasse + .Wohnbau_18599.EE2024_Q_c_outg_Biomasse
                            .Bewertung.EE2024.EE2024_Q_outg_Waermenetz = .Wohnbau_18599.EE2024_Q_outg_Waermenetz
                            .Bewertung.EE2024.EE2024_Q_w_outg_Waermenetz = .Wohnbau_18599.EE2024_Q_w_outg_Waermenetz
                            .Bewertung.EE2024.EE2024_Q_h_outg_Waermenetz = .Wohnbau_18599.EE2024_Q_h_outg_Waermenetz + .Wohnbau_18599.EE2024_Q_c_outg_Waermenetz
                            .Bewertung.EE2024.EE2024_Q_outg_Strom = .Wohnbau_18599.EE2024_Q_outg_Strom
                            .Bewertung.EE2024.EE2024_Q_w_outg_Strom = .Wohnbau_18599.EE2024_Q_w_outg_Strom
                            .Bewertung.EE2024.EE2024_Q_h_outg_Strom = .Wohnbau_18599.EE2024_Q_h_outg_Strom + .Wohnbau_18599.EE2024_Q_c_outg_Strom
                            .Bewertung.EE2024.EE2024_Q_outg_Abwaerme = .Wohnbau_18599.EE2024_Q_outg_Abwaerme
                            .Bewertung.EE2024.EE2024_Q_w_outg_Abwaerme = .Wohnbau_18599.EE2024_Q_w_outg_Abwaerme
                            .Bewertung.EE2024.EE2024_Q_h_outg_Abwaerme = .Wohnbau_18599.EE2024_Q_h_outg_Abwaerme + .Wohnbau_18599.EE2024_Q_c_outg_Abwaerme
                            .Bewertung.EE2024.EE2024_Q_outg_WP_Gas = .Wohnbau_18599.EE2024_Q_outg_WP_Gas
                            .Bewertung.EE2024.EE2024_Q_w_outg_WP_Gas = .Wohnbau_18599.EE2024_Q_w_outg_WP_Gas
                            .Bewertung.EE2024.EE2024_Q_h_outg_WP_Gas = .Wohnbau_18599.EE2024_Q_h_outg_WP_Gas + .Wohnbau_18599.EE2024_Q_c_outg_WP_Gas
                            .Bewertung.EE2024.EE2024_Q_outg_WP_RLT = .Wohnbau_18599.EE2024_Q_outg_WP_RLT
                            .Bewertung.EE2024.EE2024_Q_w_outg_WP_RLT = .Wohnbau_18599.EE2024_Q_w_outg_WP_RLT
                            .Bewertung.EE2024.EE2024_Q_h_outg_WP_RLT = .Wohnbau_18599.EE2024_Q_h_outg_WP_RLT + .Wohnbau_18599.EE2024_Q_c_outg_WP_RLT
                            ' For each generator and energy-carrier cell, the quantity arrays
                            ' follow the same _h_ plus _c_ rule, whereas every Anteil array,
                            ' including the _h_ one, is copied as is with no such sum.
                            For i_EE2024_Erzeuger = 0 To VB_Anzahl_EE2024_Erzeuger
                                For i_EE2024_Energietraeger = 0 To VB_Anzahl_EE2024_Energietraeger
                                    .Bewertung.EE2024.EE2024_Q_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .Wohnbau_18599.EE2024_Q_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                    .Bewertung.EE2024.EE2024_Q_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .Wohnbau_18599.EE2024_Q_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                    .Bewertung.EE2024.EE2024_Q_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .Wohnbau_18599.EE2024_Q_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) + .Wohnbau_18599.EE2024_Q_c_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                    'Solarthermie
                                    .Bewertung.EE2024.EE2024_Anteil_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .Wohnbau_18599.EE2024_Anteil_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                    .Bewertung.EE2024.EE2024_Anteil_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .Wohnbau_18599.EE2024_Anteil_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                    .Bewertung.EE2024.EE2024_Anteil_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .Wohnbau_18599.EE2024_Anteil_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                    .Bewertung.EE2024.EE2024_Q_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .Wohnbau_18599.EE2024_Q_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                    .Bewertung.EE2024.EE2024_Q_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .Wohnbau_18599.EE2024_Q_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                    .Bewertung.EE2024.EE2024_Q_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .Wohnbau_18599.EE2024_Q_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) + .Wohnbau_18599.EE2024_Q_c_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                    .Bewertung.EE2024.EE2024_Anteil_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .Wohnbau_18599.EE2024_Anteil_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                    .Bewertung.EE2024.EE2024_Anteil_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .Wohnbau_18599.EE2024_Anteil_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                    .Bewertung.EE2024.EE2024_Anteil_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .Wohnbau_18599.EE2024_Anteil_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                Next i_EE2024_Energietraeger
                            Next i_EE2024_Erzeuger

                            ' Each source's share of the overall total, in percent. Example: Sol
                            ' 2500 of 10000 gives 25. The > 0 test keeps the division away from a
                            ' zero total. The _w_ and _h_ blocks sit inside this test, so if the
                            ' overall total is 0 their percentages stay 0 even when their own
                            ' totals are positive.
                            If .Bewertung.EE2024.EE2024_Q_outg > 0 Then
                                .Bewertung.EE2024.EE2024_Q_outg_Sol_Prozent = .Bewertung.EE2024.EE2024_Q_outg_Sol / .Bewertung.EE2024.EE2024_Q_outg * 100
                                .Bewertung.EE2024.EE2024_Q_outg_Kessel_Prozent = .Bewertung.EE2024.EE2024_Q_outg_Kessel / .Bewertung.EE2024.EE2024_Q_outg * 100
                                .Bewertung.EE2024.EE2024_Q_outg_WP_el_Prozent = .Bewertung.EE2024.EE2024_Q_outg_WP_el / .Bewertung.EE2024.EE2024_Q_outg * 100
                                .Bewertung.EE2024.EE2024_Q_outg_Biomasse_Prozent = .Bewertung.EE2024.EE2024_Q_outg_Biomasse / .Bewertung.EE2024.EE2024_Q_outg * 100
                                .Bewertung.EE2024.EE2024_Q_outg_Waermenetz_Prozent = .Bewertung.EE2024.EE2024_Q_outg_Waermenetz / .Bewertung.EE2024.EE2024_Q_outg * 100
                                .Bewertung.EE2024.EE2024_Q_outg_Strom_Prozent = .Bewertung.EE2024.EE2024_Q_outg_Strom / .Bewertung.EE2024.EE2024_Q_outg * 100
                                .Bewertung.EE2024.EE2024_Q_outg_Abwaerme_Prozent = .Bewertung.EE2024.EE2024_Q_outg_Abwaerme / .Bewertung.EE2024.EE2024_Q_outg * 100
                                .Bewertung.EE2024.EE2024_Q_outg_WP_Gas_Prozent = .Bewertung.EE2024.EE2024_Q_outg_WP_Gas / .Bewertung.EE2024.EE2024_Q_outg * 100
                                .Bewertung.EE2024.EE2024_Q_outg_WP_RLT_Prozent = .Bewertung.EE2024.EE2024_Q_outg_WP_RLT / .Bewertung.EE2024.EE2024_Q_outg * 100

                                ' Shares against the _w_ total, with their own zero test.
                                If .Bewertung.EE2024.EE2024_Q_w_outg > 0 Then
                                    .Bewertung.EE2024.EE2024_Q_w_outg_Sol_Prozent = .Bewertung.EE2024.EE2024_Q_w_outg_Sol / .Bewertung.EE2024.EE2024_Q_w_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_w_outg_Kessel_Prozent = .Bewertung.EE2024.EE2024_Q_w_outg_Kessel / .Bewertung.EE2024.EE2024_Q_w_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_w_outg_WP_el_Prozent = .Bewertung.EE2024.EE2024_Q_w_outg_WP_el / .Bewertung.EE2024.EE2024_Q_w_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_w_outg_Biomasse_Prozent = .Bewertung.EE2024.EE2024_Q_w_outg_Biomasse / .Bewertung.EE2024.EE2024_Q_w_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_w_outg_Waermenetz_Prozent = .Bewertung.EE2024.EE2024_Q_w_outg_Waermenetz / .Bewertung.EE2024.EE2024_Q_w_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_w_outg_Strom_Prozent = .Bewertung.EE2024.EE2024_Q_w_outg_Strom / .Bewertung.EE2024.EE2024_Q_w_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_w_outg_Abwaerme_Prozent = .Bewertung.EE2024.EE2024_Q_w_outg_Abwaerme / .Bewertung.EE2024.EE2024_Q_w_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_w_outg_WP_Gas_Prozent = .Bewertung.EE2024.EE2024_Q_w_outg_WP_Gas / .Bewertung.EE2024.EE2024_Q_w_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_w_outg_WP_RLT_Prozent = .Bewertung.EE2024.EE2024_Q_w_outg_WP_RLT / .Bewertung.EE2024.EE2024_Q_w_outg * 100
                                End If

                                ' Shares against the combined _h_ total. Each numerator also
                                ' includes its source's _c_ part, so numerator and denominator are
                                ' built the same way.
                                If .Bewertung.EE2024.EE2024_Q_h_outg > 0 Then
                                    .Bewertung.EE2024.EE2024_Q_h_outg_Sol_Prozent = .Bewertung.EE2024.EE2024_Q_h_outg_Sol / .Bewertung.EE2024.EE2024_Q_h_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_h_outg_Kessel_Prozent = .Bewertung.EE2024.EE2024_Q_h_outg_Kessel / .Bewertung.EE2024.EE2024_Q_h_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_h_outg_WP_el_Prozent = .Bewertung.EE2024.EE2024_Q_h_outg_WP_el / .Bewertung.EE2024.EE2024_Q_h_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_h_outg_Biomasse_Prozent = .Bewertung.EE2024.EE2024_Q_h_outg_Biomasse / .Bewertung.EE2024.EE2024_Q_h_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_h_outg_Waermenetz_Prozent = .Bewertung.EE2024.EE2024_Q_h_outg_Waermenetz / .Bewertung.EE2024.EE2024_Q_h_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_h_outg_Strom_Prozent = .Bewertung.EE2024.EE2024_Q_h_outg_Strom / .Bewertung.EE2024.EE2024_Q_h_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_h_outg_Abwaerme_Prozent = .Bewertung.EE2024.EE2024_Q_h_outg_Abwaerme / .Bewertung.EE2024.EE2024_Q_h_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_h_outg_WP_Gas_Prozent = .Bewertung.EE2024.EE2024_Q_h_outg_WP_Gas / .Bewertung.EE2024.EE2024_Q_h_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_h_outg_WP_RLT_Prozent = .Bewertung.EE2024.EE2024_Q_h_outg_WP_RLT / .Bewertung.EE2024.EE2024_Q_h_outg * 100
                                End If
                            End If

                            ' WGRZ is the next row of Angaben_erneuerbare_Energien_65EE_Regel to
                            ' write and starts at 1, so row 0 is never written here. The target
                            ' array needs a row for every nonzero cell listed, and rows after the
                            ' last one written keep their earlier content.
                            Dim WGRZ As Integer = 1
                            ' Which arrays fill the rows depends on fuer_Heizung and
                            ' fuer_Warmwasser: both true uses the overall arrays, heating alone
                            ' the _h_ arrays, warm water alone the _w_ arrays. The three
                            ' conditions exclude each other, and when both are false no row is
                            ' written.
                            If .ErneuerbareEnergien_ab_2024.fuer_Heizung = True And .ErneuerbareEnergien_ab_2024.fuer_Warmwasser = True Then
                                For i_EE2024_Erzeuger = 0 To VB_Anzahl_EE2024_Erzeuger
                                    For i_EE2024_Energietraeger = 0 To VB_Anzahl_EE2024_Energietraeger
                                        ' Cells with a zero quantity fall into the empty Then
                                        ' part; only the Else writes a row. Scanning runs with the
                                        ' generator index outer and the carrier index inner.
                                        ' Example: nonzero Waermeerzeuger cells (0,2) and (3,1)
                                        ' plus a nonzero Solarthermie cell (1,0) become rows 1, 2
                                        ' and 3 in that order.
                                        If .Bewertung.EE2024.EE2024_Q_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0 Then
                                        Else
                                            ' Both captions are looked up in VB_Konstante with the
                                            ' same two indices, so the caption lists must reach at
                                            ' least the counts used for the arrays.
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Waermeerzeuger_Bauweise_18599_Text = VB_Konstante.EE2024_Erzeuger(i_EE2024_Erzeuger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Art_der_Nutzung_erneuerbaren_Energie_Text = VB_Konstante.EE2024_Energietraeger(i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Deckungsanteil = .Bewertung.EE2024.EE2024_Anteil_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            ' Anteil_der_Pflichterfuellung_Anlage is fixed at 100
                                            ' for every row. Deckungsanteil,
                                            ' Anteil_der_Pflichterfuellung_Gesamt and
                                            ' Anteil_EE_Anlage all receive the cell's one Anteil
                                            ' value.
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_der_Pflichterfuellung_Anlage = 100
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_der_Pflichterfuellung_Gesamt = .Bewertung.EE2024.EE2024_Anteil_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_EE_Anlage = .Bewertung.EE2024.EE2024_Anteil_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            ' Advancing only after a row is written keeps the rows
                                            ' contiguous, with no gaps for skipped zero cells.
                                            WGRZ = WGRZ + 1
                                        End If
                                    Next i_EE2024_Energietraeger
                                Next i_EE2024_Erzeuger
                                ' The second pass appends the Solarthermie cells after all
                                ' Waermeerzeuger rows, continuing the same WGRZ count.
                                For i_EE2024_Erzeuger = 0 To VB_Anzahl_EE2024_Erzeuger
                                    For i_EE2024_Energietraeger = 0 To VB_Anzahl_EE2024_Energietraeger
                                        If .Bewertung.EE2024.EE2024_Q_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0 Then
                                        Else
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Waermeerzeuger_Bauweise_18599_Text = VB_Konstante.EE2024_Erzeuger(i_EE2024_Erzeuger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Art_der_Nutzung_erneuerbaren_Energie_Text = VB_Konstante.EE2024_Energietraeger(i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Deckungsanteil = .Bewertung.EE2024.EE2024_Anteil_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_der_Pflichterfuellung_Anlage = 100
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_der_Pflichterfuellung_Gesamt = .Bewertung.EE2024.EE2024_Anteil_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_EE_Anlage = .Bewertung.EE2024.EE2024_Anteil_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            WGRZ = WGRZ + 1
                                        End If
                                    Next i_EE2024_Energietraeger
                                Next i_EE2024_Erzeuger
                            End If
                            ' Heating only: a cell is listed when its _h_ quantity is nonzero, and
                            ' its row takes the _h_ Anteil. Because the _h_ quantity includes the
                            ' _c_ part, a cell whose _c_ part alone is nonzero is listed as well.
                            If .ErneuerbareEnergien_ab_2024.fuer_Heizung = True And .ErneuerbareEnergien_ab_2024.fuer_Warmwasser = False Then
                                For i_EE2024_Erzeuger = 0 To VB_Anzahl_EE2024_Erzeuger
                                    For i_EE2024_Energietraeger = 0 To VB_Anzahl_EE2024_Energietraeger
                                        If .Bewertung.EE2024.EE2024_Q_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0 Then
                                        Else
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Waermeerzeuger_Bauweise_18599_Text = VB_Konstante.EE2024_Erzeuger(i_EE2024_Erzeuger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Art_der_Nutzung_erneuerbaren_Energie_Text = VB_Konstante.EE2024_Energietraeger(i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Deckungsanteil = .Bewertung.EE2024.EE2024_Anteil_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_der_Pflichterfuellung_Anlage = 100
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_der_Pflichterfuellung_Gesamt = .Bewertung.EE2024.EE2024_Anteil_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_EE_Anlage = .Bewertung.EE2024.EE2024_Anteil_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            WGRZ = WGRZ + 1
                                        End If
                                    Next i_EE2024_Energietraeger
                                Next i_EE2024_Erzeuger
                                For i_EE2024_Erzeuger = 0 To VB_Anzahl_EE2024_Erzeuger
                                    For i_EE2024_Energietraeger = 0 To VB_Anzahl_EE2024_Energietraeger
                                        ' Solarthermie cells for heating only, chosen by the
                                        ' combined _h_ quantity and appended after the
                                        ' Waermeerzeuger rows.
                                        If .Bewertung.EE2024.EE2024_Q_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0 Then
                                        Else
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Waermeerzeuger_Bauweise_18599_Text = VB_Konstante.EE2024_Erzeuger(i_EE2024_Erzeuger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Art_der_Nutzung_erneuerbaren_Energie_Text = VB_Konstante.EE2024_Energietraeger(i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Deckungsanteil = .Bewertung.EE2024.EE2024_Anteil_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_der_Pflichterfuellung_Anlage = 100
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_der_Pflichterfuellung_Gesamt = .Bewertung.EE2024.EE2024_Anteil_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_EE_Anlage = .Bewertung.EE2024.EE2024_Anteil_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            WGRZ = WGRZ + 1
                                        End If
                                    Next i_EE2024_Energietraeger
                                Next i_EE2024_Erzeuger
                            End If
                            ' Warm water only: the same two passes using the _w_ quantities to
                            ' pick cells and the _w_ Anteil values for the rows.
                            If .ErneuerbareEnergien_ab_2024.fuer_Heizung = False And .ErneuerbareEnergien_ab_2024.fuer_Warmwasser = True Then
                                For i_EE2024_Erzeuger = 0 To VB_Anzahl_EE2024_Erzeuger
                                    For i_EE2024_Energietraeger = 0 To VB_Anzahl_EE2024_Energietraeger
                                        If .Bewertung.EE2024.EE2024_Q_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0 Then
                                        Else
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Waermeerzeuger_Bauweise_18599_Text = VB_Konstante.EE2024_Erzeuger(i_EE2024_Erzeuger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Art_der_Nutzung_erneuerbaren_Energie_Text = VB_Konstante.EE2024_Energietraeger(i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Deckungsanteil = .Bewertung.EE2024.EE2024_Anteil_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_der_Pflichterfuellung_Anlage = 100
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_der_Pflichterfuellung_Gesamt = .Bewertung.EE2024.EE2024_Anteil_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_EE_Anlage = .Bewertung.EE2024.EE2024_Anteil_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            WGRZ = WGRZ + 1
                                        End If
                                    Next i_EE2024_Energietraeger
                                Next i_EE2024_Erzeuger
                                For i_EE2024_Erzeuger = 0 To VB_Anzahl_EE2024_Erzeuger
                                    For i_EE2024_Energietraeger = 0 To VB_Anzahl_EE2024_Energietraeger
                                        If .Bewertung.EE2024.EE2024_Q_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0 Then
                                        Else
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Waermeerzeuger_Bauweise_18599_Text = VB_Konstante.EE2024_Erzeuger(i_EE2024_Erzeuger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Art_der_Nutzung_erneuerbaren_Energie_Text = VB_Konstante.EE2024_Energietraeger(i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Deckungsanteil = .Bewertung.EE2024.EE2024_Anteil_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_der_Pflichterfuellung_Anlage = 100
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_der_Pflichterfuellung_Gesamt = .Bewertung.EE2024.EE2024_Anteil_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_EE_Anlage = .Bewertung.EE2024.EE2024_Anteil_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            WGRZ = WGRZ + 1
                                        End If
                                    Next i_EE2024_Energietraeger
                                Next i_EE2024_Erzeuger
                            End If
                    End Select

                ' The law 12 branch accepts Foerderbedingungen 9, 10 and 11 and performs the same
                ' copy, percentage and row-listing steps as the law 14 branch, which accepts only
                ' 11.
                Case Is = 12
                    Select Case .Wohnbau_18599.Foerderbedingungen
                        Case 9 To 11
                            .Bewertung.EE2024.EE2024_Q_outg = .Wohnbau_18599.EE2024_Q_outg
                            .Bewertung.EE2024.EE2024_Q_w_outg = .Wohnbau_18599.EE2024_Q_w_outg
                            ' As under law 14, the _h_ total adds the _c_ total, and the overall
                            ' and _w_ totals are copied unchanged.
                            .Bewertung.EE2024.EE2024_Q_h_outg = .Wohnbau_18599.EE2024_Q_h_outg + .Wohnbau_18599.EE2024_Q_c_outg
                            .Bewertung.EE2024.EE2024_Q_outg_Sol = .Wohnbau_18599.EE2024_Q_outg_Sol
                            .Bewertung.EE2024.EE2024_Q_w_outg_Sol = .Wohnbau_18599.EE2024_Q_w_outg_Sol
                            .Bewertung.EE2024.EE2024_Q_h_outg_Sol = .Wohnbau_18599.EE2024_Q_h_outg_Sol + .Wohnbau_18599.EE2024_Q_c_outg_Sol
                            .Bewertung.EE2024.EE2024_Q_outg_Kessel = .Wohnbau_18599.EE2024_Q_outg_Kessel
                            .Bewertung.EE2024.EE2024_Q_w_outg_Kessel = .Wohnbau_18599.EE2024_Q_w_outg_Kessel
                            .Bewertung.EE2024.EE2024_Q_h_outg_Kessel = .Wohnbau_18599.EE2024_Q_h_outg_Kessel + .Wohnbau_18599.EE2024_Q_c_outg_Kessel
                            .Bewertung.EE2024.EE2024_Q_outg_WP_el = .Wohnbau_18599.EE2024_Q_outg_WP_el
                            .Bewertung.EE2024.EE2024_Q_w_outg_WP_el = .Wohnbau_18599.EE2024_Q_w_outg_WP_el
                            .Bewertung.EE2024.EE2024_Q_h_outg_WP_el = .Wohnbau_18599.EE2024_Q_h_outg_WP_el + .Wohnbau_18599.EE2024_Q_c_outg_WP_el
                            .Bewertung.EE2024.EE2024_Q_outg_Biomasse = .Wohnbau_18599.EE2024_Q_outg_Biomasse
                            .Bewertung.EE2024.EE2024_Q_w_outg_Biomasse = .Wohnbau_18599.EE2024_Q_w_outg_Biomasse
                            .Bewertung.EE2024.EE2024_Q_h_outg_Biomasse = .Wohnbau_18599.EE2024_Q_h_outg_Biomasse + .Wohnbau_18599.EE2024_Q_c_outg_Biomasse
                            .Bewertung.EE2024.EE2024_Q_outg_Waermenetz = .Wohnbau_18599.EE2024_Q_outg_Waermenetz
                            .Bewertung.EE2024.EE2024_Q_w_outg_Waermenetz = .Wohnbau_18599.EE2024_Q_w_outg_Waermenetz
                            .Bewertung.EE2024.EE2024_Q_h_outg_Waermenetz = .Wohnbau_18599.EE2024_Q_h_outg_Waermenetz + .Wohnbau_18599.EE2024_Q_c_outg_Waermenetz
                            .Bewertung.EE2024.EE2024_Q_outg_Strom = .Wohnbau_18599.EE2024_Q_outg_Strom
                            .Bewertung.EE2024.EE2024_Q_w_outg_Strom = .Wohnbau_18599.EE2024_Q_w_outg_Strom
                            .Bewertung.EE2024.EE2024_Q_h_outg_Strom = .Wohnbau_18599.EE2024_Q_h_outg_Strom + .Wohnbau_18599.EE2024_Q_c_outg_Strom
                            .Bewertung.EE2024.EE2024_Q_outg_Abwaerme = .Wohnbau_18599.EE2024_Q_outg_Abwaerme
                            .Bewertung.EE2024.EE2024_Q_w_outg_Abwaerme = .Wohnbau_18599.EE2024_Q_w_outg_Abwaerme
                            .Bewertung.EE2024.EE2024_Q_h_outg_Abwaerme = .Wohnbau_18599.EE2024_Q_h_outg_Abwaerme + .Wohnbau_18599.EE2024_Q_c_outg_Abwaerme
                            .Bewertung.EE2024.EE2024_Q_outg_WP_Gas = .Wohnbau_18599.EE2024_Q_outg_WP_Gas
                            .Bewertung.EE2024.EE2024_Q_w_outg_WP_Gas = .Wohnbau_18599.EE2024_Q_w_outg_WP_Gas
                            .Bewertung.EE2024.EE2024_Q_h_outg_WP_Gas = .Wohnbau_18599.EE2024_Q_h_outg_WP_Gas + .Wohnbau_18599.EE2024_Q_c_outg_WP_Gas
                            .Bewertung.EE2024.EE2024_Q_outg_WP_RLT = .Wohnbau_18599.EE2024_Q_outg_WP_RLT
                            .Bewertung.EE2024.EE2024_Q_w_outg_WP_RLT = .Wohnbau_18599.EE2024_Q_w_outg_WP_RLT
                            .Bewertung.EE2024.EE2024_Q_h_outg_WP_RLT = .Wohnbau_18599.EE2024_Q_h_outg_WP_RLT + .Wohnbau_18599.EE2024_Q_c_outg_WP_RLT

                            ' Cell-wise copy with the same rule: quantities for _h_ add _c_, and
                            ' all Anteil arrays are copied as is.
                            For i_EE2024_Erzeuger = 0 To VB_Anzahl_EE2024_Erzeuger
                                For i_EE2024_Energietraeger = 0 To VB_Anzahl_EE2024_Energietraeger
                                    .Bewertung.EE2024.EE2024_Q_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .Wohnbau_18599.EE2024_Q_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                    .Bewertung.EE2024.EE2024_Q_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .Wohnbau_18599.EE2024_Q_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                    .Bewertung.EE2024.EE2024_Q_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .Wohnbau_18599.EE2024_Q_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) + .Wohnbau_18599.EE2024_Q_c_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                    'Solarthermie
                                    .Bewertung.EE2024.EE2024_Anteil_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .Wohnbau_18599.EE2024_Anteil_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                    .Bewertung.EE2024.EE2024_Anteil_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .Wohnbau_18599.EE2024_Anteil_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                    .Bewertung.EE2024.EE2024_Anteil_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .Wohnbau_18599.EE2024_Anteil_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                    .Bewertung.EE2024.EE2024_Q_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .Wohnbau_18599.EE2024_Q_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                    .Bewertung.EE2024.EE2024_Q_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .Wohnbau_18599.EE2024_Q_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                    .Bewertung.EE2024.EE2024_Q_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .Wohnbau_18599.EE2024_Q_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) + .Wohnbau_18599.EE2024_Q_c_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                    .Bewertung.EE2024.EE2024_Anteil_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .Wohnbau_18599.EE2024_Anteil_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                    .Bewertung.EE2024.EE2024_Anteil_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .Wohnbau_18599.EE2024_Anteil_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                    .Bewertung.EE2024.EE2024_Anteil_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = .Wohnbau_18599.EE2024_Anteil_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                Next i_EE2024_Energietraeger
                            Next i_EE2024_Erzeuger

                            ' The percentages use the same nesting as under law 14: the _w_ and
                            ' _h_ shares are computed only when the overall total is positive.
                            If .Bewertung.EE2024.EE2024_Q_outg > 0 Then
                                .Bewertung.EE2024.EE2024_Q_outg_Sol_Prozent = .Bewertung.EE2024.EE2024_Q_outg_Sol / .Bewertung.EE2024.EE2024_Q_outg * 100
                                .Bewertung.EE2024.EE2024_Q_outg_Kessel_Prozent = .Bewertung.EE2024.EE2024_Q_outg_Kessel / .Bewertung.EE2024.EE2024_Q_outg * 100
                                .Bewertung.EE2024.EE2024_Q_outg_WP_el_Prozent = .Bewertung.EE2024.EE2024_Q_outg_WP_el / .Bewertung.EE2024.EE2024_Q_outg * 100
                                .Bewertung.EE2024.EE2024_Q_outg_Biomasse_Prozent = .Bewertung.EE2024.EE2024_Q_outg_Biomasse / .Bewertung.EE2024.EE2024_Q_outg * 100
                                .Bewertung.EE2024.EE2024_Q_outg_Waermenetz_Prozent = .Bewertung.EE2024.EE2024_Q_outg_Waermenetz / .Bewertung.EE2024.EE2024_Q_outg * 100
                                .Bewertung.EE2024.EE2024_Q_outg_Strom_Prozent = .Bewertung.EE2024.EE2024_Q_outg_Strom / .Bewertung.EE2024.EE2024_Q_outg * 100
                                .Bewertung.EE2024.EE2024_Q_outg_Abwaerme_Prozent = .Bewertung.EE2024.EE2024_Q_outg_Abwaerme / .Bewertung.EE2024.EE2024_Q_outg * 100
                                .Bewertung.EE2024.EE2024_Q_outg_WP_Gas_Prozent = .Bewertung.EE2024.EE2024_Q_outg_WP_Gas / .Bewertung.EE2024.EE2024_Q_outg * 100
                                .Bewertung.EE2024.EE2024_Q_outg_WP_RLT_Prozent = .Bewertung.EE2024.EE2024_Q_outg_WP_RLT / .Bewertung.EE2024.EE2024_Q_outg * 100

                                If .Bewertung.EE2024.EE2024_Q_w_outg > 0 Then
                                    .Bewertung.EE2024.EE2024_Q_w_outg_Sol_Prozent = .Bewertung.EE2024.EE2024_Q_w_outg_Sol / .Bewertung.EE2024.EE2024_Q_w_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_w_outg_Kessel_Prozent = .Bewertung.EE2024.EE2024_Q_w_outg_Kessel / .Bewertung.EE2024.EE2024_Q_w_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_w_outg_WP_el_Prozent = .Bewertung.EE2024.EE2024_Q_w_outg_WP_el / .Bewertung.EE2024.EE2024_Q_w_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_w_outg_Biomasse_Prozent = .Bewertung.EE2024.EE2024_Q_w_outg_Biomasse / .Bewertung.EE2024.EE2024_Q_w_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_w_outg_Waermenetz_Prozent = .Bewertung.EE2024.EE2024_Q_w_outg_Waermenetz / .Bewertung.EE2024.EE2024_Q_w_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_w_outg_Strom_Prozent = .Bewertung.EE2024.EE2024_Q_w_outg_Strom / .Bewertung.EE2024.EE2024_Q_w_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_w_outg_Abwaerme_Prozent = .Bewertung.EE2024.EE2024_Q_w_outg_Abwaerme / .Bewertung.EE2024.EE2024_Q_w_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_w_outg_WP_Gas_Prozent = .Bewertung.EE2024.EE2024_Q_w_outg_WP_Gas / .Bewertung.EE2024.EE2024_Q_w_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_w_outg_WP_RLT_Prozent = .Bewertung.EE2024.EE2024_Q_w_outg_WP_RLT / .Bewertung.EE2024.EE2024_Q_w_outg * 100
                                End If

                                If .Bewertung.EE2024.EE2024_Q_h_outg > 0 Then
                                    .Bewertung.EE2024.EE2024_Q_h_outg_Sol_Prozent = .Bewertung.EE2024.EE2024_Q_h_outg_Sol / .Bewertung.EE2024.EE2024_Q_h_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_h_outg_Kessel_Prozent = .Bewertung.EE2024.EE2024_Q_h_outg_Kessel / .Bewertung.EE2024.EE2024_Q_h_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_h_outg_WP_el_Prozent = .Bewertung.EE2024.EE2024_Q_h_outg_WP_el / .Bewertung.EE2024.EE2024_Q_h_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_h_outg_Biomasse_Prozent = .Bewertung.EE2024.EE2024_Q_h_outg_Biomasse / .Bewertung.EE2024.EE2024_Q_h_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_h_outg_Waermenetz_Prozent = .Bewertung.EE2024.EE2024_Q_h_outg_Waermenetz / .Bewertung.EE2024.EE2024_Q_h_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_h_outg_Strom_Prozent = .Bewertung.EE2024.EE2024_Q_h_outg_Strom / .Bewertung.EE2024.EE2024_Q_h_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_h_outg_Abwaerme_Prozent = .Bewertung.EE2024.EE2024_Q_h_outg_Abwaerme / .Bewertung.EE2024.EE2024_Q_h_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_h_outg_WP_Gas_Prozent = .Bewertung.EE2024.EE2024_Q_h_outg_WP_Gas / .Bewertung.EE2024.EE2024_Q_h_outg * 100
                                    .Bewertung.EE2024.EE2024_Q_h_outg_WP_RLT_Prozent = .Bewertung.EE2024.EE2024_Q_h_outg_WP_RLT / .Bewertung.EE2024.EE2024_Q_h_outg * 100
                                End If
                            End If

                            ' WGRZ is declared again. Each Case body is its own block scope in
                            ' Visual Basic, so this variable is separate from the one in the law
                            ' 14 branch and again starts at row 1.
                            Dim WGRZ As Integer = 1
                            ' Both flags true: Waermeerzeuger cells first, then Solarthermie
                            ' cells, chosen and filled from the overall arrays.
                            If .ErneuerbareEnergien_ab_2024.fuer_Heizung = True And .ErneuerbareEnergien_ab_2024.fuer_Warmwasser = True Then
                                For i_EE2024_Erzeuger = 0 To VB_Anzahl_EE2024_Erzeuger
                                    For i_EE2024_Energietraeger = 0 To VB_Anzahl_EE2024_Energietraeger
                                        If .Bewertung.EE2024.EE2024_Q_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0 Then
                                        Else
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Waermeerzeuger_Bauweise_18599_Text = VB_Konstante.EE2024_Erzeuger(i_EE2024_Erzeuger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Art_der_Nutzung_erneuerbaren_Energie_Text = VB_Konstante.EE2024_Energietraeger(i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Deckungsanteil = .Bewertung.EE2024.EE2024_Anteil_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_der_Pflichterfuellung_Anlage = 100
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_der_Pflichterfuellung_Gesamt = .Bewertung.EE2024.EE2024_Anteil_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_EE_Anlage = .Bewertung.EE2024.EE2024_Anteil_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            WGRZ = WGRZ + 1
                                        End If
                                    Next i_EE2024_Energietraeger
                                Next i_EE2024_Erzeuger
                                For i_EE2024_Erzeuger = 0 To VB_Anzahl_EE2024_Erzeuger
                                    For i_EE2024_Energietraeger = 0 To VB_Anzahl_EE2024_Energietraeger
                                        If .Bewertung.EE2024.EE2024_Q_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0 Then
                                        Else
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Waermeerzeuger_Bauweise_18599_Text = VB_Konstante.EE2024_Erzeuger(i_EE2024_Erzeuger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Art_der_Nutzung_erneuerbaren_Energie_Text = VB_Konstante.EE2024_Energietraeger(i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Deckungsanteil = .Bewertung.EE2024.EE2024_Anteil_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_der_Pflichterfuellung_Anlage = 100
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_der_Pflichterfuellung_Gesamt = .Bewertung.EE2024.EE2024_Anteil_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_EE_Anlage = .Bewertung.EE2024.EE2024_Anteil_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            WGRZ = WGRZ + 1
                                        End If
                                    Next i_EE2024_Energietraeger
                                Next i_EE2024_Erzeuger
                            End If
                            ' Heating only, using the _h_ arrays for both the selection and the
                            ' values.
                            If .ErneuerbareEnergien_ab_2024.fuer_Heizung = True And .ErneuerbareEnergien_ab_2024.fuer_Warmwasser = False Then
                                For i_EE2024_Erzeuger = 0 To VB_Anzahl_EE2024_Erzeuger
                                    For i_EE2024_Energietraeger = 0 To VB_Anzahl_EE2024_Energietraeger
                                        If .Bewertung.EE2024.EE2024_Q_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0 Then
                                        Else
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Waermeerzeuger_Bauweise_18599_Text = VB_Konstante.EE2024_Erzeuger(i_EE2024_Erzeuger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Art_der_Nutzung_erneuerbaren_Energie_Text = VB_Konstante.EE2024_Energietraeger(i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Deckungsanteil = .Bewertung.EE2024.EE2024_Anteil_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_der_Pflichterfuellung_Anlage = 100
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_der_Pflichterfuellung_Gesamt = .Bewertung.EE2024.EE2024_Anteil_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_EE_Anlage = .Bewertung.EE2024.EE2024_Anteil_h_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            WGRZ = WGRZ + 1
                                        End If
                                    Next i_EE2024_Energietraeger
                                Next i_EE2024_Erzeuger
                                For i_EE2024_Erzeuger = 0 To VB_Anzahl_EE2024_Erzeuger
                                    For i_EE2024_Energietraeger = 0 To VB_Anzahl_EE2024_Energietraeger
                                        If .Bewertung.EE2024.EE2024_Q_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0 Then
                                        Else
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Waermeerzeuger_Bauweise_18599_Text = VB_Konstante.EE2024_Erzeuger(i_EE2024_Erzeuger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Art_der_Nutzung_erneuerbaren_Energie_Text = VB_Konstante.EE2024_Energietraeger(i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Deckungsanteil = .Bewertung.EE2024.EE2024_Anteil_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_der_Pflichterfuellung_Anlage = 100
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_der_Pflichterfuellung_Gesamt = .Bewertung.EE2024.EE2024_Anteil_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_EE_Anlage = .Bewertung.EE2024.EE2024_Anteil_h_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            WGRZ = WGRZ + 1
                                        End If
                                    Next i_EE2024_Energietraeger
                                Next i_EE2024_Erzeuger
                            End If
                            ' Warm water only, using the _w_ arrays for both the selection and the
                            ' values.
                            If .ErneuerbareEnergien_ab_2024.fuer_Heizung = False And .ErneuerbareEnergien_ab_2024.fuer_Warmwasser = True Then
                                For i_EE2024_Erzeuger = 0 To VB_Anzahl_EE2024_Erzeuger
                                    For i_EE2024_Energietraeger = 0 To VB_Anzahl_EE2024_Energietraeger
                                        If .Bewertung.EE2024.EE2024_Q_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0 Then
                                        Else
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Waermeerzeuger_Bauweise_18599_Text = VB_Konstante.EE2024_Erzeuger(i_EE2024_Erzeuger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Art_der_Nutzung_erneuerbaren_Energie_Text = VB_Konstante.EE2024_Energietraeger(i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Deckungsanteil = .Bewertung.EE2024.EE2024_Anteil_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_der_Pflichterfuellung_Anlage = 100
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_der_Pflichterfuellung_Gesamt = .Bewertung.EE2024.EE2024_Anteil_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_EE_Anlage = .Bewertung.EE2024.EE2024_Anteil_w_Waermeerzeuger(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            WGRZ = WGRZ + 1
                                        End If
                                    Next i_EE2024_Energietraeger
                                Next i_EE2024_Erzeuger
                                For i_EE2024_Erzeuger = 0 To VB_Anzahl_EE2024_Erzeuger
                                    For i_EE2024_Energietraeger = 0 To VB_Anzahl_EE2024_Energietraeger
                                        If .Bewertung.EE2024.EE2024_Q_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger) = 0 Then
                                        Else
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Waermeerzeuger_Bauweise_18599_Text = VB_Konstante.EE2024_Erzeuger(i_EE2024_Erzeuger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Art_der_Nutzung_erneuerbaren_Energie_Text = VB_Konstante.EE2024_Energietraeger(i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Deckungsanteil = .Bewertung.EE2024.EE2024_Anteil_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_der_Pflichterfuellung_Anlage = 100
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_der_Pflichterfuellung_Gesamt = .Bewertung.EE2024.EE2024_Anteil_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            .ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(WGRZ).Anteil_EE_Anlage = .Bewertung.EE2024.EE2024_Anteil_w_Solarthermie(i_EE2024_Erzeuger, i_EE2024_Energietraeger)
                                            WGRZ = WGRZ + 1
                                        End If
                                    Next i_EE2024_Energietraeger
                                Next i_EE2024_Erzeuger
                            End If
                    End Select
            End Select

            ' KfW
            .Bewertung.KfW.EE_Klasse_Q_outg_Jahr = 0
            ' EE_Klasse totals and percentages are cleared on every call, so combinations without
            ' a branch below, and a zero total, report 0.
            .Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr = 0
            .Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr = 0
            .Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr = 0
            .Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr = 0
            .Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Jahr = 0
            .Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Jahr = 0
            .Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Jahr = 0
            .Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr = 0
            .Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr = 0

            .Bewertung.KfW.EE_Klasse_Q_Solarthermie_Prozent = 0
            .Bewertung.KfW.EE_Klasse_Q_Geothermie_Prozent = 0
            .Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Prozent = 0
            .Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Prozent = 0
            .Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Prozent = 0
            .Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Prozent = 0
            .Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Prozent = 0
            .Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Prozent = 0

            ' EE_Klasse figures are filled under law 14 for Foerderbedingungen 6, 7 and 11, and
            ' under laws 8, 10 and 12 for 6 to 11. Laws 6 and 5 are not listed, so their EE_Klasse
            ' values stay 0.
            Select Case .Wohnbau_Allgemein.Energiegesetz
                Case Is = 14
                    Select Case .Wohnbau_18599.Foerderbedingungen
                        Case 6, 7
                            ' Each EE_Klasse series of Wohnbau_18599 is passed through Jahressumme
                            ' from Modul_Berechnung_Nichtwohnbau_18599, and each result is stored
                            ' in the matching _Jahr field.
                            .Bewertung.KfW.EE_Klasse_Q_outg_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_outg)
                            .Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_Solarthermie)
                            .Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_Geothermie)
                            .Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_Umweltwaerme)
                            .Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_Abwaermeabwasser)
                            .Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_FesteBiomasse)
                            .Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_GasfoermigeBiomasse)
                            .Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_Fernwaerme)
                            ' The value without the PV deduction is the raw Q_p.Jahr. The
                            ' comparison value comes from Bewertung.Strom_Q_p_vorh_EE_Klasse,
                            ' which this routine reads but does not set.
                            .Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr = .Wohnbau_18599.Q_p.Jahr
                            .Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Bewertung.Strom_Q_p_vorh_EE_Klasse)
                            ' Each of the seven sources as a percentage of the EE_Klasse total.
                            ' Example: 6000 of 15000 gives 40. A total of zero or less leaves all
                            ' seven percentages at 0.
                            If .Bewertung.KfW.EE_Klasse_Q_outg_Jahr > 0 Then
                                .Bewertung.KfW.EE_Klasse_Q_Solarthermie_Prozent = .Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                                .Bewertung.KfW.EE_Klasse_Q_Geothermie_Prozent = .Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                                .Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Prozent = .Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                                .Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Prozent = .Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                                .Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Prozent = .Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                                .Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Prozent = .Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                                .Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Prozent = .Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            End If
                            ' Strom_fuer_PV as a percentage of Q_p before the PV deduction.
                            ' Example: 12000 of 48000 gives 25.
                            If .Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr > 0 Then
                                .Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Prozent = .Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr / .Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr * 100
                            End If
                        ' Foerderbedingungen 11 computes the same totals and percentages as 6 and
                        ' 7, in a separate case.
                        Case 11
                            .Bewertung.KfW.EE_Klasse_Q_outg_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_outg)
                            .Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_Solarthermie)
                            .Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_Geothermie)
                            .Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_Umweltwaerme)
                            .Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_Abwaermeabwasser)
                            .Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_FesteBiomasse)
                            .Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_GasfoermigeBiomasse)
                            .Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_Fernwaerme)
                            .Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr = .Wohnbau_18599.Q_p.Jahr
                            .Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Bewertung.Strom_Q_p_vorh_EE_Klasse)
                            If .Bewertung.KfW.EE_Klasse_Q_outg_Jahr > 0 Then
                                .Bewertung.KfW.EE_Klasse_Q_Solarthermie_Prozent = .Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                                .Bewertung.KfW.EE_Klasse_Q_Geothermie_Prozent = .Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                                .Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Prozent = .Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                                .Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Prozent = .Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                                .Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Prozent = .Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                                .Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Prozent = .Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                                .Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Prozent = .Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            End If
                            If .Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr > 0 Then
                                .Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Prozent = .Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr / .Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr * 100
                            End If
                    End Select

                ' Laws 8, 10 and 12 compute the same figures. Their Foerderbedingungen list covers
                ' 6 to 11, adding 8, 9 and 10 to the values handled under law 14.
                Case Is = 8, 10, 12
                    Select Case .Wohnbau_18599.Foerderbedingungen
                        Case 6, 7
                            .Bewertung.KfW.EE_Klasse_Q_outg_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_outg)
                            .Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_Solarthermie)
                            .Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_Geothermie)
                            .Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_Umweltwaerme)
                            .Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_Abwaermeabwasser)
                            .Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_FesteBiomasse)
                            .Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_GasfoermigeBiomasse)
                            .Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_Fernwaerme)
                            .Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr = .Wohnbau_18599.Q_p.Jahr
                            .Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Bewertung.Strom_Q_p_vorh_EE_Klasse)
                            If .Bewertung.KfW.EE_Klasse_Q_outg_Jahr > 0 Then
                                .Bewertung.KfW.EE_Klasse_Q_Solarthermie_Prozent = .Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                                .Bewertung.KfW.EE_Klasse_Q_Geothermie_Prozent = .Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                                .Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Prozent = .Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                                .Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Prozent = .Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                                .Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Prozent = .Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                                .Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Prozent = .Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                                .Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Prozent = .Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            End If
                            If .Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr > 0 Then
                                .Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Prozent = .Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr / .Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr * 100
                            End If
                        ' Foerderbedingungen 8 to 11 run the same steps as 6 and 7; the two cases
                        ' produce identical results from the same inputs.
                        Case 8 To 11
                            .Bewertung.KfW.EE_Klasse_Q_outg_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_outg)
                            .Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_Solarthermie)
                            .Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_Geothermie)
                            .Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_Umweltwaerme)
                            .Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_Abwaermeabwasser)
                            .Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_FesteBiomasse)
                            .Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_GasfoermigeBiomasse)
                            .Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Wohnbau_18599.EE_Klasse_Q_Fernwaerme)
                            .Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr = .Wohnbau_18599.Q_p.Jahr
                            .Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr = Modul_Berechnung_Nichtwohnbau_18599.Jahressumme(.Bewertung.Strom_Q_p_vorh_EE_Klasse)
                            If .Bewertung.KfW.EE_Klasse_Q_outg_Jahr > 0 Then
                                .Bewertung.KfW.EE_Klasse_Q_Solarthermie_Prozent = .Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                                .Bewertung.KfW.EE_Klasse_Q_Geothermie_Prozent = .Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                                .Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Prozent = .Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                                .Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Prozent = .Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                                .Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Prozent = .Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                                .Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Prozent = .Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                                .Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Prozent = .Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Jahr / .Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            End If
                            If .Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr > 0 Then
                                .Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Prozent = .Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr / .Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr * 100
                            End If
                    End Select

            End Select
        End With

    End Sub

End Module
