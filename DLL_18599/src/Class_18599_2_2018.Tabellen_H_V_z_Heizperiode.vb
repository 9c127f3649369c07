Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2018

#Region "Nutzenergiebedarf"

#Region "Building"


    ''' <summary>
    ''' Returns monthly values for a daily operating time (Betriebszeit, h/d) and a heat-recovery
    ''' figure. Up to 12 h/d the 12 h table is used as is. From 12 to 24 h/d the 12 h and 24 h
    ''' tables are interpolated linearly. Rueckwaermzahl is not interpolated: it must be exactly 0,
    ''' 45, 60 or 75.
    ''' </summary>
    Public Function Tabelle_4_Teil_3(Betriebszeit As Single, Rueckwaermzahl As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        ' Produces monthly values in three ways. Tabelle_4_Teil_3 looks up fixed monthly tables by
        ' daily operating time and heat-recovery figure, and interpolates between them.
        ' Tabelle_7_Teil_6 blends the monthly outdoor temperatures toward 21.
        ' Berechnung_Heizperiode_fuer_Lueftung turns monthly Q_h_b values into one flag per month.
        ' These three methods fill the named fields Januar to Dezember of the shared result
        ' structures, and each month is worked out on its own. None of them calls another:
        ' Tabelle_7_Teil_6 needs Konstante.Klimazone.Aussentemperatur to be filled before it runs,
        ' and the flag method needs a Q_h_b that the caller has already computed.
        Dim Ergebnisse As DLL_Structure.Class_Structure.VarErgebnisse
        ' Ergebnisse1 always holds the 12 h/d column for the chosen Rueckwaermzahl. In the branch
        ' below it is copied straight into the result, and in the 12 to 24 h/d branch it is the
        ' starting point of the interpolation.
        Dim Ergebnisse1 As DLL_Structure.Class_Structure.VarErgebnisse
        ' Ergebnisse2 is set and read only in the 12 to 24 h/d branch. The branch up to 12 h/d
        ' never touches it, so nothing there depends on its contents.
        Dim Ergebnisse2 As DLL_Structure.Class_Structure.VarErgebnisse

        ' Case order matters. A value of exactly 12 hits the first case and is never interpolated.
        ' Both branches give the same 12 h values, so the result is the same either way.
        Select Case Betriebszeit
            ' There is no extrapolation below 12 h/d. Any smaller value, including 0 or a negative
            ' one, gets the plain 12 h table.
            Case <= 12 'h/d
                ' In this branch every case fills Ergebnisse1 and then copies it unchanged into
                ' Ergebnisse, so Betriebszeit has no further effect. A higher figure gives higher
                ' values: Januar is -1.1, 9.8, 13.4 and 17 for 0, 45, 60 and 75.
                Select Case Rueckwaermzahl
                    ' Single values are compared exactly, so 44.9 or 0.45 matches no case.
                    Case 0.0F

                        ' These four tables must stay identical to the Ergebnisse1 tables in the
                        ' 12 to 24 h/d branch. Otherwise the result jumps at exactly 12 h/d.
                        Ergebnisse1.Januar = -1.1 'Gradstunden in K*h / m*K*d], Heizstunden in [K*h]
                        ' The 0 table rises from its low of -1.1 in Januar to its peak of 19.9 in
                        ' August and then falls again to 1.5 in Dezember. That is the widest
                        ' yearly spread of the four tables, about 21 between the smallest and
                        ' largest month.
                        Ergebnisse1.Februar = 1.1
                        Ergebnisse1.Maerz = 4.9
                        Ergebnisse1.April = 11.4
                        Ergebnisse1.Mai = 14.9
                        Ergebnisse1.Juni = 17.5
                        Ergebnisse1.Juli = 19.8
                        Ergebnisse1.August = 19.9
                        Ergebnisse1.September = 16.1
                        Ergebnisse1.Oktober = 10
                        Ergebnisse1.November = 5.4
                        Ergebnisse1.Dezember = 1.5

                        ' Because no interpolation happens here, any time up to 12 h/d returns
                        ' these numbers as they stand. For example, 6 h/d with figure 0 gives
                        ' Januar -1.1, the same as 12 h/d.
                        Ergebnisse.Januar = Ergebnisse1.Januar
                        Ergebnisse.Februar = Ergebnisse1.Februar
                        Ergebnisse.Maerz = Ergebnisse1.Maerz
                        Ergebnisse.April = Ergebnisse1.April
                        Ergebnisse.Mai = Ergebnisse1.Mai
                        Ergebnisse.Juni = Ergebnisse1.Juni
                        Ergebnisse.Juli = Ergebnisse1.Juli
                        Ergebnisse.August = Ergebnisse1.August
                        Ergebnisse.September = Ergebnisse1.September
                        Ergebnisse.Oktober = Ergebnisse1.Oktober
                        Ergebnisse.November = Ergebnisse1.November
                        Ergebnisse.Dezember = Ergebnisse1.Dezember

                    ' At 45 the yearly spread narrows to 12.0, from 9.8 in Januar to 21.8 in
                    ' August. In the 0 table it is 21.0, so the winter months change the most as
                    ' the figure rises.
                    Case 45.0F

                        Ergebnisse1.Januar = 9.8
                        Ergebnisse1.Februar = 11
                        Ergebnisse1.Maerz = 13.2
                        Ergebnisse1.April = 16.7
                        Ergebnisse1.Mai = 18.7
                        Ergebnisse1.Juni = 20.2
                        Ergebnisse1.Juli = 21.7
                        Ergebnisse1.August = 21.8
                        Ergebnisse1.September = 19.5
                        Ergebnisse1.Oktober = 16
                        Ergebnisse1.November = 13.4
                        Ergebnisse1.Dezember = 11.2

                        ' This is the same copy as in the 0 case. If the table fills Ergebnisse1
                        ' but this copy is skipped, the result stays unassigned for that figure.
                        Ergebnisse.Januar = Ergebnisse1.Januar
                        Ergebnisse.Februar = Ergebnisse1.Februar
                        Ergebnisse.Maerz = Ergebnisse1.Maerz
                        Ergebnisse.April = Ergebnisse1.April
                        Ergebnisse.Mai = Ergebnisse1.Mai
                        Ergebnisse.Juni = Ergebnisse1.Juni
                        Ergebnisse.Juli = Ergebnisse1.Juli
                        Ergebnisse.August = Ergebnisse1.August
                        Ergebnisse.September = Ergebnisse1.September
                        Ergebnisse.Oktober = Ergebnisse1.Oktober
                        Ergebnisse.November = Ergebnisse1.November
                        Ergebnisse.Dezember = Ergebnisse1.Dezember

                    ' Every month of the 60 table lies strictly between its 45 and 75 values. For
                    ' example, Januar 9.8 < 13.4 < 17 and November 13.4 < 16 < 18.7. A figure such
                    ' as 50 still gets no table, because no case falls back to the nearest row.
                    Case 60.0F

                        Ergebnisse1.Januar = 13.4
                        Ergebnisse1.Februar = 14.3
                        Ergebnisse1.Maerz = 15.9
                        Ergebnisse1.April = 18.5
                        Ergebnisse1.Mai = 19.9
                        Ergebnisse1.Juni = 21
                        Ergebnisse1.Juli = 22.3
                        Ergebnisse1.August = 22.3
                        Ergebnisse1.September = 20.6
                        Ergebnisse1.Oktober = 17.9
                        Ergebnisse1.November = 16
                        Ergebnisse1.Dezember = 14.5

                        Ergebnisse.Januar = Ergebnisse1.Januar
                        Ergebnisse.Februar = Ergebnisse1.Februar
                        Ergebnisse.Maerz = Ergebnisse1.Maerz
                        Ergebnisse.April = Ergebnisse1.April
                        Ergebnisse.Mai = Ergebnisse1.Mai
                        Ergebnisse.Juni = Ergebnisse1.Juni
                        Ergebnisse.Juli = Ergebnisse1.Juli
                        Ergebnisse.August = Ergebnisse1.August
                        Ergebnisse.September = Ergebnisse1.September
                        Ergebnisse.Oktober = Ergebnisse1.Oktober
                        Ergebnisse.November = Ergebnisse1.November
                        Ergebnisse.Dezember = Ergebnisse1.Dezember

                    ' The 75 table is the highest of the four in every month. Juli and August are
                    ' equal at 22.9, and the spread over the year is only 5.9, from 17 to 22.9.
                    Case 75.0F

                        Ergebnisse1.Januar = 17
                        Ergebnisse1.Februar = 17.6
                        Ergebnisse1.Maerz = 18.6
                        Ergebnisse1.April = 20.2
                        Ergebnisse1.Mai = 21.1
                        Ergebnisse1.Juni = 21.8
                        Ergebnisse1.Juli = 22.9
                        Ergebnisse1.August = 22.9
                        Ergebnisse1.September = 21.7
                        Ergebnisse1.Oktober = 19.8
                        Ergebnisse1.November = 18.7
                        Ergebnisse1.Dezember = 17.7

                        Ergebnisse.Januar = Ergebnisse1.Januar
                        Ergebnisse.Februar = Ergebnisse1.Februar
                        Ergebnisse.Maerz = Ergebnisse1.Maerz
                        Ergebnisse.April = Ergebnisse1.April
                        Ergebnisse.Mai = Ergebnisse1.Mai
                        Ergebnisse.Juni = Ergebnisse1.Juni
                        Ergebnisse.Juli = Ergebnisse1.Juli
                        Ergebnisse.August = Ergebnisse1.August
                        Ergebnisse.September = Ergebnisse1.September
                        Ergebnisse.Oktober = Ergebnisse1.Oktober
                        Ergebnisse.November = Ergebnisse1.November
                        Ergebnisse.Dezember = Ergebnisse1.Dezember

                End Select

            ' Above 24 h/d no case matches and nothing is assigned.
            Case 12 To 24 'h/d
                ' The four cases and their 12 h/d values repeat the branch above. Because
                ' Betriebszeit of exactly 12 was already taken by the first case, this branch in
                ' practice sees only values above 12 up to and including 24.
                Select Case Rueckwaermzahl
                    Case 0.0F

                        ' Ergebnisse1 holds the 12 h/d column and Ergebnisse2 the 24 h/d column
                        ' for the same Rueckwaermzahl.
                        Ergebnisse1.Januar = -1.1 'Gradstunden in K*h / m*K*d], Heizstunden in [K*h]
                        Ergebnisse1.Februar = 1.1
                        Ergebnisse1.Maerz = 4.9
                        Ergebnisse1.April = 11.4
                        Ergebnisse1.Mai = 14.9
                        Ergebnisse1.Juni = 17.5
                        Ergebnisse1.Juli = 19.8
                        Ergebnisse1.August = 19.9
                        Ergebnisse1.September = 16.1
                        Ergebnisse1.Oktober = 10
                        Ergebnisse1.November = 5.4
                        Ergebnisse1.Dezember = 1.5
                        ' For figure 0 every 24 h/d value is below its 12 h/d value: Januar -1.3 <
                        ' -1.1, Mai 12.9 < 14.9, Dezember 1.3 < 1.5. The interpolated result
                        ' therefore falls steadily as Betriebszeit goes from 12 to 24. The largest
                        ' drop is 2.0 in Mai.
                        Ergebnisse2.Januar = -1.3
                        Ergebnisse2.Februar = 0.6
                        Ergebnisse2.Maerz = 4
                        Ergebnisse2.April = 9.5
                        Ergebnisse2.Mai = 12.9
                        Ergebnisse2.Juni = 15.7
                        Ergebnisse2.Juli = 18
                        Ergebnisse2.August = 18.3
                        Ergebnisse2.September = 14.5
                        Ergebnisse2.Oktober = 9.1
                        Ergebnisse2.November = 4.7
                        Ergebnisse2.Dezember = 1.3

                        ' Linear in the hours above 12, divided by the 12 hours between the two
                        ' columns. Example for 18 h/d, Januar: -1.1 + (-1.3 - -1.1) / 12 * 6 =
                        ' -1.2. At 24 h/d the result equals Ergebnisse2.
                        Ergebnisse.Januar = Ergebnisse1.Januar + (Ergebnisse2.Januar - Ergebnisse1.Januar) / 12 * (Betriebszeit - 12)
                        ' Example for 15 h/d, Februar: 1.1 + (0.6 - 1.1) / 12 * 3 = 1.1 - 0.125 =
                        ' 0.975.
                        Ergebnisse.Februar = Ergebnisse1.Februar + (Ergebnisse2.Februar - Ergebnisse1.Februar) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Maerz = Ergebnisse1.Maerz + (Ergebnisse2.Maerz - Ergebnisse1.Maerz) / 12 * (Betriebszeit - 12)
                        Ergebnisse.April = Ergebnisse1.April + (Ergebnisse2.April - Ergebnisse1.April) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Mai = Ergebnisse1.Mai + (Ergebnisse2.Mai - Ergebnisse1.Mai) / 12 * (Betriebszeit - 12)
                        ' Example for 20 h/d, Juni: 17.5 + (15.7 - 17.5) / 12 * 8 = 17.5 - 0.15 *
                        ' 8 = 16.3.
                        Ergebnisse.Juni = Ergebnisse1.Juni + (Ergebnisse2.Juni - Ergebnisse1.Juni) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Juli = Ergebnisse1.Juli + (Ergebnisse2.Juli - Ergebnisse1.Juli) / 12 * (Betriebszeit - 12)
                        Ergebnisse.August = Ergebnisse1.August + (Ergebnisse2.August - Ergebnisse1.August) / 12 * (Betriebszeit - 12)
                        Ergebnisse.September = Ergebnisse1.September + (Ergebnisse2.September - Ergebnisse1.September) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Oktober = Ergebnisse1.Oktober + (Ergebnisse2.Oktober - Ergebnisse1.Oktober) / 12 * (Betriebszeit - 12)
                        Ergebnisse.November = Ergebnisse1.November + (Ergebnisse2.November - Ergebnisse1.November) / 12 * (Betriebszeit - 12)
                        ' The interpolated values are not rounded here, unlike the Math.Round
                        ' calls in Tabelle_7_Teil_6. Callers receive the full fraction, for
                        ' example 0.975 or 9.75.
                        Ergebnisse.Dezember = Ergebnisse1.Dezember + (Ergebnisse2.Dezember - Ergebnisse1.Dezember) / 12 * (Betriebszeit - 12)

                    Case 45.0F

                        ' These are the same 12 h/d numbers as the 45 case of the first branch.
                        ' Both copies must change together, or the result jumps when Betriebszeit
                        ' moves just above 12.
                        Ergebnisse1.Januar = 9.8
                        Ergebnisse1.Februar = 11
                        Ergebnisse1.Maerz = 13.2
                        Ergebnisse1.April = 16.7
                        Ergebnisse1.Mai = 18.7
                        Ergebnisse1.Juni = 20.2
                        Ergebnisse1.Juli = 21.7
                        Ergebnisse1.August = 21.8
                        Ergebnisse1.September = 19.5
                        Ergebnisse1.Oktober = 16
                        Ergebnisse1.November = 13.4
                        Ergebnisse1.Dezember = 11.2
                        ' At 45 the 24 h/d column is at most 1.2 below the 12 h/d column, in Mai
                        ' and Juli. At figure 0 the gap reaches 2.0, so operating time matters
                        ' less as the figure rises.
                        Ergebnisse2.Januar = 9.7
                        Ergebnisse2.Februar = 10.7
                        Ergebnisse2.Maerz = 12.7
                        Ergebnisse2.April = 15.7
                        Ergebnisse2.Mai = 17.5
                        Ergebnisse2.Juni = 19.1
                        Ergebnisse2.Juli = 20.5
                        Ergebnisse2.August = 20.7
                        Ergebnisse2.September = 18.5
                        Ergebnisse2.Oktober = 15.5
                        Ergebnisse2.November = 13
                        Ergebnisse2.Dezember = 11.1

                        ' Same interpolation. Example for 18 h/d, Januar: 9.8 + (9.7 - 9.8) / 12 *
                        ' 6 = 9.75.
                        Ergebnisse.Januar = Ergebnisse1.Januar + (Ergebnisse2.Januar - Ergebnisse1.Januar) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Februar = Ergebnisse1.Februar + (Ergebnisse2.Februar - Ergebnisse1.Februar) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Maerz = Ergebnisse1.Maerz + (Ergebnisse2.Maerz - Ergebnisse1.Maerz) / 12 * (Betriebszeit - 12)
                        Ergebnisse.April = Ergebnisse1.April + (Ergebnisse2.April - Ergebnisse1.April) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Mai = Ergebnisse1.Mai + (Ergebnisse2.Mai - Ergebnisse1.Mai) / 12 * (Betriebszeit - 12)
                        ' Example for 16 h/d, Juni: 20.2 + (19.1 - 20.2) / 12 * 4 = 20.2 - 0.3667
                        ' ≈ 19.83.
                        Ergebnisse.Juni = Ergebnisse1.Juni + (Ergebnisse2.Juni - Ergebnisse1.Juni) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Juli = Ergebnisse1.Juli + (Ergebnisse2.Juli - Ergebnisse1.Juli) / 12 * (Betriebszeit - 12)
                        Ergebnisse.August = Ergebnisse1.August + (Ergebnisse2.August - Ergebnisse1.August) / 12 * (Betriebszeit - 12)
                        Ergebnisse.September = Ergebnisse1.September + (Ergebnisse2.September - Ergebnisse1.September) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Oktober = Ergebnisse1.Oktober + (Ergebnisse2.Oktober - Ergebnisse1.Oktober) / 12 * (Betriebszeit - 12)
                        Ergebnisse.November = Ergebnisse1.November + (Ergebnisse2.November - Ergebnisse1.November) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Dezember = Ergebnisse1.Dezember + (Ergebnisse2.Dezember - Ergebnisse1.Dezember) / 12 * (Betriebszeit - 12)

                    Case 60.0F

                        Ergebnisse1.Januar = 13.4
                        Ergebnisse1.Februar = 14.3
                        Ergebnisse1.Maerz = 15.9
                        Ergebnisse1.April = 18.5
                        Ergebnisse1.Mai = 19.9
                        Ergebnisse1.Juni = 21
                        Ergebnisse1.Juli = 22.3
                        Ergebnisse1.August = 22.3
                        Ergebnisse1.September = 20.6
                        Ergebnisse1.Oktober = 17.9
                        Ergebnisse1.November = 16
                        Ergebnisse1.Dezember = 14.5
                        ' At 60 the gap between the columns shrinks again, to at most 0.9 in Juli.
                        ' Januar and Dezember differ by only 0.1.
                        Ergebnisse2.Januar = 13.3
                        Ergebnisse2.Februar = 14.1
                        Ergebnisse2.Maerz = 15.5
                        Ergebnisse2.April = 17.7
                        Ergebnisse2.Mai = 19.1
                        Ergebnisse2.Juni = 20.2
                        Ergebnisse2.Juli = 21.4
                        Ergebnisse2.August = 21.5
                        Ergebnisse2.September = 19.9
                        Ergebnisse2.Oktober = 17.5
                        Ergebnisse2.November = 15.8
                        Ergebnisse2.Dezember = 14.4

                        ' Example for 21 h/d, April: 18.5 + (17.7 - 18.5) / 12 * 9 = 18.5 - 0.6 =
                        ' 17.9.
                        Ergebnisse.Januar = Ergebnisse1.Januar + (Ergebnisse2.Januar - Ergebnisse1.Januar) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Februar = Ergebnisse1.Februar + (Ergebnisse2.Februar - Ergebnisse1.Februar) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Maerz = Ergebnisse1.Maerz + (Ergebnisse2.Maerz - Ergebnisse1.Maerz) / 12 * (Betriebszeit - 12)
                        Ergebnisse.April = Ergebnisse1.April + (Ergebnisse2.April - Ergebnisse1.April) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Mai = Ergebnisse1.Mai + (Ergebnisse2.Mai - Ergebnisse1.Mai) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Juni = Ergebnisse1.Juni + (Ergebnisse2.Juni - Ergebnisse1.Juni) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Juli = Ergebnisse1.Juli + (Ergebnisse2.Juli - Ergebnisse1.Juli) / 12 * (Betriebszeit - 12)
                        Ergebnisse.August = Ergebnisse1.August + (Ergebnisse2.August - Ergebnisse1.August) / 12 * (Betriebszeit - 12)
                        Ergebnisse.September = Ergebnisse1.September + (Ergebnisse2.September - Ergebnisse1.September) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Oktober = Ergebnisse1.Oktober + (Ergebnisse2.Oktober - Ergebnisse1.Oktober) / 12 * (Betriebszeit - 12)
                        Ergebnisse.November = Ergebnisse1.November + (Ergebnisse2.November - Ergebnisse1.November) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Dezember = Ergebnisse1.Dezember + (Ergebnisse2.Dezember - Ergebnisse1.Dezember) / 12 * (Betriebszeit - 12)

                    Case 75.0F

                        Ergebnisse1.Januar = 17
                        Ergebnisse1.Februar = 17.6
                        Ergebnisse1.Maerz = 18.6
                        Ergebnisse1.April = 20.2
                        Ergebnisse1.Mai = 21.1
                        Ergebnisse1.Juni = 21.8
                        Ergebnisse1.Juli = 22.9
                        Ergebnisse1.August = 22.9
                        Ergebnisse1.September = 21.7
                        Ergebnisse1.Oktober = 19.8
                        Ergebnisse1.November = 18.7
                        Ergebnisse1.Dezember = 17.7
                        ' Apart from the two equal months, the 24 h/d column at 75 lies at most
                        ' 0.7 below the 12 h/d column, in Juli (22.9 to 22.2). This is the
                        ' smallest time effect of the four tables.
                        Ergebnisse2.Januar = 17
                        Ergebnisse2.Februar = 17.5
                        Ergebnisse2.Maerz = 18.3
                        Ergebnisse2.April = 19.7
                        Ergebnisse2.Mai = 20.6
                        Ergebnisse2.Juni = 21.3
                        Ergebnisse2.Juli = 22.2
                        Ergebnisse2.August = 22.3
                        Ergebnisse2.September = 21.2
                        Ergebnisse2.Oktober = 19.6
                        Ergebnisse2.November = 18.5
                        Ergebnisse2.Dezember = 17.7

                        ' At 75 some months are equal in both columns, for example Januar 17 and
                        ' Dezember 17.7. Those months return the same value for any time from 12
                        ' to 24 h/d.
                        Ergebnisse.Januar = Ergebnisse1.Januar + (Ergebnisse2.Januar - Ergebnisse1.Januar) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Februar = Ergebnisse1.Februar + (Ergebnisse2.Februar - Ergebnisse1.Februar) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Maerz = Ergebnisse1.Maerz + (Ergebnisse2.Maerz - Ergebnisse1.Maerz) / 12 * (Betriebszeit - 12)
                        ' Example for 18 h/d, April: 20.2 + (19.7 - 20.2) / 12 * 6 = 20.2 - 0.25 =
                        ' 19.95.
                        Ergebnisse.April = Ergebnisse1.April + (Ergebnisse2.April - Ergebnisse1.April) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Mai = Ergebnisse1.Mai + (Ergebnisse2.Mai - Ergebnisse1.Mai) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Juni = Ergebnisse1.Juni + (Ergebnisse2.Juni - Ergebnisse1.Juni) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Juli = Ergebnisse1.Juli + (Ergebnisse2.Juli - Ergebnisse1.Juli) / 12 * (Betriebszeit - 12)
                        Ergebnisse.August = Ergebnisse1.August + (Ergebnisse2.August - Ergebnisse1.August) / 12 * (Betriebszeit - 12)
                        Ergebnisse.September = Ergebnisse1.September + (Ergebnisse2.September - Ergebnisse1.September) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Oktober = Ergebnisse1.Oktober + (Ergebnisse2.Oktober - Ergebnisse1.Oktober) / 12 * (Betriebszeit - 12)
                        Ergebnisse.November = Ergebnisse1.November + (Ergebnisse2.November - Ergebnisse1.November) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Dezember = Ergebnisse1.Dezember + (Ergebnisse2.Dezember - Ergebnisse1.Dezember) / 12 * (Betriebszeit - 12)

                End Select
        End Select

        ' When no case matched (Betriebszeit above 24, or a Rueckwaermzahl other than 0, 45, 60 or
        ' 75), Ergebnisse is returned with no month assigned and no error is raised. Callers must
        ' pass the exact listed values.
        Return Ergebnisse
    End Function


    ''' <summary>
    ''' Blends each month's outdoor temperature toward the fixed room value Top by the factor
    ''' Rueckwaermzahl. A factor of 0 returns the outdoor temperature and 1 returns Top. Here the
    ''' figure acts as a fraction, not on the 0 to 75 scale of Tabelle_4_Teil_3.
    ''' </summary>
    Public Function Tabelle_7_Teil_6(Rueckwaermzahl As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        ' Unlike Tabelle_4_Teil_3, every month is assigned whatever the argument is, so no input
        ' leaves a month unset. Rueckwaermzahl is not checked for range. A value above 1 pushes
        ' the result past Top, and a negative one pushes it below the outdoor temperature: 1.2
        ' with outdoor 1.0 gives 1.0 + 1.2 * 20 = 25.0.
        Dim Ergebnisse As DLL_Structure.Class_Structure.VarErgebnisse

        'Tabelle 8
        Dim Top As Single = 21

        ' Example: outdoor 1.0 and Rueckwaermzahl 0.6 give 1.0 + 0.6 * (21 - 1.0) = 13.0.
        ' Math.Round to one decimal rounds midpoints to even by default, so 12.25 becomes 12.2.
        Ergebnisse.Januar = Math.Round(Konstante.Klimazone.Aussentemperatur.Januar + Rueckwaermzahl * (Top - Konstante.Klimazone.Aussentemperatur.Januar), 1)
        ' Even with Rueckwaermzahl 0 the outdoor value passes through Math.Round. A month stored
        ' as 1.04 therefore comes back as 1.0, not unchanged.
        Ergebnisse.Februar = Math.Round(Konstante.Klimazone.Aussentemperatur.Februar + Rueckwaermzahl * (Top - Konstante.Klimazone.Aussentemperatur.Februar), 1)
        Ergebnisse.Maerz = Math.Round(Konstante.Klimazone.Aussentemperatur.Maerz + Rueckwaermzahl * (Top - Konstante.Klimazone.Aussentemperatur.Maerz), 1)
        Ergebnisse.April = Math.Round(Konstante.Klimazone.Aussentemperatur.April + Rueckwaermzahl * (Top - Konstante.Klimazone.Aussentemperatur.April), 1)
        Ergebnisse.Mai = Math.Round(Konstante.Klimazone.Aussentemperatur.Mai + Rueckwaermzahl * (Top - Konstante.Klimazone.Aussentemperatur.Mai), 1)
        Ergebnisse.Juni = Math.Round(Konstante.Klimazone.Aussentemperatur.Juni + Rueckwaermzahl * (Top - Konstante.Klimazone.Aussentemperatur.Juni), 1)
        ' Example for Juli with outdoor 18.0 and Rueckwaermzahl 0.5: 18.0 + 0.5 * (21 - 18.0) =
        ' 19.5.
        Ergebnisse.Juli = Math.Round(Konstante.Klimazone.Aussentemperatur.Juli + Rueckwaermzahl * (Top - Konstante.Klimazone.Aussentemperatur.Juli), 1)
        Ergebnisse.August = Math.Round(Konstante.Klimazone.Aussentemperatur.August + Rueckwaermzahl * (Top - Konstante.Klimazone.Aussentemperatur.August), 1)
        Ergebnisse.September = Math.Round(Konstante.Klimazone.Aussentemperatur.September + Rueckwaermzahl * (Top - Konstante.Klimazone.Aussentemperatur.September), 1)
        Ergebnisse.Oktober = Math.Round(Konstante.Klimazone.Aussentemperatur.Oktober + Rueckwaermzahl * (Top - Konstante.Klimazone.Aussentemperatur.Oktober), 1)
        Ergebnisse.November = Math.Round(Konstante.Klimazone.Aussentemperatur.November + Rueckwaermzahl * (Top - Konstante.Klimazone.Aussentemperatur.November), 1)
        ' The outdoor temperatures are read from Konstante.Klimazone.Aussentemperatur on each
        ' call. The result follows whatever monthly values are set there at that moment, so they
        ' must be filled before this method is called.
        Ergebnisse.Dezember = Math.Round(Konstante.Klimazone.Aussentemperatur.Dezember + Rueckwaermzahl * (Top - Konstante.Klimazone.Aussentemperatur.Dezember), 1)

        ' Each month is rounded to one decimal, so values passed on from here carry at most one
        ' decimal digit, apart from binary floating-point representation.
        Return Ergebnisse
    End Function

    Function Berechnung_H_V_z(Nutzung As Class_18599_2_2018.VarNutzung) As Single
        Berechnung_H_V_z = 0
    End Function

    Function Berechnung_H_V_z_Fx(Nutzung As Class_18599_2_2018.VarNutzung) As Single
        Berechnung_H_V_z_Fx = 0
    End Function

    ''' <summary>
    ''' Marks each month as part of the heating season for ventilation when its value in Q_h_b is
    ''' above the threshold. Months are judged one by one: there is no rule that the season be
    ''' continuous. A single mild winter month can therefore drop out between two heating months.
    ''' </summary>
    Function Berechnung_Heizperiode_fuer_Lueftung(Q_h_b As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisseBoolean

        ' A single threshold is shared by all twelve tests, so changing this one value moves the
        ' heating-season limit for every month at once.
        Dim Vergleichswert As Single

        ' The test is strictly greater than. A month whose value is exactly 1.0, or zero, or
        ' negative, counts as outside the heating season.
        Vergleichswert = 1.0
        ' Every month is assigned True or False explicitly, so the result never depends on the
        ' default of the returned structure.
        If Q_h_b.Januar > Vergleichswert Then
            ' The flags are written to the function name, which VB uses as the implicit return
            ' value, so no Return statement is needed. Example: Q_h_b.Januar of 1.01 gives True.
            Berechnung_Heizperiode_fuer_Lueftung.Januar = True
        Else
            Berechnung_Heizperiode_fuer_Lueftung.Januar = False
        End If
        If Q_h_b.Februar > Vergleichswert Then
            Berechnung_Heizperiode_fuer_Lueftung.Februar = True
        Else
            Berechnung_Heizperiode_fuer_Lueftung.Februar = False
        End If
        If Q_h_b.Maerz > Vergleichswert Then
            Berechnung_Heizperiode_fuer_Lueftung.Maerz = True
        Else
            Berechnung_Heizperiode_fuer_Lueftung.Maerz = False
        End If
        If Q_h_b.April > Vergleichswert Then
            Berechnung_Heizperiode_fuer_Lueftung.April = True
        Else
            Berechnung_Heizperiode_fuer_Lueftung.April = False
        End If
        If Q_h_b.Mai > Vergleichswert Then
            Berechnung_Heizperiode_fuer_Lueftung.Mai = True
        Else
            Berechnung_Heizperiode_fuer_Lueftung.Mai = False
        End If
        ' Summer months go through the same test as winter months. No month is forced in or out by
        ' its place in the calendar, so Juni is True whenever its Q_h_b value exceeds 1.0.
        If Q_h_b.Juni > Vergleichswert Then
            Berechnung_Heizperiode_fuer_Lueftung.Juni = True
        Else
            Berechnung_Heizperiode_fuer_Lueftung.Juni = False
        End If
        If Q_h_b.Juli > Vergleichswert Then
            Berechnung_Heizperiode_fuer_Lueftung.Juli = True
        Else
            Berechnung_Heizperiode_fuer_Lueftung.Juli = False
        End If
        If Q_h_b.August > Vergleichswert Then
            Berechnung_Heizperiode_fuer_Lueftung.August = True
        Else
            Berechnung_Heizperiode_fuer_Lueftung.August = False
        End If
        If Q_h_b.September > Vergleichswert Then
            Berechnung_Heizperiode_fuer_Lueftung.September = True
        Else
            Berechnung_Heizperiode_fuer_Lueftung.September = False
        End If
        If Q_h_b.Oktober > Vergleichswert Then
            Berechnung_Heizperiode_fuer_Lueftung.Oktober = True
        Else
            Berechnung_Heizperiode_fuer_Lueftung.Oktober = False
        End If
        If Q_h_b.November > Vergleichswert Then
            Berechnung_Heizperiode_fuer_Lueftung.November = True
        Else
            Berechnung_Heizperiode_fuer_Lueftung.November = False
        End If
        If Q_h_b.Dezember > Vergleichswert Then
            Berechnung_Heizperiode_fuer_Lueftung.Dezember = True
        Else
            ' After Dezember the function ends and returns the twelve flags set above through its
            ' name. Each flag depends only on its own month's Q_h_b value.
            Berechnung_Heizperiode_fuer_Lueftung.Dezember = False
        End If

    End Function


#End Region

#End Region

End Class
