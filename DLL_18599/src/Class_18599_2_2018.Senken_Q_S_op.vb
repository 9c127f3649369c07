Option Explicit On
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2018

    ''' <summary>
    ''' Sums, per month and for the year, the radiation-to-sky sink of opaque components with
    ''' Zone_Bauteillage 1 and Opak 1, plus glazing with Zone_Bauteillage 1 and Nutzungsart 5.
    ''' DLL_Referenzgebaeude selects real or reference values. Every contribution is multiplied by
    ''' Bilanzanteil, so the result scales linearly with it, and a Bilanzanteil of 0 gives zero in
    ''' every month.
    ''' </summary>
    Public Function Berechnung_Sink_Q_S_op(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single) As VarErgebnisse
        ' The counter i is declared Single and is shared by all four loops, each of which restarts
        ' it at 0 in its own For line. It only ever takes whole values 0, 1, 2 and so on, so every
        ' DLL_Bauteil(i) or DLL_Bauteil_Fenster(i) access converts it to exactly that element's
        ' index.
        Dim i As Single
        ' Emissionsgrad enters only through 5 × Emissionsgrad × 10, that is, 45 at 0.9. Changing it
        ' moves the threshold and the size of every contribution together, in all four loops.
        Dim Emissionsgrad As Single = 0.9

        ' Every month below accumulates onto this starting value with "+=". The result is
        ' therefore the plain sum of the contributions only if Nullnummer(0) leaves the months at
        ' zero.
        Berechnung_Sink_Q_S_op = Nullnummer(0)

        ' The two branches differ only in Strahlungsintensitaet versus
        ' Strahlungsintensitaet_Referenz and in UWert/UWert_Gesamt versus UWert_Referenz.
        ' Strahlungsabsorptionsgrad, Formfaktor, RSE, Flaeche and Abzugsflaeche are the same in
        ' both. A change to the formula has to be made in all four loops to keep the real and
        ' reference results comparable.
        Select Case DLL_Referenzgebaeude
            ' DLL_Referenzgebaeude is neither a parameter nor a local, so its value at the moment
            ' of the call decides the branch. One call yields either the real or the reference
            ' sums, never a mix of both, and getting both needs two calls with the flag changed in
            ' between.
            Case False
                ' For ... To includes its upper bound, so indices 0 through Anzahl_Bauteil are
                ' visited. DLL_Bauteil must therefore have an element at index Anzahl_Bauteil.
                For i = 0 To Anzahl_Bauteil
                    ' Only components that have both Zone_Bauteillage = 1 and Opak = 1 contribute.
                    ' "And" evaluates both flags, and any other value of either flag skips the
                    ' component for all twelve months.
                    If DLL_Bauteil(i).Zone_Bauteillage = 1 And DLL_Bauteil(i).Opak = 1 Then
                        ' Months where the absorbed radiation (Strahlungsabsorptionsgrad ×
                        ' Strahlungsintensitaet) reaches or exceeds Formfaktor × 45 add nothing,
                        ' so a sunny month never lowers the total. The threshold is 5 ×
                        ' Emissionsgrad × 10 = 45 scaled by Formfaktor. For example, Formfaktor 1
                        ' gives 45 and Formfaktor 0.5 gives 22.5. With Formfaktor 0 the threshold
                        ' is 0, so a component can only count when its absorbed radiation is
                        ' negative. The strict "<" makes no difference at equality, because the
                        ' difference would be zero there anyway.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Januar < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' Worked example: RSE 0.04, UWert 0.3, Flaeche 100, Abzugsflaeche 20,
                            ' Formfaktor 1, Strahlungsabsorptionsgrad 0.5 and
                            ' Strahlungsintensitaet 30 give 0.04 × 0.3 × 80 × (45 − 15) = 28.8.
                            ' That times 0.024 × 31 days = 21.43, and then times Bilanzanteil.
                            ' Abzugsflaeche is subtracted with no lower bound, so a deduction
                            ' larger than Flaeche makes the month's contribution carry a negative
                            ' sign.
                            Berechnung_Sink_Q_S_op.Januar += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * ((DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Januar)) * 0.024 * Anzahl_Tage.Januar * Bilanzanteil
                        End If
                        ' The remaining eleven months repeat the same test and sum, changing only
                        ' the month field of Strahlungsintensitaet and Anzahl_Tage. All twelve
                        ' blocks must be edited in step, or single months will drift apart from
                        ' the rest.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Februar < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' February shows a skipped month. Strahlungsabsorptionsgrad 0.6 and
                            ' Strahlungsintensitaet 80 give 48, which is not below Formfaktor 1 ×
                            ' 45, so this component adds nothing to February. An intensity of 60
                            ' would give 36 and pass.
                            Berechnung_Sink_Q_S_op.Februar += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * ((DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Februar)) * 0.024 * Anzahl_Tage.Februar * Bilanzanteil
                        End If
                        ' With Formfaktor 0.5 the bar is 22.5. Strahlungsabsorptionsgrad 0.5 and a
                        ' March intensity of 40 give 20, which is below it, so March receives a
                        ' contribution.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Maerz < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' Continuing that case, the bracket is 22.5 − 20 = 2.5. With RSE 0.04,
                            ' UWert 0.3 and a net area of 80 the product is 0.04 × 0.3 × 80 × 2.5
                            ' = 2.4. Times 0.024 that gives 0.0576, and if Anzahl_Tage.Maerz is 31
                            ' that is 1.7856 before Bilanzanteil.
                            Berechnung_Sink_Q_S_op.Maerz += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * ((DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Maerz)) * 0.024 * Anzahl_Tage.Maerz * Bilanzanteil
                        End If
                        ' A negative April intensity together with a positive
                        ' Strahlungsabsorptionsgrad makes the left side negative, so the test
                        ' passes for any Formfaktor of zero or more. The bracket below then
                        ' exceeds the threshold itself: −10 × 0.5 = −5 with Formfaktor 1 gives a
                        ' bracket of 50.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.April < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' The addition is a plain product, so a zero in RSE, UWert, the net
                            ' area, Anzahl_Tage.April or Bilanzanteil makes it zero even though
                            ' the test passed. With RSE 0 the component adds nothing in any month,
                            ' regardless of radiation.
                            Berechnung_Sink_Q_S_op.April += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * ((DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.April)) * 0.024 * Anzahl_Tage.April * Bilanzanteil
                        End If
                        ' A Strahlungsabsorptionsgrad of 0 makes the left side 0 whatever the May
                        ' intensity. Every month then passes for any positive Formfaktor, and the
                        ' bracket equals the full threshold Formfaktor × 45.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Mai < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' For that case with Formfaktor 1, RSE 0.04, UWert 0.3 and net area
                            ' 80, the product is 0.04 × 0.3 × 80 × 45 = 43.2. Times 0.024 that is
                            ' 1.0368, and with 31 days in Anzahl_Tage.Mai the month gets 32.1408
                            ' before Bilanzanteil.
                            Berechnung_Sink_Q_S_op.Mai += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * ((DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Mai)) * 0.024 * Anzahl_Tage.Mai * Bilanzanteil
                        End If
                        ' Whenever this test passes, threshold minus absorbed radiation is
                        ' positive, so the sign of the month's addition comes only from RSE,
                        ' UWert, the net area, Anzahl_Tage and Bilanzanteil. That holds even for a
                        ' negative Formfaktor: −0.5 sets the bar at −22.5, and an absorbed −30
                        ' passes with a bracket of 7.5.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Juni < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' Bilanzanteil enters every addition as a factor, so a negative share
                            ' flips the sign of every month. A share of −1 would turn the 21.43 of
                            ' the January example into −21.43.
                            Berechnung_Sink_Q_S_op.Juni += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * ((DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Juni)) * 0.024 * Anzahl_Tage.Juni * Bilanzanteil
                        End If
                        ' Test and bracket use the same two products, so a month just under the
                        ' bar adds almost nothing: an absorbed 44.9 against 45 leaves a bracket of
                        ' about 0.1. As the intensity rises toward the bar, the month's addition
                        ' shrinks smoothly to zero instead of dropping suddenly.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Juli < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' Each component adds to July on its own, and no addition depends on
                            ' what earlier components contributed. Reordering DLL_Bauteil
                            ' therefore changes the sum only by floating-point rounding.
                            Berechnung_Sink_Q_S_op.Juli += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * ((DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Juli)) * 0.024 * Anzahl_Tage.Juli * Bilanzanteil
                        End If
                        ' The threshold depends only on Formfaktor and Emissionsgrad, so it is the
                        ' same number in all twelve tests of one component. Only the absorbed side
                        ' varies from month to month.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.August < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' When Abzugsflaeche equals Flaeche, say both 20, the net area is 0.
                            ' The component then adds nothing to August or any other month, even
                            ' where the radiation test passes.
                            Berechnung_Sink_Q_S_op.August += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * ((DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.August)) * 0.024 * Anzahl_Tage.August * Bilanzanteil
                        End If
                        ' Emissionsgrad is a Single and 0.9 has no exact binary form, so the bar
                        ' for Formfaktor 1 may lie a tiny amount off 45. With
                        ' Strahlungsabsorptionsgrad 1 the test compares the September intensity
                        ' directly with that bar: 44 passes with a bracket of about 1, while 46 is
                        ' skipped.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.September < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' For that bracket of 1 with RSE 0.04, UWert 0.3 and net area 80, the
                            ' product is 0.96. Times 0.024 that is 0.02304, and if
                            ' Anzahl_Tage.September is 30 the month gets 0.6912 before
                            ' Bilanzanteil.
                            Berechnung_Sink_Q_S_op.September += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * ((DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.September)) * 0.024 * Anzahl_Tage.September * Bilanzanteil
                        End If
                        ' Zone_Bauteillage and Opak were checked once for the whole component, so
                        ' the twelve month tests look only at radiation. A component that failed
                        ' that outer filter never reaches any of them.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Oktober < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' Anzahl_Tage is shared by both loops and both branches, so changing
                            ' one month's day count rescales that month for every component and
                            ' glazing entry in the same proportion. Going from 30 to 31 days
                            ' raises each October addition by a factor of 31/30.
                            Berechnung_Sink_Q_S_op.Oktober += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * ((DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Oktober)) * 0.024 * Anzahl_Tage.Oktober * Bilanzanteil
                        End If
                        ' Several components add into one month. If one component contributes 10,
                        ' a second is skipped by this test and a third contributes 5, November
                        ' holds 15 before the glazing loop adds anything.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.November < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' The opaque loop reads UWert, while the greenhouse glazing loop reads
                            ' UWert_Gesamt, so editing only one of these fields changes only the
                            ' matching kind of entry.
                            Berechnung_Sink_Q_S_op.November += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * ((DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.November)) * 0.024 * Anzahl_Tage.November * Bilanzanteil
                        End If
                        ' Months are filled component by component: all twelve blocks of one
                        ' component run before the next index. No month holds its final value
                        ' until both the component loop and the glazing loop have finished.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Dezember < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' None of the month blocks touches Jahr, so inside the loops it still
                            ' holds the value Nullnummer(0) gave it. It is only filled at the very
                            ' end of the function.
                            Berechnung_Sink_Q_S_op.Dezember += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * ((DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Dezember)) * 0.024 * Anzahl_Tage.Dezember * Bilanzanteil
                        End If
                    End If
                Next

                ' This is the same inclusive bound as the component loop, so DLL_Bauteil_Fenster
                ' needs an element at index Anzahl_Bauteil_Fenster. Glazing adds into the same
                ' monthly sums as the opaque components.
                For i = 0 To Anzahl_Bauteil_Fenster
                    ' Glazing has no Opak test. Only Zone_Bauteillage = 1 is required here, and
                    ' Nutzungsart then decides whether the entry counts at all.
                    If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then

                        ' Only case 5 changes the result. Cases 0 to 4 and every other value leave
                        ' the monthly sums as they are.
                        Select Case DLL_Bauteil_Fenster(i).Nutzungsart
                            ' Select Case tries Case 5 first and runs at most one arm per glazing
                            ' entry. A matching entry runs all twelve month blocks below and never
                            ' the Case 0 To 4 arm.
                            Case 5 'Gewächshäuser
                                ' Greenhouse glazing uses the same threshold and difference as
                                ' opaque components. The differences are that it takes
                                ' UWert_Gesamt and the full Flaeche, with no Abzugsflaeche
                                ' deducted.
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Januar < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' Greenhouse example: RSE 0.04, UWert_Gesamt 1.2, Flaeche 10,
                                    ' Formfaktor 1 and an absorbed 0.5 × 30 = 15 give 0.04 × 1.2 ×
                                    ' 10 × 30 = 14.4. Times 0.024 that is 0.3456, and with 31 days
                                    ' in Anzahl_Tage.Januar that is 10.7136 before Bilanzanteil.
                                    Berechnung_Sink_Q_S_op.Januar += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * ((DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Januar)) * 0.024 * Anzahl_Tage.Januar * Bilanzanteil
                                End If
                                ' The remaining months repeat January with their own
                                ' Strahlungsintensitaet field and Anzahl_Tage.
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Februar < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' As with opaque components, the bracket is positive whenever
                                    ' this test passes. A greenhouse month therefore only turns
                                    ' negative through the sign of RSE, UWert_Gesamt, Flaeche,
                                    ' Anzahl_Tage or Bilanzanteil.
                                    Berechnung_Sink_Q_S_op.Februar += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * ((DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Februar)) * 0.024 * Anzahl_Tage.Februar * Bilanzanteil
                                End If
                                ' The test is the same expression as in the opaque loop. An opaque
                                ' component and a greenhouse entry with equal
                                ' Strahlungsabsorptionsgrad, Formfaktor and March intensity
                                ' therefore pass or fail together.
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Maerz < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' Compared with an opaque component with the same other
                                    ' values, a greenhouse entry's addition stands in the ratio
                                    ' UWert_Gesamt × Flaeche to UWert × (Flaeche − Abzugsflaeche).
                                    ' UWert_Gesamt 1.2 on 10 against UWert 0.3 on 80 gives 12
                                    ' against 24, so half as much.
                                    Berechnung_Sink_Q_S_op.Maerz += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * ((DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Maerz)) * 0.024 * Anzahl_Tage.Maerz * Bilanzanteil
                                End If
                                ' Entries outside Zone_Bauteillage 1 were filtered out before the
                                ' Select Case, so every entry reaching this April test is a
                                ' greenhouse entry in zone 1.
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.April < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' A Flaeche of 0 makes the April addition zero even when the
                                    ' test passes. With no deduction here, Flaeche is the only
                                    ' area factor.
                                    Berechnung_Sink_Q_S_op.April += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * ((DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.April)) * 0.024 * Anzahl_Tage.April * Bilanzanteil
                                End If
                                ' Several greenhouse entries add into May one after another, on
                                ' top of whatever the opaque loop has already put there.
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Mai < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' The greenhouse addition is linear in UWert_Gesamt. Doubling
                                    ' it from 1.2 to 2.4 doubles every month this entry
                                    ' contributes and leaves the pass or fail of each test
                                    ' unchanged.
                                    Berechnung_Sink_Q_S_op.Mai += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * ((DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Mai)) * 0.024 * Anzahl_Tage.Mai * Bilanzanteil
                                End If
                                ' The June bar for glazing is also Formfaktor × 45. A greenhouse
                                ' Formfaktor of 0.8 sets it at 36, so an absorbed 0.5 × 70 = 35
                                ' still passes with a bracket of 1.
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Juni < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' With that bracket of 1, RSE 0.04, UWert_Gesamt 1.2 and
                                    ' Flaeche 10, the product is 0.48. Times 0.024 that is
                                    ' 0.01152, and with 30 days in Anzahl_Tage.Juni the month gets
                                    ' 0.3456 before Bilanzanteil.
                                    Berechnung_Sink_Q_S_op.Juni += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * ((DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Juni)) * 0.024 * Anzahl_Tage.Juni * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Juli < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' Greenhouse and opaque additions go into the same July field,
                                    ' so the returned value carries only their combined total.
                                    Berechnung_Sink_Q_S_op.Juli += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * ((DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Juli)) * 0.024 * Anzahl_Tage.Juli * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.August < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Berechnung_Sink_Q_S_op.August += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * ((DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.August)) * 0.024 * Anzahl_Tage.August * Bilanzanteil
                                End If
                                ' The September intensity read here belongs to the glazing entry
                                ' itself, not to any opaque component, so glazing and opaque
                                ' components in the same zone can see different radiation.
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.September < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Berechnung_Sink_Q_S_op.September += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * ((DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.September)) * 0.024 * Anzahl_Tage.September * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Oktober < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Berechnung_Sink_Q_S_op.Oktober += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * ((DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Oktober)) * 0.024 * Anzahl_Tage.Oktober * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.November < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Berechnung_Sink_Q_S_op.November += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * ((DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.November)) * 0.024 * Anzahl_Tage.November * Bilanzanteil
                                End If
                                ' Once December is added, the loop moves to the next glazing
                                ' index. After the last one, the branch is done and control passes
                                ' to the Jahr line.
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Dezember < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Berechnung_Sink_Q_S_op.Dezember += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Gesamt * DLL_Bauteil_Fenster(i).Flaeche * ((DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Dezember)) * 0.024 * Anzahl_Tage.Dezember * Bilanzanteil
                                End If
                            ' These lines add nothing. Glazing with Nutzungsart 0 to 4 leaves the
                            ' sums unchanged. Any Nutzungsart outside 0 to 5 matches no case and
                            ' likewise contributes nothing, so only Nutzungsart 5 reaches the
                            ' sums.
                            Case 0 To 4 'Wohnbau & Deckung vollklimatisierter Gebäudeteil
                                ' These thirteen additions of zero leave every month and Jahr at
                                ' their current value, whatever earlier components added. The sums
                                ' after this arm therefore equal the sums before it.
                                Berechnung_Sink_Q_S_op.Januar += 0
                                Berechnung_Sink_Q_S_op.Februar += 0
                                Berechnung_Sink_Q_S_op.Maerz += 0
                                Berechnung_Sink_Q_S_op.April += 0
                                Berechnung_Sink_Q_S_op.Mai += 0
                                Berechnung_Sink_Q_S_op.Juni += 0
                                Berechnung_Sink_Q_S_op.Juli += 0
                                Berechnung_Sink_Q_S_op.August += 0
                                Berechnung_Sink_Q_S_op.September += 0
                                Berechnung_Sink_Q_S_op.Oktober += 0
                                Berechnung_Sink_Q_S_op.November += 0
                                Berechnung_Sink_Q_S_op.Dezember += 0
                                Berechnung_Sink_Q_S_op.Jahr += 0
                        End Select
                    End If
                Next
            ' This branch has the same structure as the real-building branch. It reads
            ' Strahlungsintensitaet_Referenz and UWert_Referenz in place of the real values.
            Case True 'Berechnung mit Referenzwerten
                ' The reference loop uses the same bound Anzahl_Bauteil and the same DLL_Bauteil
                ' array, so it covers exactly the components the real branch would. Only the
                ' values read from each differ.
                For i = 0 To Anzahl_Bauteil
                    ' The filter is identical to the one in the real-building branch, so a
                    ' component excluded there is excluded here as well.
                    If DLL_Bauteil(i).Zone_Bauteillage = 1 And DLL_Bauteil(i).Opak = 1 Then
                        ' The threshold still uses the component's own Strahlungsabsorptionsgrad
                        ' and Formfaktor. Only the radiation intensity is replaced by the
                        ' reference value.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Januar < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' Apart from UWert_Referenz and the reference intensity, this is the
                            ' same product as in the real-building branch, including the
                            ' Abzugsflaeche deduction and the 0.024 × Anzahl_Tage × Bilanzanteil
                            ' factor.
                            Berechnung_Sink_Q_S_op.Januar += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * ((DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Januar)) * 0.024 * Anzahl_Tage.Januar * Bilanzanteil
                        End If
                        ' As for January, the other eleven months here differ only in the month
                        ' field of Strahlungsintensitaet_Referenz and Anzahl_Tage.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Februar < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' Reference example: with UWert_Referenz 0.24 and the January example
                            ' values otherwise (bracket 30, RSE 0.04, net area 80), the product is
                            ' 23.04. Times 0.024 that is 0.55296, and if Anzahl_Tage.Februar is 28
                            ' the month gets about 15.48 before Bilanzanteil.
                            Berechnung_Sink_Q_S_op.Februar += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * ((DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Februar)) * 0.024 * Anzahl_Tage.Februar * Bilanzanteil
                        End If
                        ' A higher reference intensity narrows the bracket. With
                        ' Strahlungsabsorptionsgrad 0.5, a real March intensity of 30 gives a
                        ' bracket of 30, while a reference intensity of 50 gives 20, and a
                        ' reference intensity above 90 drops the month entirely.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Maerz < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' With all else equal, the reference addition differs from the real
                            ' one by UWert_Referenz/UWert times the ratio of the brackets.
                            ' UWert_Referenz 0.24 against UWert 0.3 alone scales the month by 0.8.
                            Berechnung_Sink_Q_S_op.Maerz += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * ((DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Maerz)) * 0.024 * Anzahl_Tage.Maerz * Bilanzanteil
                        End If
                        ' The real-building Strahlungsintensitaet is not read anywhere in this
                        ' branch, so changing it has no effect on a reference call.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.April < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            ' Abzugsflaeche is deducted here exactly as in the real branch, so a
                            ' reference call still depends on the component's own Flaeche and
                            ' Abzugsflaeche.
                            Berechnung_Sink_Q_S_op.April += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * ((DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.April)) * 0.024 * Anzahl_Tage.April * Bilanzanteil
                        End If
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Mai < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            Berechnung_Sink_Q_S_op.Mai += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * ((DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Mai)) * 0.024 * Anzahl_Tage.Mai * Bilanzanteil
                        End If
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Juni < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            Berechnung_Sink_Q_S_op.Juni += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * ((DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Juni)) * 0.024 * Anzahl_Tage.Juni * Bilanzanteil
                        End If
                        ' As in the real branch, a month whose reference intensity reaches the bar
                        ' adds nothing. A month can therefore drop out of the reference result but
                        ' not the real one, or the reverse.
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Juli < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            Berechnung_Sink_Q_S_op.Juli += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * ((DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Juli)) * 0.024 * Anzahl_Tage.Juli * Bilanzanteil
                        End If
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.August < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            Berechnung_Sink_Q_S_op.August += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * ((DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.August)) * 0.024 * Anzahl_Tage.August * Bilanzanteil
                        End If
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.September < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            Berechnung_Sink_Q_S_op.September += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * ((DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.September)) * 0.024 * Anzahl_Tage.September * Bilanzanteil
                        End If
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Oktober < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            Berechnung_Sink_Q_S_op.Oktober += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * ((DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Oktober)) * 0.024 * Anzahl_Tage.Oktober * Bilanzanteil
                        End If
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.November < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            Berechnung_Sink_Q_S_op.November += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * ((DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.November)) * 0.024 * Anzahl_Tage.November * Bilanzanteil
                        End If
                        If DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Dezember < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                            Berechnung_Sink_Q_S_op.Dezember += DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * ((DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Dezember)) * 0.024 * Anzahl_Tage.Dezember * Bilanzanteil
                        End If
                    End If
                Next
                ' This is the reference counterpart of the glazing loop, with the same inclusive
                ' bound and the same Zone_Bauteillage filter.
                For i = 0 To Anzahl_Bauteil_Fenster
                    ' Zone_Bauteillage is read from the glazing entry itself in both branches, and
                    ' reference mode does not substitute a different zone.
                    If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then
                        ' Nutzungsart is also read unchanged, so the same glazing entries count as
                        ' greenhouse entries in both the real and the reference result.
                        Select Case DLL_Bauteil_Fenster(i).Nutzungsart
                            Case 5 'Gewächshäuser
                                ' Greenhouse glazing in the reference case takes UWert_Referenz
                                ' instead of UWert_Gesamt and still uses the full Flaeche. The
                                ' threshold test is unchanged.
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Januar < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' Reference greenhouse example: RSE 0.04, UWert_Referenz 1.3,
                                    ' Flaeche 10 and a bracket of 30 give 15.6. Times 0.024 that
                                    ' is 0.3744, and with 31 days in Anzahl_Tage.Januar that is
                                    ' 11.6064 before Bilanzanteil.
                                    Berechnung_Sink_Q_S_op.Januar += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * ((DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Januar)) * 0.024 * Anzahl_Tage.Januar * Bilanzanteil
                                End If
                                ' The remaining months repeat January with their own
                                ' Strahlungsintensitaet_Referenz field and Anzahl_Tage.
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Februar < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    ' UWert_Gesamt is not read in this branch, so a change to it
                                    ' affects only real-building calls.
                                    Berechnung_Sink_Q_S_op.Februar += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * ((DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Februar)) * 0.024 * Anzahl_Tage.Februar * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Maerz < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Berechnung_Sink_Q_S_op.Maerz += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * ((DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Maerz)) * 0.024 * Anzahl_Tage.Maerz * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.April < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Berechnung_Sink_Q_S_op.April += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * ((DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.April)) * 0.024 * Anzahl_Tage.April * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Mai < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Berechnung_Sink_Q_S_op.Mai += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * ((DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Mai)) * 0.024 * Anzahl_Tage.Mai * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Juni < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Berechnung_Sink_Q_S_op.Juni += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * ((DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Juni)) * 0.024 * Anzahl_Tage.Juni * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Juli < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Berechnung_Sink_Q_S_op.Juli += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * ((DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Juli)) * 0.024 * Anzahl_Tage.Juli * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.August < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Berechnung_Sink_Q_S_op.August += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * ((DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.August)) * 0.024 * Anzahl_Tage.August * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.September < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Berechnung_Sink_Q_S_op.September += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * ((DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.September)) * 0.024 * Anzahl_Tage.September * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Oktober < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Berechnung_Sink_Q_S_op.Oktober += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * ((DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Oktober)) * 0.024 * Anzahl_Tage.Oktober * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.November < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Berechnung_Sink_Q_S_op.November += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * ((DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.November)) * 0.024 * Anzahl_Tage.November * Bilanzanteil
                                End If
                                If DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Dezember < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 Then
                                    Berechnung_Sink_Q_S_op.Dezember += DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * ((DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) - (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Dezember)) * 0.024 * Anzahl_Tage.Dezember * Bilanzanteil
                                End If
                            ' As in the real-building branch, these lines add nothing. Nutzungsart
                            ' values outside 0 to 5 also contribute nothing.
                            Case 0 To 4 'Wohnbau & Deckung vollklimatisierter Gebäudeteil
                                Berechnung_Sink_Q_S_op.Januar += 0
                                Berechnung_Sink_Q_S_op.Februar += 0
                                Berechnung_Sink_Q_S_op.Maerz += 0
                                Berechnung_Sink_Q_S_op.April += 0
                                Berechnung_Sink_Q_S_op.Mai += 0
                                Berechnung_Sink_Q_S_op.Juni += 0
                                Berechnung_Sink_Q_S_op.Juli += 0
                                Berechnung_Sink_Q_S_op.August += 0
                                Berechnung_Sink_Q_S_op.September += 0
                                Berechnung_Sink_Q_S_op.Oktober += 0
                                Berechnung_Sink_Q_S_op.November += 0
                                Berechnung_Sink_Q_S_op.Dezember += 0
                                Berechnung_Sink_Q_S_op.Jahr += 0
                        End Select
                    End If
                Next
        End Select

        ' Jahr is rebuilt here from the twelve months and replaces whatever it held before,
        ' including the "+= 0" steps in the branches above. This line must stay after both
        ' branches so that both the real and the reference results get their yearly total.
        Berechnung_Sink_Q_S_op.Jahr = Berechnung_Sink_Q_S_op.Januar + Berechnung_Sink_Q_S_op.Februar + Berechnung_Sink_Q_S_op.Maerz + Berechnung_Sink_Q_S_op.April + Berechnung_Sink_Q_S_op.Mai + Berechnung_Sink_Q_S_op.Juni + Berechnung_Sink_Q_S_op.Juli + Berechnung_Sink_Q_S_op.August + Berechnung_Sink_Q_S_op.September + Berechnung_Sink_Q_S_op.Oktober + Berechnung_Sink_Q_S_op.November + Berechnung_Sink_Q_S_op.Dezember

    End Function

End Class
