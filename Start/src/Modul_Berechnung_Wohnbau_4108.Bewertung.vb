Imports System.Math

Partial Module Modul_Berechnung_Wohnbau_4108

    ''' <summary>
    ''' Rates the building against legal limits, assigns an efficiency class from the final energy
    ''' per area, picks the reachable funding level and fills the renewable-energy shares. All
    ''' results go into VB_Allgemein.Bewertung, and the order matters: the per-area values from the
    ''' first block feed the text checks, the class and the Energiegesetz 2 funding check further
    ''' down.
    ''' </summary>
    Public Sub Berechnen_WB_4108_Bewertung()


        Dim Q_f_Bonus_Faktor As Single
        Dim Q_p_zul As Single
        Dim Q_f_zul As Single

        ' The initial 1 matters for Energiegesetz 2. The funding block near the end reads this
        ' factor even when the per-area block was skipped (ANutz not positive or Gebaeudetyp 3),
        ' and then it gets this value, so the reference Q_p there stays unscaled.
        Q_f_Bonus_Faktor = 1

        ' This reset covers the HT, Q_p, Q_f and CO2 results and the class. HT_Prozent, HT_zul_2,
        ' HT_Prozent_2, the Neubau and Altbau limits and the KfW fields other than the EE shares
        ' are not cleared here. When no branch below writes them, they keep the values from the
        ' previous call.
        VB_Allgemein.Bewertung.HT_vorh = 0
        VB_Allgemein.Bewertung.HT_zul = 0
        VB_Allgemein.Bewertung.HT_Bewertung_Text = ""

        VB_Allgemein.Bewertung.Q_p_vorh_Jahr = 0
        VB_Allgemein.Bewertung.Q_p_zul_Jahr = 0
        VB_Allgemein.Bewertung.Q_p_Bewertung_Text = ""

        VB_Allgemein.Bewertung.Q_f_vorh_Jahr = 0
        VB_Allgemein.Bewertung.Q_f_zul_Jahr = 0
        VB_Allgemein.Bewertung.Q_f_Waerme_Jahr = 0
        VB_Allgemein.Bewertung.Q_f_Hilfe_Jahr = 0

        ' Q_p_Prozent is only recomputed in the branch for Gebaeudetyp other than 3. So
        ' Gebaeudetyp 3 and a non-positive ANutz report 0 percent here.
        VB_Allgemein.Bewertung.Q_p_Prozent = 0

        VB_Allgemein.Bewertung.CO2_vorh_Jahr = 0
        VB_Allgemein.Bewertung.CO2_zul_Jahr = 0

        VB_Allgemein.Bewertung.Energieeffizienzklasse = ""

        '----------------------

        If VB_Allgemein.Wohnbau.ANutz > 0 Then


            ' The whole per-area block runs only when ANutz is positive. Otherwise Q_f_vorh_Jahr,
            ' Q_p_vorh_Jahr and the limits keep the zeros set above. The class select then gives
            ' "A+", and the HT and Q_p comparisons (0 <= 0) report the requirement as met.
            Select Case VB_Allgemein.Wohnbau.Gebaeudetyp

                ' Gebaeudetyp 3 takes only the envelope values. CO2, Q_f and Q_p stay at zero, so
                ' the class and Q_p text below come from those zeros, not from a calculation.
                Case 3

                    ' Gebaeudetyp 3 copies the project's own HT limit unchanged. No Energiegesetz
                    ' or Anlass rule, such as the 1.4 multiplier, is applied on this path.
                    VB_Allgemein.Bewertung.HT_vorh = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.HT_vorh
                    VB_Allgemein.Bewertung.HT_zul = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.HT_zul

                    ' This is the percentage of the limit used. For example, HT_vorh 0.35 against
                    ' HT_zul 0.50 gives 70. For a positive limit, a value at or under 100 matches
                    ' the met text chosen after this block.
                    VB_Allgemein.Bewertung.HT_Prozent = VB_Allgemein.Bewertung.HT_vorh / VB_Allgemein.Bewertung.HT_zul * 100

                Case Else

                    ' Project CO2 per usable area. For example, 3000 kg per year over 150 m² gives
                    ' 20 kg/m².
                    VB_Allgemein.Bewertung.CO2_vorh_Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.CO2 / VB_Allgemein.Wohnbau.ANutz

                    ' The reference building's CO2 per area serves as the allowed value for the
                    ' project.
                    VB_Allgemein.Bewertung.CO2_zul_Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.CO2 / VB_Allgemein.Wohnbau.ANutz

                    ' HT_vorh is set once before the Energiegesetz select, so every branch below
                    ' divides the same actual value by its own limit.
                    VB_Allgemein.Bewertung.HT_vorh = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.HT_vorh

                    'EN-WB 4108----------------------------------------------------------------------------------------------
                    Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

                        ' The Energiegesetz values 7, 9, 11 and 13 share one rule. For
                        ' Anlass_der_Berechnung 0 the HT limit is the reference building's actual
                        ' HT. For any other value it is 1.4 times the project's own HT limit.
                        Case Is = 7, 9, 11, 13

                            ' Anlass 0 takes the reference building as the limit. Every other
                            ' Anlass value, not only 1, takes the else branch with the 1.4
                            ' multiplier.
                            If VB_Allgemein.Wohnbau.Anlass_der_Berechnung = 0 Then

                                VB_Allgemein.Bewertung.HT_zul = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.HT_vorh
                                ' For example, HT_vorh 0.30 against a reference HT of 0.40 gives
                                ' 75.
                                VB_Allgemein.Bewertung.HT_Prozent = VB_Allgemein.Bewertung.HT_vorh / VB_Allgemein.Bewertung.HT_zul * 100

                            Else

                                ' 1.4 is a Double literal, so the product is Double and CSng
                                ' narrows it back to Single. For example, HT_zul 0.40 gives a
                                ' limit of 0.56.
                                VB_Allgemein.Bewertung.HT_zul = CSng(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.HT_zul * 1.4)
                                ' For example, HT_vorh 0.50 against the 0.56 limit gives about
                                ' 89.3, which still counts as met.
                                VB_Allgemein.Bewertung.HT_Prozent = VB_Allgemein.Bewertung.HT_vorh / VB_Allgemein.Bewertung.HT_zul * 100

                            End If

                        ' Energiegesetz 3 and 2 take the project's own HT limit for Anlass 0, not
                        ' the reference building's HT. Energiegesetz 3 also fills a second
                        ' comparison against the reference building below.
                        Case Is = 3

                            ' Energiegesetz 3 keeps this Anlass split and then adds the comparison
                            ' with the reference building. That makes it the only value here that
                            ' gives HT_zul_2 a nonzero limit.
                            If VB_Allgemein.Wohnbau.Anlass_der_Berechnung = 0 Then

                                VB_Allgemein.Bewertung.HT_zul = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.HT_zul
                                ' For example, HT_vorh 0.30 with a project HT_zul of 0.36 gives
                                ' about 83.3.
                                VB_Allgemein.Bewertung.HT_Prozent = VB_Allgemein.Bewertung.HT_vorh / VB_Allgemein.Bewertung.HT_zul * 100

                            Else

                                ' The renovation limit is built the same way as for 7, 9, 11 and
                                ' 13. So for Anlass other than 0, these Energiegesetz values
                                ' differ only in the second comparison below.
                                VB_Allgemein.Bewertung.HT_zul = CSng(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.HT_zul * 1.4)
                                VB_Allgemein.Bewertung.HT_Prozent = VB_Allgemein.Bewertung.HT_vorh / VB_Allgemein.Bewertung.HT_zul * 100

                            End If

                            'Zusätzliche Berechnungen zur Auswertung HT_zul_Sanierung
                            VB_Allgemein.Bewertung.HT_zul_2 = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.HT_vorh
                            ' This second percentage is always measured against the reference
                            ' building, whatever Anlass is. For example, 0.30 against 0.40 gives
                            ' 75. It belongs to the second HT text check after this block.
                            VB_Allgemein.Bewertung.HT_Prozent_2 = VB_Allgemein.Bewertung.HT_vorh / VB_Allgemein.Bewertung.HT_zul_2 * 100
                            ' --------------------------------------------------------------------


                        Case Is = 2

                            If VB_Allgemein.Wohnbau.Anlass_der_Berechnung = 0 Then

                                VB_Allgemein.Bewertung.HT_zul = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.HT_zul
                                VB_Allgemein.Bewertung.HT_Prozent = VB_Allgemein.Bewertung.HT_vorh / VB_Allgemein.Bewertung.HT_zul * 100

                            Else

                                VB_Allgemein.Bewertung.HT_zul = CSng(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.HT_zul * 1.4)
                                VB_Allgemein.Bewertung.HT_Prozent = VB_Allgemein.Bewertung.HT_vorh / VB_Allgemein.Bewertung.HT_zul * 100

                            End If

                            'Zusätzliche Berechnungen zur Auswertung HT_zul_Sanierung
                            VB_Allgemein.Bewertung.HT_zul_2 = 0
                            ' HT_zul_2 is also set to 0 under Energiegesetz 2, so the second HT
                            ' text check after this block reports not met for any positive
                            ' HT_vorh.
                            VB_Allgemein.Bewertung.HT_Prozent_2 = 0
                            ' --------------------------------------------------------------------


                    End Select

                    ' The yearly PV final energy credit is subtracted before dividing by the area.
                    ' Strom_PV_Q_f_vorh.Jahr is read as it stands, so it must already be filled
                    ' for this project. A credit larger than Q_f gives a negative value, and that
                    ' still falls into class "A+".
                    VB_Allgemein.Bewertung.Q_f_vorh_Jahr = (VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_f - VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh.Jahr) / VB_Allgemein.Wohnbau.ANutz
                    ' The whole per-area final energy is booked as heat, and the auxiliary share
                    ' is set to zero.
                    VB_Allgemein.Bewertung.Q_f_Waerme_Jahr = VB_Allgemein.Bewertung.Q_f_vorh_Jahr
                    VB_Allgemein.Bewertung.Q_f_Hilfe_Jahr = 0

                    ' As in the HT select above, an Energiegesetz value outside the listed cases
                    ' matches nothing here. The factor then keeps its initial 1.
                    Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

                        ' The factor scales the reference Q_f and Q_p into the allowed values. It
                        ' is 0.55 for a new build (Anlass 0) under 9, 11 and 13 and 0.75 under 3
                        ' and 7. Otherwise it is 1.0, and Energiegesetz 2 always uses 1.0.
                        Case Is = 9, 11, 13

                            If VB_Allgemein.Wohnbau.Anlass_der_Berechnung = 0 Then

                                ' The factor scales the reference Q_p as well, so both allowed
                                ' values shrink to 55 % of the reference for a new build.
                                Q_f_Bonus_Faktor = 0.55

                            Else

                                Q_f_Bonus_Faktor = 1.0

                            End If


                        Case Is = 3, 7

                            If VB_Allgemein.Wohnbau.Anlass_der_Berechnung = 0 Then

                                ' For example, a reference Q_p of 10000 over 150 m² allows 50
                                ' kWh/m² with this factor, against about 66.7 at 1.0.
                                Q_f_Bonus_Faktor = 0.75

                            Else

                                Q_f_Bonus_Faktor = 1.0

                            End If

                        Case Is = 2

                            ' Energiegesetz 2 sets 1.0 for every Anlass value, so its Neubau and
                            ' Altbau limits differ only by the 1.4 multiplier.
                            Q_f_Bonus_Faktor = 1.0

                    End Select

                    ' Primary energy has its own PV credit, Strom_PV_Q_p_vorh.Jahr, which, like
                    ' the Q_f credit, must be filled before this runs. The factor is not applied
                    ' to the actual value; only the limits are scaled. For example, Q_p 9000 minus
                    ' a credit of 1500 over 150 m² gives 50.
                    VB_Allgemein.Bewertung.Q_p_vorh_Jahr = (VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_p - VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr) / VB_Allgemein.Wohnbau.ANutz

                    ' Reference final energy times the factor, per area. For example, 12000 kWh ×
                    ' 0.55 / 150 m² gives 44 kWh/m².
                    Q_f_zul = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_f * Q_f_Bonus_Faktor / VB_Allgemein.Wohnbau.ANutz
                    ' Q_f_zul_Jahr is stored, but no text or class in this method compares Q_f
                    ' against it. The class is chosen from Q_f_vorh_Jahr alone.
                    VB_Allgemein.Bewertung.Q_f_zul_Jahr = Q_f_zul

                    ' For example, a reference Q_p of 10000 with factor 0.55 over 150 m² gives
                    ' about 36.7 kWh/m².
                    Q_p_zul = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_p * Q_f_Bonus_Faktor / VB_Allgemein.Wohnbau.ANutz

                    ' These two HT values always come from the project's own HT_zul, whatever
                    ' limit the Energiegesetz select above used. Under 7, 9, 11 and 13 with Anlass
                    ' 0, HT_Neubau_Jahr can therefore differ from HT_zul, which then holds the
                    ' reference building's HT.
                    VB_Allgemein.Bewertung.HT_Neubau_Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.HT_zul
                    ' For example, HT_zul 0.40 gives 0.56. That is the same value the else
                    ' branches above use as the renovation limit.
                    VB_Allgemein.Bewertung.HT_Altbau_Jahr = CSng(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.HT_zul * 1.4)

                    ' Neither CO2 limit is scaled by the bonus factor. A new build under 9, 11 or
                    ' 13 therefore gets 55 % limits for Q_f and Q_p but the full reference value
                    ' for CO2.
                    VB_Allgemein.Bewertung.CO2_Neubau_Jahr = VB_Allgemein.Bewertung.CO2_zul_Jahr
                    ' The existing-building CO2 limit is 1.4 times the reference CO2 per area. For
                    ' example, 20 kg/m² gives 28 kg/m².
                    VB_Allgemein.Bewertung.CO2_Altbau_Jahr = CSng(VB_Allgemein.Bewertung.CO2_zul_Jahr * 1.4)

                    ' For example, a Q_f_zul of 44 kWh/m² is the new-build limit and also the base
                    ' of the 61.6 existing-building limit below.
                    VB_Allgemein.Bewertung.Q_f_Neubau_Jahr = Q_f_zul
                    ' Q_f_zul already contains the bonus factor, so this is 1.4 × factor ×
                    ' reference. For Anlass other than 0 the factor is 1.0.
                    VB_Allgemein.Bewertung.Q_f_Altbau_Jahr = CSng(Q_f_zul * 1.4)

                    ' Q_p_zul already includes the bonus factor. Under 9, 11 or 13, a new build is
                    ' compared against 55 % of the reference primary energy.
                    VB_Allgemein.Bewertung.Q_p_Neubau_Jahr = Q_p_zul
                    ' For example, Q_p_zul 50 kWh/m² gives an existing-building limit of 70
                    ' kWh/m².
                    VB_Allgemein.Bewertung.Q_p_Altbau_Jahr = CSng(Q_p_zul * 1.4)

                    ' Only Anlass 0 uses the new-build primary energy limit. Every other value,
                    ' not only 1, takes the 1.4 limit and a nonzero Q_Zulage.
                    If VB_Allgemein.Wohnbau.Anlass_der_Berechnung = 0 Then

                        ' This new-build limit is what the Q_p text check and Q_p_Prozent compare
                        ' against when Anlass is 0.
                        VB_Allgemein.Bewertung.Q_p_zul_Jahr = VB_Allgemein.Bewertung.Q_p_Neubau_Jahr
                        ' Writing 0 into the reference building results overwrites any surcharge
                        ' that an earlier run with a different Anlass left there.
                        VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_Zulage = 0

                    Else

                        ' This limit replaces the new-build one in both the Q_p text check and
                        ' Q_p_Prozent.
                        VB_Allgemein.Bewertung.Q_p_zul_Jahr = VB_Allgemein.Bewertung.Q_p_Altbau_Jahr
                        ' Q_Zulage is the 40 % surcharge in absolute terms. It is not divided by
                        ' ANutz, and it is written back into the reference building results. For
                        ' example, a reference Q_p of 10000 with factor 1.0 gives 4000.
                        VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_Zulage = CSng(VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_p * Q_f_Bonus_Faktor * 0.4)

                    End If


                    ' The percentage of the allowed primary energy actually used. For example, 35
                    ' actual against 50 allowed gives 70.
                    VB_Allgemein.Bewertung.Q_p_Prozent = VB_Allgemein.Bewertung.Q_p_vorh_Jahr / VB_Allgemein.Bewertung.Q_p_zul_Jahr * 100

            End Select

        End If

        '-----------------------------------------------------------------------------------

        If VB_Allgemein.Bewertung.HT_vorh <= VB_Allgemein.Bewertung.HT_zul Then

            ' Uses <=, so a value exactly at the limit counts as met.
            VB_Allgemein.Bewertung.HT_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)

        Else

            ' This is reached when HT_vorh exceeds the limit. That includes the case where an
            ' Energiegesetz value outside the select left HT_zul at its reset value of 0 while
            ' HT_vorh is positive.
            VB_Allgemein.Bewertung.HT_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)

        End If

        ' This second check compares against HT_zul_2, which only the Energiegesetz 3 and 2
        ' branches write in this method.
        If VB_Allgemein.Bewertung.HT_vorh <= VB_Allgemein.Bewertung.HT_zul_2 Then

            ' HT_Bewertung_Text_2 is written on every call, even when HT_zul_2 was not set in this
            ' call and still holds a value from an earlier one.
            VB_Allgemein.Bewertung.HT_Bewertung_Text_2 = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)

        Else

            VB_Allgemein.Bewertung.HT_Bewertung_Text_2 = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)

        End If

        'EN-WB 4108----------------------------------------------------------------------------------------------
        If VB_Allgemein.Bewertung.Q_p_vorh_Jahr <= VB_Allgemein.Bewertung.Q_p_zul_Jahr Then

            ' This uses the per-area values after the PV credit. It is met when the actual value
            ' is at most the allowed one, including equality.
            VB_Allgemein.Bewertung.Q_p_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt)

        Else

            ' For example, 72 kWh/m² against an allowed 70 lands here; exactly 70 would count as
            ' met.
            VB_Allgemein.Bewertung.Q_p_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)

        End If
        '--------------------------------------------------------------------------------------------------------

        Select Case VB_Allgemein.Bewertung.Q_f_vorh_Jahr

            ' The classes are based on per-area final energy after the PV credit, not on primary
            ' energy. Each band includes its lower bound, so 74.9 is "B" and 75 is "C". The order
            ' of the Case lines matters, because the first match wins.
            Case Is < 30

                VB_Allgemein.Bewertung.Energieeffizienzklasse = "A+"

            Case Is < 50

                ' For example, 42 fails the < 30 test and passes < 50, so it gets A.
                VB_Allgemein.Bewertung.Energieeffizienzklasse = "A"

            Case Is < 75

                VB_Allgemein.Bewertung.Energieeffizienzklasse = "B"

            Case Is < 100

                VB_Allgemein.Bewertung.Energieeffizienzklasse = "C"

            Case Is < 130

                ' This band covers 100 up to, but not including, 130.
                VB_Allgemein.Bewertung.Energieeffizienzklasse = "D"

            Case Is < 160

                VB_Allgemein.Bewertung.Energieeffizienzklasse = "E"

            Case Is < 200

                ' For example, 199.9 is F and 200 is G.
                VB_Allgemein.Bewertung.Energieeffizienzklasse = "F"

            Case Is < 250

                VB_Allgemein.Bewertung.Energieeffizienzklasse = "G"

            ' Catches everything from 250 upward, so every ordinary number gets a class.
            Case Is >= 250

                VB_Allgemein.Bewertung.Energieeffizienzklasse = "H"

        End Select

        '-----------------------------------

        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

            ' The funding check uses its own PV credit (Strom_PV_Q_p_vorh_KfW) and the reference
            ' Q_p without the bonus factor, so it is scaled differently from Q_p_Prozent above.
            ' This block does not test ANutz > 0 before dividing.
            Case Is = 3, 7, 9, 11, 13

                'KfW 40
                VB_Allgemein.Bewertung.KfW.Q_p_vorh_Jahr = (VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_p - VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW.Jahr) / VB_Allgemein.Wohnbau.ANutz
                ' The funding limit is the plain reference Q_p per area. The 0.75 and 0.55 factors
                ' further down only affect the absolute KfW limits, not this percentage.
                VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_p / VB_Allgemein.Wohnbau.ANutz
                ' For example, 30 kWh/m² actual against 75 allowed gives 40. That is exactly the
                ' strictest Q_p bound used below, and the <= tests accept it.
                VB_Allgemein.Bewertung.KfW.Q_p_Prozent = VB_Allgemein.Bewertung.KfW.Q_p_vorh_Jahr / VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr * 100

                ' Absolute totals, not per area. Q_f_vorh carries no PV credit, while Q_p_vorh
                ' carries the funding-specific one.
                VB_Allgemein.Bewertung.KfW.Q_f_vorh = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_f
                ' This uses the same KfW credit as the per-area value above but keeps it as a
                ' yearly total. CO2_vorh below takes the project CO2 with no credit at all.
                VB_Allgemein.Bewertung.KfW.Q_p_vorh = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_p - VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh_KfW.Jahr
                VB_Allgemein.Bewertung.KfW.CO2_vorh = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.CO2

                Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

                    ' These absolute limits use the same 0.75 and 0.55 factors as the new-build
                    ' bonus. The grading below reads only Q_p_Prozent and HT_Prozent, not these
                    ' limits.
                    Case Is = 3, 7

                        ' For example, a reference Q_f of 12000 gives an absolute limit of 9000.
                        VB_Allgemein.Bewertung.KfW.Q_f_zul = CSng(VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_f * 0.75)
                        VB_Allgemein.Bewertung.KfW.Q_p_zul = CSng(VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_p * 0.75)
                        VB_Allgemein.Bewertung.KfW.CO2_zul = CSng(VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.CO2 * 0.75)

                    Case Is = 9, 11, 13

                        ' For example, the same reference Q_f of 12000 gives 6600 here.
                        VB_Allgemein.Bewertung.KfW.Q_f_zul = CSng(VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_f * 0.55)
                        VB_Allgemein.Bewertung.KfW.Q_p_zul = CSng(VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_p * 0.55)
                        VB_Allgemein.Bewertung.KfW.CO2_zul = CSng(VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.CO2 * 0.55)

                End Select

                VB_Allgemein.Bewertung.KfW.HT_vorh = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.HT_vorh
                ' The funding HT comparison always uses the reference building's actual HT,
                ' whatever Anlass_der_Berechnung is.
                VB_Allgemein.Bewertung.KfW.HT_zul = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.HT_vorh
                ' For example, HT_vorh 0.22 against a reference HT of 0.40 gives 55, which still
                ' meets the 55 bound of the strictest tier.
                VB_Allgemein.Bewertung.KfW.HT_Prozent = VB_Allgemein.Bewertung.KfW.HT_vorh / VB_Allgemein.Bewertung.KfW.HT_zul * 100

                ' Only values 8, 7, 6, 5 and 4 are handled. For any other Foerderbedingungen
                ' value, or an Anlass other than 0 or 1, Gesamt_Bewertung_Text and
                ' Anforderung_erfuellt keep whatever they held before.
                Select Case VB_Allgemein.Wohnbau.Foerderbedingungen

                    ' Values 8 and 7 use identical logic. A new build can only reach EH 40, and
                    ' only with the NH class. A renovation climbs the tiers 85, 70, 55 and 40.
                    Case Is = 8

                        Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung

                            Case Is = 0
                                'Neubau

                                If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 40 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 55 Then

                                    ' With Foerderbedingungen 8 or 7, meeting the 40/55 limits is
                                    ' not enough: the NH class must also be set, or the result is
                                    ' not met.
                                    If VB_Allgemein.Wohnbau.Foerderbedingungen_NH_Klasse = True Then

                                        ' The NH flag is an input. This method reads
                                        ' Foerderbedingungen_NH_Klasse but never sets it.
                                        VB_Allgemein.Bewertung.KfW.Anforderung_erfuellt = True

                                        VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_NH_Neubau)

                                    Else

                                        ' Meeting the limits without the NH class produces the
                                        ' same not-met text as missing the limits.
                                        VB_Allgemein.Bewertung.KfW.Anforderung_erfuellt = False

                                        VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)

                                    End If
                                Else

                                    ' For example, Q_p 45 % with HT 50 % fails the 40 bound and
                                    ' lands here, because a new build has no looser tier under
                                    ' this value.
                                    VB_Allgemein.Bewertung.KfW.Anforderung_erfuellt = False

                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)

                                End If


                            Case Is = 1
                                'Sanierung

                                If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 85 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 100 Then

                                    ' Both percentages must meet a tier together, and the
                                    ' strictest tier met by both wins. For example, Q_p 50 % with
                                    ' HT 80 % passes 85/100 and 70/85 but fails 55/70, giving EH
                                    ' 70. The EE class changes only the label, not
                                    ' Anforderung_erfuellt.
                                    VB_Allgemein.Bewertung.KfW.Anforderung_erfuellt = True

                                    ' From here on, each tier only chooses the label.
                                    ' Anforderung_erfuellt stays True whichever of the four tiers
                                    ' is reached.
                                    If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 70 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 85 Then

                                        If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 55 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 70 Then

                                            If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 40 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 55 Then

                                                'EN-WB 4108------------------------------------------
                                                If VB_Allgemein.Wohnbau.Foerderbedingungen_EE_Klasse = False Then

                                                    ' Foerderbedingungen_EE_Klasse is read as given. The
                                                    ' EE shares computed at the end of this method do
                                                    ' not feed back into it.
                                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_Sanierung)

                                                Else

                                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_EE_Sanierung)

                                                End If
                                                '----------------------------------------------------

                                            Else

                                                'EN-WB 4108------------------------------------------
                                                If VB_Allgemein.Wohnbau.Foerderbedingungen_EE_Klasse = False Then

                                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_Sanierung)

                                                Else

                                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_EE_Sanierung)

                                                End If
                                                '----------------------------------------------------

                                            End If

                                        Else

                                            'EN-WB 4108------------------------------------------
                                            If VB_Allgemein.Wohnbau.Foerderbedingungen_EE_Klasse = False Then

                                                VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_Sanierung)

                                            Else

                                                VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_EE_Sanierung)

                                            End If
                                            '----------------------------------------------------

                                        End If


                                    Else

                                        'EN-WB 4108------------------------------------------
                                        If VB_Allgemein.Wohnbau.Foerderbedingungen_EE_Klasse = False Then

                                            ' This is reached when the 85/100 tier passes but
                                            ' 70/85 fails, for example Q_p 80 % with HT 90 %.
                                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_85_Sanierung)

                                        Else

                                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_85_EE_Sanierung)

                                        End If
                                        '----------------------------------------------------

                                    End If

                                Else

                                    ' For example, Q_p 90 % fails the loosest 85 bound even with a
                                    ' low HT percentage, because both parts of each test must
                                    ' hold.
                                    VB_Allgemein.Bewertung.KfW.Anforderung_erfuellt = False

                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)

                                End If


                        End Select

                    ' Value 7 repeats the thresholds, the NH requirement and the labels of value 8
                    ' step for step. A threshold changed for one has to be changed for the other
                    ' as well.
                    Case Is = 7

                        Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung

                            Case Is = 0
                                'Neubau

                                If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 40 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 55 Then

                                    If VB_Allgemein.Wohnbau.Foerderbedingungen_NH_Klasse = True Then

                                        VB_Allgemein.Bewertung.KfW.Anforderung_erfuellt = True

                                        VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_NH_Neubau)

                                    Else

                                        VB_Allgemein.Bewertung.KfW.Anforderung_erfuellt = False

                                        VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)

                                    End If
                                Else

                                    ' For example, HT 60 % fails the 55 bound even with Q_p under
                                    ' 40 %, so the whole check fails.
                                    VB_Allgemein.Bewertung.KfW.Anforderung_erfuellt = False

                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)

                                End If


                            Case Is = 1
                                'Sanierung

                                If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 85 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 100 Then

                                    VB_Allgemein.Bewertung.KfW.Anforderung_erfuellt = True

                                    If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 70 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 85 Then

                                        If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 55 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 70 Then

                                            If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 40 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 55 Then

                                                'EN-WB 4108------------------------------------------
                                                If VB_Allgemein.Wohnbau.Foerderbedingungen_EE_Klasse = False Then

                                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_Sanierung)

                                                Else

                                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_EE_Sanierung)

                                                End If
                                                '----------------------------------------------------

                                            Else

                                                'EN-WB 4108------------------------------------------
                                                If VB_Allgemein.Wohnbau.Foerderbedingungen_EE_Klasse = False Then

                                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_Sanierung)

                                                Else

                                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_EE_Sanierung)

                                                End If
                                                '----------------------------------------------------

                                            End If

                                        Else

                                            'EN-WB 4108------------------------------------------
                                            If VB_Allgemein.Wohnbau.Foerderbedingungen_EE_Klasse = False Then

                                                VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_Sanierung)

                                            Else

                                                VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_EE_Sanierung)

                                            End If
                                            '----------------------------------------------------

                                        End If


                                    Else

                                        'EN-WB 4108------------------------------------------
                                        If VB_Allgemein.Wohnbau.Foerderbedingungen_EE_Klasse = False Then

                                            ' For example, Q_p 75 % with HT 80 % fails the 70
                                            ' bound and gets the EH 85 label.
                                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_85_Sanierung)

                                        Else

                                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_85_EE_Sanierung)

                                        End If
                                        '----------------------------------------------------

                                    End If

                                Else

                                    VB_Allgemein.Bewertung.KfW.Anforderung_erfuellt = False

                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)

                                End If

                        End Select

                    ' Value 6 differs from 8 and 7. A new build may reach EH 55 or EH 40 without
                    ' the NH class, and the NH and EE flags only choose among labels, except for
                    ' the Plus variant.
                    Case Is = 6

                        Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung

                            Case Is = 0
                                'Neubau

                                If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 55 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 70 Then

                                    ' Value 6 lets a new build qualify from 55/70 upward, so EH 55
                                    ' is reachable without any extra class.
                                    VB_Allgemein.Bewertung.KfW.Anforderung_erfuellt = True

                                    ' For example, Q_p 38 % with HT 50 % passes both tiers and
                                    ' gets one of the EH 40 labels. Q_p 45 % with the same HT
                                    ' stays at EH 55.
                                    If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 40 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 55 Then
                                        ' KfW 40


                                        If VB_Allgemein.Wohnbau.Foerderbedingungen_Plus_Klasse = False Then
                                            'EH 40

                                            'Weitere Bedingungen prüfen
                                            If VB_Allgemein.Wohnbau.Foerderbedingungen_EE_Klasse = False And VB_Allgemein.Wohnbau.Foerderbedingungen_NH_Klasse = False Then
                                                'keine Bedingungen

                                                VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_Neubau)

                                            End If

                                            ' The four If blocks together cover every combination
                                            ' of EE and NH, and exactly one of them sets the EH 40
                                            ' label.
                                            If VB_Allgemein.Wohnbau.Foerderbedingungen_EE_Klasse = True And VB_Allgemein.Wohnbau.Foerderbedingungen_NH_Klasse = False Then
                                                'EE-Klasse

                                                VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_EE_Neubau)

                                            End If

                                            If VB_Allgemein.Wohnbau.Foerderbedingungen_EE_Klasse = False And VB_Allgemein.Wohnbau.Foerderbedingungen_NH_Klasse = True Then
                                                'NH-Klasse

                                                VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_NH_Neubau)

                                            End If

                                            If VB_Allgemein.Wohnbau.Foerderbedingungen_EE_Klasse = True And VB_Allgemein.Wohnbau.Foerderbedingungen_NH_Klasse = True Then
                                                'EE-Klasse + NH-Klasse

                                                VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_EE_NH_Neubau)

                                            End If


                                        Else
                                            'EH 40 Plus

                                            'Weitere Bedingungen prüfen
                                            If VB_Allgemein.Wohnbau.Foerderbedingungen_EE_Klasse = True Then
                                                'EE-Klasse

                                                VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_Plus_EE_Neubau)

                                            Else

                                                ' EH 40 Plus requires the EE class. Without it,
                                                ' Anforderung_erfuellt, which was set True above, is
                                                ' turned back to False whatever the NH flag is.
                                                VB_Allgemein.Bewertung.KfW.Anforderung_erfuellt = False

                                                VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)

                                            End If

                                        End If

                                    Else
                                        ' KfW 55

                                        'Weitere Bedingungen prüfen
                                        If VB_Allgemein.Wohnbau.Foerderbedingungen_EE_Klasse = False And VB_Allgemein.Wohnbau.Foerderbedingungen_NH_Klasse = False Then
                                            'keine Bedingungen

                                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_Neubau)

                                        End If

                                        ' These mirror the EH 40 combinations for EH 55. Exactly
                                        ' one of the four blocks applies.
                                        If VB_Allgemein.Wohnbau.Foerderbedingungen_EE_Klasse = True And VB_Allgemein.Wohnbau.Foerderbedingungen_NH_Klasse = False Then
                                            'EE-Klasse

                                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_EE_Neubau)

                                        End If

                                        If VB_Allgemein.Wohnbau.Foerderbedingungen_EE_Klasse = False And VB_Allgemein.Wohnbau.Foerderbedingungen_NH_Klasse = True Then
                                            'NH-Klasse

                                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_NH_Neubau)

                                        End If

                                        If VB_Allgemein.Wohnbau.Foerderbedingungen_EE_Klasse = True And VB_Allgemein.Wohnbau.Foerderbedingungen_NH_Klasse = True Then
                                            'EE-Klasse + NH-Klasse

                                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_EE_NH_Neubau)

                                        End If

                                    End If

                                Else

                                    ' For example, Q_p 60 % fails the 55 bound. Unlike values 8
                                    ' and 7, the flags are not looked at once the limits fail.
                                    VB_Allgemein.Bewertung.KfW.Anforderung_erfuellt = False

                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)

                                End If


                            Case Is = 1
                                'Sanierung

                                If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 100 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 115 Then

                                    ' Renovation under value 6 adds a loosest tier at 100/115,
                                    ' labelled EH 100.
                                    VB_Allgemein.Bewertung.KfW.Anforderung_erfuellt = True

                                    ' Each deeper test tightens both bounds by 15 points, and the
                                    ' first one that fails decides the label. For example, Q_p 80
                                    ' % with HT 95 % passes 85/100, fails 70/85 and gets EH 85.
                                    If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 85 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 100 Then

                                        If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 70 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 85 Then

                                            If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 55 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 70 Then

                                                If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 40 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 55 Then

                                                    'EN-WB 4108------------------------------------------
                                                    If VB_Allgemein.Wohnbau.Foerderbedingungen_EE_Klasse = False Then

                                                        VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_Sanierung)

                                                    Else

                                                        VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_40_EE_Sanierung)

                                                    End If
                                                    '----------------------------------------------------

                                                Else

                                                    'EN-WB 4108------------------------------------------
                                                    If VB_Allgemein.Wohnbau.Foerderbedingungen_EE_Klasse = False Then

                                                        VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_Sanierung)

                                                    Else

                                                        VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_55_EE_Sanierung)

                                                    End If
                                                    '----------------------------------------------------

                                                End If

                                            Else

                                                'EN-WB 4108------------------------------------------
                                                If VB_Allgemein.Wohnbau.Foerderbedingungen_EE_Klasse = False Then

                                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_Sanierung)

                                                Else

                                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_70_EE_Sanierung)

                                                End If
                                                '----------------------------------------------------

                                            End If

                                        Else

                                            'EN-WB 4108------------------------------------------
                                            If VB_Allgemein.Wohnbau.Foerderbedingungen_EE_Klasse = False Then

                                                VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_85_Sanierung)

                                            Else

                                                VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_85_EE_Sanierung)

                                            End If
                                            '----------------------------------------------------

                                        End If


                                    Else

                                        'EN-WB 4108------------------------------------------
                                        If VB_Allgemein.Wohnbau.Foerderbedingungen_EE_Klasse = False Then

                                            ' This is reached when 100/115 passes but 85/100
                                            ' fails, for example Q_p 95 % with HT 105 %.
                                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_100_Sanierung)

                                        Else

                                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_100_EE_Sanierung)

                                        End If
                                        '----------------------------------------------------

                                    End If

                                Else

                                    VB_Allgemein.Bewertung.KfW.Anforderung_erfuellt = False

                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_EH_nicht_erfuellt)

                                End If

                        End Select

                    ' Values 5 and 4, and all of Energiegesetz 2, set only the text.
                    ' Anforderung_erfuellt is not written in these branches.
                    Case Is = 5

                        ' Values 5 and 4 use the Beschriftung_Bewertung_KfW labels instead of the
                        ' EH labels. Neither of them looks at the EE or NH flags.
                        Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung

                            Case Is = 0

                                ' A new build must at least meet 55/70; value 5 has no looser tier
                                ' for Anlass 0.
                                If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 55 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 70 Then
                                    If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 40 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 55 Then

                                        ' Under value 5 the KfW 40 Plus label depends only on the
                                        ' Plus class. No EE condition is checked here.
                                        If VB_Allgemein.Wohnbau.Foerderbedingungen_Plus_Klasse = False Then
                                            'KfW 40

                                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW40_erfuellt)

                                        Else
                                            'KfW 40 Plus

                                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW40Plus_erfuellt)

                                        End If

                                    Else

                                        ' For example, Q_p 50 % with HT 60 % passes 55/70 but
                                        ' fails 40/55, so KfW 55 is reported.
                                        VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW55_erfuellt)

                                    End If

                                Else

                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW_nicht_erfuellt)

                                End If

                            Case Is = 1

                                ' Five nested tiers from 115/130 down to 55/70, with the strictest
                                ' pair met by both values chosen. For example, Q_p 90 % with HT 95
                                ' % fails 85/100 and gives KfW 100.
                                If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 115 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 130 Then
                                    If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 100 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 115 Then
                                        If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 85 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 100 Then
                                            If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 70 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 85 Then
                                                If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 55 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 70 Then

                                                    ' For example, Q_p 50 % with HT 65 % passes all five
                                                    ' tests and gets the strictest renovation label.
                                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW55_Sanieren_erfuellt)

                                                Else

                                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW70_Sanieren_erfuellt)

                                                End If

                                            Else

                                                VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW85_Sanieren_erfuellt)

                                            End If

                                        Else

                                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW100_Sanieren_erfuellt)

                                        End If

                                    Else

                                        ' This is reached when only the loosest 115/130 tier
                                        ' passes, for example Q_p 110 % with HT 120 %.
                                        VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW115_Sanieren_erfuellt)

                                    End If

                                Else

                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW_nicht_erfuellt)

                                End If

                        End Select

                    ' Renovations under value 4 use the same five tiers and labels as value 5;
                    ' only the new-build branch differs.
                    Case Is = 4

                        Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung

                            Case Is = 0

                                ' Value 4 grades new builds from 70/85 down to 40/55, with KfW 70
                                ' as the loosest level.
                                If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 70 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 85 Then
                                    ' For example, Q_p 65 % with HT 80 % passes 70/85 but fails
                                    ' 55/70, which gives KfW 70.
                                    If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 55 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 70 Then
                                        If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 40 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 55 Then

                                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW40_erfuellt)

                                        Else

                                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW55_erfuellt)

                                        End If

                                    Else

                                        VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW70_erfuellt)

                                    End If

                                Else

                                    ' Anything above 70 % Q_p or 85 % HT fails under value 4 for a
                                    ' new build, for example Q_p 72 % with any HT.
                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW_nicht_erfuellt)

                                End If

                            Case Is = 1

                                If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 115 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 130 Then
                                    If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 100 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 115 Then
                                        If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 85 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 100 Then
                                            If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 70 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 85 Then
                                                If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 55 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 70 Then

                                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW55_Sanieren_erfuellt)

                                                Else

                                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW70_Sanieren_erfuellt)

                                                End If

                                            Else

                                                VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW85_Sanieren_erfuellt)

                                            End If

                                        Else

                                            ' This is reached when 100/115 passes but 85/100
                                            ' fails, for example Q_p 90 % with HT 110 %.
                                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW100_Sanieren_erfuellt)

                                        End If

                                    Else

                                        VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW115_Sanieren_erfuellt)

                                    End If

                                Else

                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW_nicht_erfuellt)

                                End If

                        End Select

                End Select


            ' The Energiegesetz 2 funding check uses the regular PV credit, not the KfW one.
            ' Q_f_Bonus_Faktor is always 1 on this path, so the reference Q_p is unscaled.
            Case Is = 2
                'EnEV

                'KfW 60
                VB_Allgemein.Bewertung.KfW.Q_p_vorh_Jahr = (VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_p - VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr) / VB_Allgemein.Wohnbau.ANutz
                ' The factor is 1 on this path for two reasons. Either the factor select set 1.0
                ' for Energiegesetz 2, or, when ANutz was not positive or Gebaeudetyp was 3, that
                ' select never ran and the initial 1 remains.
                VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_p * Q_f_Bonus_Faktor / VB_Allgemein.Wohnbau.ANutz
                ' For example, 45 kWh/m² actual against 75 allowed gives 60.
                VB_Allgemein.Bewertung.KfW.Q_p_Prozent = VB_Allgemein.Bewertung.KfW.Q_p_vorh_Jahr / VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr * 100

                VB_Allgemein.Bewertung.KfW.HT_vorh = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.HT_vorh
                VB_Allgemein.Bewertung.KfW.HT_zul = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.HT_vorh
                ' HT is measured against the reference building's actual HT here, not against the
                ' HT_zul chosen for Energiegesetz 2 earlier in this method.
                VB_Allgemein.Bewertung.KfW.HT_Prozent = VB_Allgemein.Bewertung.KfW.HT_vorh / VB_Allgemein.Bewertung.KfW.HT_zul * 100

                ' Only Foerderbedingungen 0, 1, 2 and 3 are graded here. Any other value, or an
                ' Anlass other than 0 or 1, leaves Gesamt_Bewertung_Text as an earlier call left
                ' it.
                Select Case VB_Allgemein.Wohnbau.Foerderbedingungen

                    ' Values 2 and 3 and value 1 grade identically. Value 0 is handled separately
                    ' with looser tiers.
                    Case Is = 2, 3

                        Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung

                            Case Is = 0

                                ' New builds under these values range from KfW 70 at 70/85 down to
                                ' KfW 40 at 40/55.
                                If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 70 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 85 Then
                                    If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 55 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 70 Then
                                        If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 40 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 55 Then

                                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW40_erfuellt)

                                        Else

                                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW55_erfuellt)

                                        End If

                                    Else

                                        VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW70_erfuellt)

                                    End If

                                Else

                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW_nicht_erfuellt)

                                End If

                            Case Is = 1

                                ' The renovation tiers run from 115/130 to 55/70, the same as
                                ' Foerderbedingungen 5 and 4 under the other Energiegesetz values.
                                If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 115 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 130 Then

                                    If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 100 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 115 Then

                                        If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 85 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 100 Then

                                            If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 70 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 85 Then

                                                If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 55 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 70 Then

                                                    ' For example, Q_p 52 % with HT 68 % passes every
                                                    ' tier down to 55/70.
                                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW55_Sanieren_erfuellt)

                                                Else

                                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW70_Sanieren_erfuellt)

                                                End If

                                            Else

                                                VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW85_Sanieren_erfuellt)

                                            End If

                                        Else

                                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW100_Sanieren_erfuellt)

                                        End If

                                    Else

                                        VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW115_Sanieren_erfuellt)

                                    End If

                                Else

                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW_nicht_erfuellt)

                                End If

                        End Select

                    ' Value 1 repeats the grading of values 2 and 3 exactly, so a threshold change
                    ' has to be made in both places.
                    Case Is = 1

                        Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung

                            Case Is = 0

                                If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 70 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 85 Then
                                    If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 55 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 70 Then
                                        If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 40 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 55 Then

                                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW40_erfuellt)

                                        Else

                                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW55_erfuellt)

                                        End If

                                    Else

                                        VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW70_erfuellt)

                                    End If

                                Else

                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW_nicht_erfuellt)

                                End If

                            Case Is = 1

                                If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 115 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 130 Then

                                    If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 100 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 115 Then

                                        If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 85 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 100 Then

                                            If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 70 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 85 Then

                                                If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 55 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 70 Then

                                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW55_Sanieren_erfuellt)

                                                Else

                                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW70_Sanieren_erfuellt)

                                                End If

                                            Else

                                                VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW85_Sanieren_erfuellt)

                                            End If

                                        Else

                                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW100_Sanieren_erfuellt)

                                        End If

                                    Else

                                        VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW115_Sanieren_erfuellt)

                                    End If

                                Else

                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW_nicht_erfuellt)

                                End If

                        End Select

                    Case Is = 0

                        Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung

                            Case Is = 0

                                ' Value 0 starts new builds at 85/100, so KfW 85 is the loosest
                                ' level and KfW 40 is not reachable.
                                If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 85 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 100 Then
                                    ' For example, Q_p 75 % with HT 90 % passes 85/100, fails
                                    ' 70/85 and gets KfW 85.
                                    If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 70 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 85 Then
                                        If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 55 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 70 Then

                                            ' 55/70 is the strictest tier for value 0, so even Q_p
                                            ' 30 % is reported as KfW 55.
                                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW55_erfuellt)

                                        Else

                                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW70_erfuellt)

                                        End If

                                    Else

                                        VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW85_erfuellt)

                                    End If

                                Else

                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW_nicht_erfuellt)

                                End If

                            Case Is = 1

                                ' Renovation under value 0 starts at 130/145 (KfW 130) and goes no
                                ' finer than 85/100.
                                If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 130 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 145 Then

                                    If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 115 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 130 Then

                                        If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 100 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 115 Then

                                            If VB_Allgemein.Bewertung.KfW.Q_p_Prozent <= 85 And VB_Allgemein.Bewertung.KfW.HT_Prozent <= 100 Then

                                                ' 85/100 is the strictest renovation tier for value
                                                ' 0, so any better result still reports KfW 85.
                                                VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW85_Sanieren_erfuellt)

                                            Else

                                                VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW100_Sanieren_erfuellt)

                                            End If

                                        Else

                                            VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW115_Sanieren_erfuellt)

                                        End If

                                    Else

                                        ' For example, Q_p 120 % with HT 140 % passes only the
                                        ' 130/145 tier.
                                        VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW130_Sanieren_erfuellt)

                                    End If

                                Else

                                    VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_KfW_nicht_erfuellt)

                                End If

                        End Select

                End Select

        End Select

        '----------------------------------
        'Bewertung EE-Klasse

        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr = 0
        ' The shares are cleared first, so any combination not handled below, including
        ' Energiegesetz 3, ends with all zeros.
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr = 0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr = 0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr = 0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr = 0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Jahr = 0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Jahr = 0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Jahr = 0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr = 0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr = 0

        ' The percentages are cleared as well, because they are only recomputed behind the Q_outg
        ' and gross Q_p guards below. Without this, a share from an earlier call would remain
        ' whenever a guard fails.
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Prozent = 0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Prozent = 0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Prozent = 0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Prozent = 0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Prozent = 0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Prozent = 0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Prozent = 0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Prozent = 0

        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

            ' Only 7, 9, 11 and 13 fill the renewable-energy shares. Energiegesetz 3 and 2 leave
            ' them at zero.
            Case Is = 7, 9, 11, 13

                ' Only Foerderbedingungen 8, 7 and 6 copy and compute the shares. Values 5, 4 and
                ' any other value keep the zeros, even under these Energiegesetz values.
                Select Case VB_Allgemein.Wohnbau.Foerderbedingungen

                    ' Case 8 and Case 7, 6 run the same steps. A change to one must be made to the
                    ' other as well.
                    Case Is = 8

                        ' Q_outg is the common denominator of every source share below. If it is
                        ' not positive, the source shares stay at zero.
                        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.EE_Klasse_Q_outg

                        ' The yearly source amounts are copied unchanged from the project results;
                        ' only the percentages are derived here.
                        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.EE_Klasse_Q_Solarthermie
                        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.EE_Klasse_Q_Geothermie
                        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.EE_Klasse_Q_Umweltwaerme
                        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.EE_Klasse_Q_Abwaermeabwasser
                        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.EE_Klasse_Q_FesteBiomasse
                        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.EE_Klasse_Q_GasfoermigeBiomasse
                        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.EE_Klasse_Q_Fernwaerme

                        ' This is the gross primary energy, before any PV credit. It serves as the
                        ' denominator of the PV share.
                        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_p ' Variable mit Q_p_aufPV_46_gesamt_Jahr verboten!
                        ' Jahressumme reduces Strom_Q_p_vorh_EE_Klasse to the single yearly value
                        ' used for the share.
                        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr = Jahressumme(VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse)


                        ' Skipped when the heat output is not positive, leaving every share at 0
                        ' instead of dividing by zero. Each source is divided by Q_outg
                        ' separately, and nothing forces the shares to add up to 100. For example,
                        ' solar thermal 1500 of 6000 gives 25.
                        If VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr > 0 Then

                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            ' For example, an Umweltwaerme amount of 4200 over a Q_outg of 6000
                            ' gives 70.
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100

                        End If

                        ' For example, 2000 of gross 8000 gives a PV share of 25. A non-positive
                        ' gross value leaves the share at 0.
                        If VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr > 0 Then

                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr * 100

                        End If

                    ' This branch covers two values with the same body as value 8; only the case
                    ' list differs.
                    Case Is = 7, 6

                        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.EE_Klasse_Q_outg

                        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.EE_Klasse_Q_Solarthermie
                        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.EE_Klasse_Q_Geothermie
                        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.EE_Klasse_Q_Umweltwaerme
                        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.EE_Klasse_Q_Abwaermeabwasser
                        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.EE_Klasse_Q_FesteBiomasse
                        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.EE_Klasse_Q_GasfoermigeBiomasse
                        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.EE_Klasse_Q_Fernwaerme

                        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_p ' Variable mit Q_p_aufPV_46_gesamt_Jahr verboten!
                        ' Jahressumme is applied to the same Strom_Q_p_vorh_EE_Klasse data as for
                        ' value 8. Equal inputs therefore give the same PV share in both branches.
                        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr = Jahressumme(VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse)


                        ' This is the same guard as for value 8: a heat output of 0 or less leaves
                        ' the source shares at their cleared zeros.
                        If VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr > 0 Then

                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100

                        End If

                        ' A gross Q_p of 0 or less skips the PV share, which then stays at the 0
                        ' set before the select.
                        If VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr > 0 Then

                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr * 100

                        End If

                End Select

        End Select

    End Sub

End Module
