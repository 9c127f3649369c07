' Computes twelve monthly values from an operating time and a supply air temperature, using table
' lookup with straight-line interpolation, and returns them in a Class_Structure.VarErgebnisse.
' The operating time chooses one of two regimes. Up to 12, a single table is read. Above 12 and up
' to 24, a second table is also read, and the two interpolated values are blended linearly over
' the operating time. Within each regime, the temperature chooses one of four bands of width 2
' between 14 and 22, each giving every month a value at its lower and upper edge. Inputs outside
' these ranges match no case, and no month field is written.
Imports DLL_Structure

Partial Public Class Class_18599_2_2025

    ''' <summary>
    ''' Both inputs are Single, so every comparison and formula below runs in Single precision;
    ''' results such as 16.25 or 17.725 may carry small rounding errors. Nothing is validated and
    ''' nothing is thrown. Out-of-range input is handled only by the Select Case branches not
    ''' matching.
    ''' </summary>
    Public Function Tabelle_3_Teil_3(Betriebszeit As Single, Zulufttemperatur As Single) As Class_Structure.VarErgebnisse
        ' Max and Min hold the first table's entries at a band's lower edge (Max) and upper edge
        ' (Min). Ergebnisse_Max and Ergebnisse_Min hold the second table's entries at the same
        ' edges, and only the 12 To 24 branch fills them. All five are declared without New, and
        ' their month fields are assigned directly, so any field no branch writes keeps its
        ' declared default.
        Dim Ergebnisse, Max, Min, Ergebnisse_Max, Ergebnisse_Min As Class_Structure.VarErgebnisse
        ' Width of every temperature band (14 to 16, 16 to 18, 18 to 20, 20 to 22). Dividing an
        ' edge difference by it gives the change per degree. If band widths were changed, this
        ' divisor would have to change with them, or a band's result at its upper edge would no
        ' longer equal its Min entry.
        Dim Linear_a_2024 As Single = 2
        ' Lower edge of the band picked by the inner Select Case. Each band sets it before its
        ' formulas run, so Zulufttemperatur - linear_2024 stays within 0 to 2 (just above 0 to 2,
        ' except for 14 in the first band).
        Dim linear_2024 As Single

        ' Select Case takes the first branch that matches, so a Betriebszeit of exactly 12 goes to
        ' Case <= 12, never to 12 To 24. Values above 24 match neither branch, and neither does
        ' NaN, which fails every comparison. In those cases execution goes straight to Return.
        Select Case Betriebszeit
            ' Covers every operating time up to 12, including zero and negative values. The result
            ' here depends on Zulufttemperatur alone and is read from the first table only.
            Case <= 12
                ' Bands meet at 16, 18 and 20. With first-match semantics, a shared edge belongs
                ' to the lower band. In every band, the Min entries equal the next band's Max
                ' entries month by month, so both bands would give the same result at the edge
                ' anyway. Temperatures below 14 or above 22 match no band.
                Select Case Zulufttemperatur
                    ' Lowest band. Its Max entries are the table values at 14, and its Min entries
                    ' are the values at 16.
                    Case 14 To 16
                        ' For January, February, March and December, the edge entries equal the
                        ' band edges themselves (14 and 16). The interpolation therefore returns
                        ' Zulufttemperatur unchanged for these months, e.g. 15.3 gives 15.3. The
                        ' same holds in all four bands.
                        Max.Januar = 14
                        Min.Januar = 16
                        Max.Februar = 14
                        Min.Februar = 16
                        Max.Maerz = 14
                        Min.Maerz = 16
                        ' From April to October, the entries lie above the temperature edges and
                        ' the spread between them shrinks toward summer. In July, 14 maps to 21.3
                        ' and 16 to 21.5, so the July result moves only 0.2 over the whole band.
                        Max.April = 15.6
                        Min.April = 16.9
                        Max.Mai = 17.9
                        Min.Mai = 18.8
                        Max.Juni = 19.2
                        Min.Juni = 19.6
                        Max.Juli = 21.3
                        Min.Juli = 21.5
                        Max.August = 21.4
                        Min.August = 21.5
                        Max.September = 18.8
                        Min.September = 19.6
                        Max.Oktober = 14.8
                        Min.Oktober = 16.4
                        ' November is close to but not equal to the edges: 14 maps to 14.2 and 16
                        ' to 16.1. So November at 15 gives 14.2 + 1.9 / 2 * 1 = 15.15.
                        Max.November = 14.2
                        Min.November = 16.1
                        Max.Dezember = 14
                        Min.Dezember = 16

                        ' Must be set before the formulas. Left at its default, the offset would
                        ' be measured from 0 instead of from 14, and the result would overshoot
                        ' far beyond the band's Min entry.
                        linear_2024 = 14
                        ' Straight line between the two edge entries: start at the Max entry and
                        ' add the edge difference divided by the band width for each degree above
                        ' the lower edge. At 14 the result is Max.Januar, at 16 it is Min.Januar.
                        ' Example at 15: 14 + (16 - 14) / 2 * (15 - 14) = 15.
                        Ergebnisse.Januar = Max.Januar + (Min.Januar - Max.Januar) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.Februar = Max.Februar + (Min.Februar - Max.Februar) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.Maerz = Max.Maerz + (Min.Maerz - Max.Maerz) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        ' Worked example at Zulufttemperatur 15: 15.6 + (16.9 - 15.6) / 2 * (15 -
                        ' 14) = 15.6 + 0.65 = 16.25.
                        Ergebnisse.April = Max.April + (Min.April - Max.April) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.Mai = Max.Mai + (Min.Mai - Max.Mai) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.Juni = Max.Juni + (Min.Juni - Max.Juni) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        ' Worked example at Zulufttemperatur 14.5: 21.3 + (21.5 - 21.3) / 2 * 0.5
                        ' = 21.35.
                        Ergebnisse.Juli = Max.Juli + (Min.Juli - Max.Juli) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.August = Max.August + (Min.August - Max.August) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.September = Max.September + (Min.September - Max.September) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.Oktober = Max.Oktober + (Min.Oktober - Max.Oktober) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.November = Max.November + (Min.November - Max.November) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        ' All twelve months share this same formula shape and differ only in their
                        ' Max and Min pair. Changing a band's table means editing only its Max and
                        ' Min lines.
                        Ergebnisse.Dezember = Max.Dezember + (Min.Dezember - Max.Dezember) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                    ' Second band. Exactly 16 never reaches it, because the preceding 14 To 16
                    ' case has already taken that value.
                    Case 16 To 18
                        ' Each Max entry here repeats the previous band's Min entry for the same
                        ' month (16.9 in April, 21.5 in July, 16.4 in October). This keeps the
                        ' result continuous when the temperature crosses 16.
                        Max.Januar = 16
                        Min.Januar = 18
                        Max.Februar = 16
                        Min.Februar = 18
                        Max.Maerz = 16
                        Min.Maerz = 18
                        Max.April = 16.9
                        Min.April = 18.4
                        Max.Mai = 18.8
                        Min.Mai = 19.8
                        Max.Juni = 19.6
                        Min.Juni = 20.2
                        Max.Juli = 21.5
                        Min.Juli = 21.9
                        Max.August = 21.5
                        Min.August = 21.9
                        Max.September = 19.6
                        Min.September = 20.6
                        Max.Oktober = 16.4
                        Min.Oktober = 18.2
                        Max.November = 16.1
                        Min.November = 18
                        Max.Dezember = 16
                        Min.Dezember = 18

                        ' The offset is now measured from 16, so Zulufttemperatur 17 gives an
                        ' offset of 1 and 18 gives 2.
                        linear_2024 = 16
                        Ergebnisse.Januar = Max.Januar + (Min.Januar - Max.Januar) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.Februar = Max.Februar + (Min.Februar - Max.Februar) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.Maerz = Max.Maerz + (Min.Maerz - Max.Maerz) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        ' Worked example at 17: 16.9 + (18.4 - 16.9) / 2 * 1 = 16.9 + 0.75 =
                        ' 17.65.
                        Ergebnisse.April = Max.April + (Min.April - Max.April) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.Mai = Max.Mai + (Min.Mai - Max.Mai) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.Juni = Max.Juni + (Min.Juni - Max.Juni) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.Juli = Max.Juli + (Min.Juli - Max.Juli) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.August = Max.August + (Min.August - Max.August) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.September = Max.September + (Min.September - Max.September) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        ' Zulufttemperatur 18 is handled by this band: 16.4 + (18.2 - 16.4) / 2 *
                        ' 2 = 18.2. That equals the next band's October Max entry, so the two
                        ' bands agree at 18.
                        Ergebnisse.Oktober = Max.Oktober + (Min.Oktober - Max.Oktober) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.November = Max.November + (Min.November - Max.November) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.Dezember = Max.Dezember + (Min.Dezember - Max.Dezember) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                    ' Third band. Exactly 18 has already been handled by the 16 To 18 case.
                    Case 18 To 20
                        ' Lower-edge entries again repeat the previous band's upper-edge entries
                        ' (18.4 in April, 21.9 in July and August, 20.6 in September).
                        Max.Januar = 18
                        Min.Januar = 20
                        Max.Februar = 18
                        Min.Februar = 20
                        Max.Maerz = 18
                        Min.Maerz = 20
                        Max.April = 18.4
                        Min.April = 20.2
                        Max.Mai = 19.8
                        Min.Mai = 21
                        Max.Juni = 20.2
                        Min.Juni = 21.2
                        Max.Juli = 21.9
                        Min.Juli = 22.7
                        Max.August = 21.9
                        Min.August = 22.6
                        Max.September = 20.6
                        Min.September = 21.8
                        Max.Oktober = 18.2
                        Min.Oktober = 20.1
                        Max.November = 18
                        Min.November = 20
                        Max.Dezember = 18
                        Min.Dezember = 20

                        ' Offset measured from 18 for both edges of this band.
                        linear_2024 = 18
                        Ergebnisse.Januar = Max.Januar + (Min.Januar - Max.Januar) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.Februar = Max.Februar + (Min.Februar - Max.Februar) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.Maerz = Max.Maerz + (Min.Maerz - Max.Maerz) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.April = Max.April + (Min.April - Max.April) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        ' Worked example at 19: 19.8 + (21 - 19.8) / 2 * 1 = 19.8 + 0.6 = 20.4.
                        Ergebnisse.Mai = Max.Mai + (Min.Mai - Max.Mai) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.Juni = Max.Juni + (Min.Juni - Max.Juni) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.Juli = Max.Juli + (Min.Juli - Max.Juli) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.August = Max.August + (Min.August - Max.August) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.September = Max.September + (Min.September - Max.September) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.Oktober = Max.Oktober + (Min.Oktober - Max.Oktober) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.November = Max.November + (Min.November - Max.November) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.Dezember = Max.Dezember + (Min.Dezember - Max.Dezember) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                    ' Top band of this regime. Any Zulufttemperatur above 22 falls through every
                    ' case.
                    Case 20 To 22
                        ' At the upper edge 22, the entries for January to April and October to
                        ' December all equal 22. The summer months stay above it: May 22.4, June
                        ' 22.6, July 23.6, August 23.7, September 23.2.
                        Max.Januar = 20
                        Min.Januar = 22
                        Max.Februar = 20
                        Min.Februar = 22
                        Max.Maerz = 20
                        Min.Maerz = 22
                        Max.April = 20.2
                        Min.April = 22
                        Max.Mai = 21
                        Min.Mai = 22.4
                        Max.Juni = 21.2
                        Min.Juni = 22.6
                        Max.Juli = 22.7
                        Min.Juli = 23.6
                        Max.August = 22.6
                        Min.August = 23.7
                        Max.September = 21.8
                        Min.September = 23.2
                        Max.Oktober = 20.1
                        Min.Oktober = 22
                        Max.November = 20
                        Min.November = 22
                        Max.Dezember = 20
                        Min.Dezember = 22

                        ' Offset measured from 20, the top band's lower edge.
                        linear_2024 = 20
                        Ergebnisse.Januar = Max.Januar + (Min.Januar - Max.Januar) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.Februar = Max.Februar + (Min.Februar - Max.Februar) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.Maerz = Max.Maerz + (Min.Maerz - Max.Maerz) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.April = Max.April + (Min.April - Max.April) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.Mai = Max.Mai + (Min.Mai - Max.Mai) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.Juni = Max.Juni + (Min.Juni - Max.Juni) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        ' Worked example at 21: 22.7 + (23.6 - 22.7) / 2 * 1 = 22.7 + 0.45 =
                        ' 23.15.
                        Ergebnisse.Juli = Max.Juli + (Min.Juli - Max.Juli) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.August = Max.August + (Min.August - Max.August) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.September = Max.September + (Min.September - Max.September) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.Oktober = Max.Oktober + (Min.Oktober - Max.Oktober) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        Ergebnisse.November = Max.November + (Min.November - Max.November) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                        ' Last formula of the Case <= 12 branch. With no Case Else, a temperature
                        ' outside 14 to 22 leaves every month of Ergebnisse unwritten.
                        Ergebnisse.Dezember = Max.Dezember + (Min.Dezember - Max.Dezember) / Linear_a_2024 * (Zulufttemperatur - linear_2024)
                End Select
            ' Runs for operating times above 12 up to and including 24. The result slides linearly
            ' from the first table's value, reached at 12, to the second table's value, reached at
            ' 24.
            Case 12 To 24
                ' Same four bands and the same first-match rule at 16, 18 and 20 as in the
                ' previous branch. Out-of-range temperatures again write nothing.
                Select Case Zulufttemperatur
                    ' Lowest band of the longer-operation regime.
                    Case 14 To 16
                        ' These Max and Min entries are identical to the Case <= 12 branch's 14 To
                        ' 16 entries. As Betriebszeit approaches 12 from above, the result
                        ' approaches exactly what the first branch returns at 12.
                        Max.Januar = 14
                        Min.Januar = 16
                        Max.Februar = 14
                        Min.Februar = 16
                        Max.Maerz = 14
                        Min.Maerz = 16
                        Max.April = 15.6
                        Min.April = 16.9
                        Max.Mai = 17.9
                        Min.Mai = 18.8
                        Max.Juni = 19.2
                        Min.Juni = 19.6
                        Max.Juli = 21.3
                        Min.Juli = 21.5
                        Max.August = 21.4
                        Min.August = 21.5
                        Max.September = 18.8
                        Min.September = 19.6
                        Max.Oktober = 14.8
                        Min.Oktober = 16.4
                        Max.November = 14.2
                        Min.November = 16.1
                        Max.Dezember = 14
                        Min.Dezember = 16

                        ' Second table: the edge entries that the result reaches at Betriebszeit
                        ' 24. In this band, each is at or below the matching first-table entry
                        ' (April 14.9 against 15.6, July 19.5 against 21.3). So a longer operating
                        ' time lowers or keeps the result here.
                        Ergebnisse_Max.Januar = 14
                        Ergebnisse_Min.Januar = 16
                        Ergebnisse_Max.Februar = 14
                        Ergebnisse_Min.Februar = 16
                        Ergebnisse_Max.Maerz = 14
                        Ergebnisse_Min.Maerz = 16
                        Ergebnisse_Max.April = 14.9
                        Ergebnisse_Min.April = 16.5
                        Ergebnisse_Max.Mai = 16.5
                        Ergebnisse_Min.Mai = 17.7
                        Ergebnisse_Max.Juni = 17.6
                        Ergebnisse_Min.Juni = 18.3
                        Ergebnisse_Max.Juli = 19.5
                        Ergebnisse_Min.Juli = 19.9
                        Ergebnisse_Max.August = 19.8
                        Ergebnisse_Min.August = 20.1
                        Ergebnisse_Max.September = 17.5
                        Ergebnisse_Min.September = 18.5
                        Ergebnisse_Max.Oktober = 14.5
                        Ergebnisse_Min.Oktober = 16.2
                        Ergebnisse_Max.November = 14.1
                        Ergebnisse_Min.November = 16
                        Ergebnisse_Max.Dezember = 14
                        Ergebnisse_Min.Dezember = 16

                        ' Shared by both interpolations on each line below: the first table and
                        ' the second table are read at the same offset from 14.
                        linear_2024 = 14

                        ' The first parenthesised term is A, the first-table interpolation,
                        ' computed as in Case <= 12. The inner difference subtracts B, the same
                        ' interpolation in the second table. / and * evaluate left to right, so
                        ' the line is A - ((A - B) / 12) * (Betriebszeit - 12): it gives A at 12,
                        ' B at 24, and a straight line between. Both tables use 14 and 16 for
                        ' January, so January equals Zulufttemperatur at any Betriebszeit.
                        Ergebnisse.Januar = (Max.Januar + (Min.Januar - Max.Januar) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Januar + (Min.Januar - Max.Januar) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Januar + (Ergebnisse_Min.Januar - Ergebnisse_Max.Januar) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Februar = (Max.Februar + (Min.Februar - Max.Februar) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Februar + (Min.Februar - Max.Februar) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Februar + (Ergebnisse_Min.Februar - Ergebnisse_Max.Februar) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Maerz = (Max.Maerz + (Min.Maerz - Max.Maerz) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Maerz + (Min.Maerz - Max.Maerz) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Maerz + (Ergebnisse_Min.Maerz - Ergebnisse_Max.Maerz) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.April = (Max.April + (Min.April - Max.April) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.April + (Min.April - Max.April) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.April + (Ergebnisse_Min.April - Ergebnisse_Max.April) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        ' Worked example at Betriebszeit 18 and Zulufttemperatur 15: A = 17.9 +
                        ' 0.9 / 2 * 1 = 18.35 and B = 16.5 + 1.2 / 2 * 1 = 17.1. The result is
                        ' 18.35 - (1.25 / 12) * 6 = 18.35 - 0.625 = 17.725.
                        Ergebnisse.Mai = (Max.Mai + (Min.Mai - Max.Mai) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Mai + (Min.Mai - Max.Mai) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Mai + (Ergebnisse_Min.Mai - Ergebnisse_Max.Mai) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Juni = (Max.Juni + (Min.Juni - Max.Juni) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Juni + (Min.Juni - Max.Juni) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Juni + (Ergebnisse_Min.Juni - Ergebnisse_Max.Juni) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        ' Worked example at Betriebszeit 24 and Zulufttemperatur 16: A = 21.3 +
                        ' 0.2 / 2 * 2 = 21.5 and B = 19.5 + 0.4 / 2 * 2 = 19.9. The result is 21.5
                        ' - 1.6 / 12 * 12 = 19.9, exactly the second table's upper edge.
                        Ergebnisse.Juli = (Max.Juli + (Min.Juli - Max.Juli) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Juli + (Min.Juli - Max.Juli) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Juli + (Ergebnisse_Min.Juli - Ergebnisse_Max.Juli) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.August = (Max.August + (Min.August - Max.August) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.August + (Min.August - Max.August) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.August + (Ergebnisse_Min.August - Ergebnisse_Max.August) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.September = (Max.September + (Min.September - Max.September) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.September + (Min.September - Max.September) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.September + (Ergebnisse_Min.September - Ergebnisse_Max.September) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Oktober = (Max.Oktober + (Min.Oktober - Max.Oktober) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Oktober + (Min.Oktober - Max.Oktober) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Oktober + (Ergebnisse_Min.Oktober - Ergebnisse_Max.Oktober) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.November = (Max.November + (Min.November - Max.November) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.November + (Min.November - Max.November) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.November + (Ergebnisse_Min.November - Ergebnisse_Max.November) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        ' A appears twice in each line. Any edit to the first-table part must be
                        ' made in both copies, or the blend will no longer start from the value
                        ' the Case <= 12 branch returns at 12.
                        Ergebnisse.Dezember = (Max.Dezember + (Min.Dezember - Max.Dezember) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Dezember + (Min.Dezember - Max.Dezember) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Dezember + (Ergebnisse_Min.Dezember - Ergebnisse_Max.Dezember) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                    ' Second band of this regime, for temperatures above 16 up to 18.
                    Case 16 To 18
                        Max.Januar = 16
                        Min.Januar = 18
                        Max.Februar = 16
                        Min.Februar = 18
                        Max.Maerz = 16
                        Min.Maerz = 18
                        Max.April = 16.9
                        Min.April = 18.4
                        Max.Mai = 18.8
                        Min.Mai = 19.8
                        Max.Juni = 19.6
                        Min.Juni = 20.2
                        Max.Juli = 21.5
                        Min.Juli = 21.9
                        Max.August = 21.5
                        Min.August = 21.9
                        Max.September = 19.6
                        Min.September = 20.6
                        Max.Oktober = 16.4
                        Min.Oktober = 18.2
                        Max.November = 16.1
                        Min.November = 18
                        Max.Dezember = 16
                        Min.Dezember = 18

                        ' The second table is continuous across 16 as well: these Max entries
                        ' repeat the previous band's Ergebnisse_Min entries (16.5 in April, 19.9
                        ' in July, 18.5 in September).
                        Ergebnisse_Max.Januar = 16
                        Ergebnisse_Min.Januar = 18
                        Ergebnisse_Max.Februar = 16
                        Ergebnisse_Min.Februar = 18
                        Ergebnisse_Max.Maerz = 16
                        Ergebnisse_Min.Maerz = 18
                        Ergebnisse_Max.April = 16.5
                        Ergebnisse_Min.April = 18.2
                        Ergebnisse_Max.Mai = 17.7
                        Ergebnisse_Min.Mai = 19
                        Ergebnisse_Max.Juni = 18.3
                        Ergebnisse_Min.Juni = 19.4
                        Ergebnisse_Max.Juli = 19.9
                        Ergebnisse_Min.Juli = 20.6
                        Ergebnisse_Max.August = 20.1
                        Ergebnisse_Min.August = 20.8
                        Ergebnisse_Max.September = 18.5
                        Ergebnisse_Min.September = 19.7
                        Ergebnisse_Max.Oktober = 16.2
                        Ergebnisse_Min.Oktober = 18.1
                        Ergebnisse_Max.November = 16
                        Ergebnisse_Min.November = 18
                        Ergebnisse_Max.Dezember = 16
                        Ergebnisse_Min.Dezember = 18

                        ' Both interpolations below measure their offset from 16.
                        linear_2024 = 16

                        Ergebnisse.Januar = (Max.Januar + (Min.Januar - Max.Januar) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Januar + (Min.Januar - Max.Januar) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Januar + (Ergebnisse_Min.Januar - Ergebnisse_Max.Januar) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Februar = (Max.Februar + (Min.Februar - Max.Februar) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Februar + (Min.Februar - Max.Februar) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Februar + (Ergebnisse_Min.Februar - Ergebnisse_Max.Februar) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Maerz = (Max.Maerz + (Min.Maerz - Max.Maerz) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Maerz + (Min.Maerz - Max.Maerz) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Maerz + (Ergebnisse_Min.Maerz - Ergebnisse_Max.Maerz) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        ' Worked example at Betriebszeit 15 and Zulufttemperatur 17: A = 16.9 +
                        ' 1.5 / 2 * 1 = 17.65 and B = 16.5 + 1.7 / 2 * 1 = 17.35. The result is
                        ' 17.65 - (0.3 / 12) * 3 = 17.575.
                        Ergebnisse.April = (Max.April + (Min.April - Max.April) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.April + (Min.April - Max.April) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.April + (Ergebnisse_Min.April - Ergebnisse_Max.April) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Mai = (Max.Mai + (Min.Mai - Max.Mai) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Mai + (Min.Mai - Max.Mai) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Mai + (Ergebnisse_Min.Mai - Ergebnisse_Max.Mai) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Juni = (Max.Juni + (Min.Juni - Max.Juni) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Juni + (Min.Juni - Max.Juni) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Juni + (Ergebnisse_Min.Juni - Ergebnisse_Max.Juni) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Juli = (Max.Juli + (Min.Juli - Max.Juli) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Juli + (Min.Juli - Max.Juli) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Juli + (Ergebnisse_Min.Juli - Ergebnisse_Max.Juli) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.August = (Max.August + (Min.August - Max.August) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.August + (Min.August - Max.August) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.August + (Ergebnisse_Min.August - Ergebnisse_Max.August) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.September = (Max.September + (Min.September - Max.September) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.September + (Min.September - Max.September) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.September + (Ergebnisse_Min.September - Ergebnisse_Max.September) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Oktober = (Max.Oktober + (Min.Oktober - Max.Oktober) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Oktober + (Min.Oktober - Max.Oktober) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Oktober + (Ergebnisse_Min.Oktober - Ergebnisse_Max.Oktober) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.November = (Max.November + (Min.November - Max.November) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.November + (Min.November - Max.November) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.November + (Ergebnisse_Min.November - Ergebnisse_Max.November) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Dezember = (Max.Dezember + (Min.Dezember - Max.Dezember) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Dezember + (Min.Dezember - Max.Dezember) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Dezember + (Ergebnisse_Min.Dezember - Ergebnisse_Max.Dezember) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                    ' Third band of this regime, for temperatures above 18 up to 20.
                    Case 18 To 20
                        Max.Januar = 18
                        Min.Januar = 20
                        Max.Februar = 18
                        Min.Februar = 20
                        Max.Maerz = 18
                        Min.Maerz = 20
                        Max.April = 18.4
                        Min.April = 20.2
                        Max.Mai = 19.8
                        Min.Mai = 21
                        Max.Juni = 20.2
                        Min.Juni = 21.2
                        Max.Juli = 21.9
                        Min.Juli = 22.7
                        Max.August = 21.9
                        Min.August = 22.6
                        Max.September = 20.6
                        Min.September = 21.8
                        Max.Oktober = 18.2
                        Min.Oktober = 20.1
                        Max.November = 18
                        Min.November = 20
                        Max.Dezember = 18
                        Min.Dezember = 20

                        ' These entries repeat the previous band's Ergebnisse_Min entries for the
                        ' same months (18.2 in April, 19 in May, 20.8 in August). This keeps the
                        ' value at Betriebszeit 24 continuous across 18.
                        Ergebnisse_Max.Januar = 18
                        Ergebnisse_Min.Januar = 20
                        Ergebnisse_Max.Februar = 18
                        Ergebnisse_Min.Februar = 20
                        Ergebnisse_Max.Maerz = 18
                        Ergebnisse_Min.Maerz = 20
                        Ergebnisse_Max.April = 18.2
                        Ergebnisse_Min.April = 20.1
                        Ergebnisse_Max.Mai = 19
                        Ergebnisse_Min.Mai = 20.5
                        Ergebnisse_Max.Juni = 19.4
                        Ergebnisse_Min.Juni = 20.7
                        Ergebnisse_Max.Juli = 20.6
                        Ergebnisse_Min.Juli = 21.7
                        Ergebnisse_Max.August = 20.8
                        Ergebnisse_Min.August = 21.7
                        Ergebnisse_Max.September = 19.7
                        Ergebnisse_Min.September = 21.1
                        Ergebnisse_Max.Oktober = 18.1
                        Ergebnisse_Min.Oktober = 20
                        Ergebnisse_Max.November = 18
                        Ergebnisse_Min.November = 20
                        Ergebnisse_Max.Dezember = 18
                        Ergebnisse_Min.Dezember = 20

                        ' Shared lower edge for both tables in this band.
                        linear_2024 = 18

                        Ergebnisse.Januar = (Max.Januar + (Min.Januar - Max.Januar) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Januar + (Min.Januar - Max.Januar) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Januar + (Ergebnisse_Min.Januar - Ergebnisse_Max.Januar) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Februar = (Max.Februar + (Min.Februar - Max.Februar) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Februar + (Min.Februar - Max.Februar) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Februar + (Ergebnisse_Min.Februar - Ergebnisse_Max.Februar) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Maerz = (Max.Maerz + (Min.Maerz - Max.Maerz) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Maerz + (Min.Maerz - Max.Maerz) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Maerz + (Ergebnisse_Min.Maerz - Ergebnisse_Max.Maerz) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.April = (Max.April + (Min.April - Max.April) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.April + (Min.April - Max.April) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.April + (Ergebnisse_Min.April - Ergebnisse_Max.April) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Mai = (Max.Mai + (Min.Mai - Max.Mai) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Mai + (Min.Mai - Max.Mai) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Mai + (Ergebnisse_Min.Mai - Ergebnisse_Max.Mai) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Juni = (Max.Juni + (Min.Juni - Max.Juni) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Juni + (Min.Juni - Max.Juni) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Juni + (Ergebnisse_Min.Juni - Ergebnisse_Max.Juni) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        ' Worked example at Betriebszeit 20 and Zulufttemperatur 19: A = 21.9 +
                        ' 0.8 / 2 * 1 = 22.3 and B = 20.6 + 1.1 / 2 * 1 = 21.15. The result is
                        ' 22.3 - (1.15 / 12) * 8 ≈ 21.533.
                        Ergebnisse.Juli = (Max.Juli + (Min.Juli - Max.Juli) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Juli + (Min.Juli - Max.Juli) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Juli + (Ergebnisse_Min.Juli - Ergebnisse_Max.Juli) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.August = (Max.August + (Min.August - Max.August) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.August + (Min.August - Max.August) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.August + (Ergebnisse_Min.August - Ergebnisse_Max.August) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.September = (Max.September + (Min.September - Max.September) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.September + (Min.September - Max.September) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.September + (Ergebnisse_Min.September - Ergebnisse_Max.September) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Oktober = (Max.Oktober + (Min.Oktober - Max.Oktober) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Oktober + (Min.Oktober - Max.Oktober) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Oktober + (Ergebnisse_Min.Oktober - Ergebnisse_Max.Oktober) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.November = (Max.November + (Min.November - Max.November) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.November + (Min.November - Max.November) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.November + (Ergebnisse_Min.November - Ergebnisse_Max.November) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Dezember = (Max.Dezember + (Min.Dezember - Max.Dezember) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Dezember + (Min.Dezember - Max.Dezember) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Dezember + (Ergebnisse_Min.Dezember - Ergebnisse_Max.Dezember) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                    ' Top band of this regime. As in the other branch, above 22 no case runs.
                    Case 20 To 22
                        Max.Januar = 20
                        Min.Januar = 22
                        Max.Februar = 20
                        Min.Februar = 22
                        Max.Maerz = 20
                        Min.Maerz = 22
                        Max.April = 20.2
                        Min.April = 22
                        Max.Mai = 21
                        Min.Mai = 22.4
                        Max.Juni = 21.2
                        Min.Juni = 22.6
                        Max.Juli = 22.7
                        Min.Juli = 23.6
                        Max.August = 22.6
                        Min.August = 23.7
                        Max.September = 21.8
                        Min.September = 23.2
                        Max.Oktober = 20.1
                        Min.Oktober = 22
                        Max.November = 20
                        Min.November = 22
                        Max.Dezember = 20
                        Min.Dezember = 22

                        ' At the upper edge 22, the second table tops out lower than the first in
                        ' summer (August 22.7 against 23.7, July 23 against 23.6). Spring, autumn
                        ' and winter months mostly stay at 22.
                        Ergebnisse_Max.Januar = 20
                        Ergebnisse_Min.Januar = 22
                        Ergebnisse_Max.Februar = 20
                        Ergebnisse_Min.Februar = 22
                        Ergebnisse_Max.Maerz = 20
                        Ergebnisse_Min.Maerz = 22
                        Ergebnisse_Max.April = 20.1
                        Ergebnisse_Min.April = 22
                        Ergebnisse_Max.Mai = 20.5
                        Ergebnisse_Min.Mai = 22.2
                        Ergebnisse_Max.Juni = 20.7
                        Ergebnisse_Min.Juni = 22.3
                        Ergebnisse_Max.Juli = 21.7
                        Ergebnisse_Min.Juli = 23
                        Ergebnisse_Max.August = 21.7
                        Ergebnisse_Min.August = 22.7
                        Ergebnisse_Max.September = 21.1
                        Ergebnisse_Min.September = 22
                        Ergebnisse_Max.Oktober = 20
                        Ergebnisse_Min.Oktober = 22
                        Ergebnisse_Max.November = 20
                        Ergebnisse_Min.November = 22
                        Ergebnisse_Max.Dezember = 20
                        Ergebnisse_Min.Dezember = 22

                        ' Both interpolations below measure their offset from 20.
                        linear_2024 = 20

                        Ergebnisse.Januar = (Max.Januar + (Min.Januar - Max.Januar) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Januar + (Min.Januar - Max.Januar) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Januar + (Ergebnisse_Min.Januar - Ergebnisse_Max.Januar) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Februar = (Max.Februar + (Min.Februar - Max.Februar) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Februar + (Min.Februar - Max.Februar) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Februar + (Ergebnisse_Min.Februar - Ergebnisse_Max.Februar) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Maerz = (Max.Maerz + (Min.Maerz - Max.Maerz) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Maerz + (Min.Maerz - Max.Maerz) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Maerz + (Ergebnisse_Min.Maerz - Ergebnisse_Max.Maerz) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.April = (Max.April + (Min.April - Max.April) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.April + (Min.April - Max.April) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.April + (Ergebnisse_Min.April - Ergebnisse_Max.April) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Mai = (Max.Mai + (Min.Mai - Max.Mai) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Mai + (Min.Mai - Max.Mai) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Mai + (Ergebnisse_Min.Mai - Ergebnisse_Max.Mai) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Juni = (Max.Juni + (Min.Juni - Max.Juni) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Juni + (Min.Juni - Max.Juni) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Juni + (Ergebnisse_Min.Juni - Ergebnisse_Max.Juni) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Juli = (Max.Juli + (Min.Juli - Max.Juli) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Juli + (Min.Juli - Max.Juli) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Juli + (Ergebnisse_Min.Juli - Ergebnisse_Max.Juli) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        ' Worked example at Betriebszeit 24 and Zulufttemperatur 22: A = 22.6 +
                        ' 1.1 / 2 * 2 = 23.7 and B = 21.7 + 1.0 / 2 * 2 = 22.7. The result is 23.7
                        ' - 1.0 / 12 * 12 = 22.7.
                        Ergebnisse.August = (Max.August + (Min.August - Max.August) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.August + (Min.August - Max.August) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.August + (Ergebnisse_Min.August - Ergebnisse_Max.August) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.September = (Max.September + (Min.September - Max.September) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.September + (Min.September - Max.September) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.September + (Ergebnisse_Min.September - Ergebnisse_Max.September) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.Oktober = (Max.Oktober + (Min.Oktober - Max.Oktober) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Oktober + (Min.Oktober - Max.Oktober) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Oktober + (Ergebnisse_Min.Oktober - Ergebnisse_Max.Oktober) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        Ergebnisse.November = (Max.November + (Min.November - Max.November) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.November + (Min.November - Max.November) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.November + (Ergebnisse_Min.November - Ergebnisse_Max.November) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                        ' Because Betriebszeit above 24 never enters this branch, the factor
                        ' (Betriebszeit - 12) / 12 stays within 0 to 1. The blend never
                        ' extrapolates beyond either table.
                        Ergebnisse.Dezember = (Max.Dezember + (Min.Dezember - Max.Dezember) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - ((Max.Dezember + (Min.Dezember - Max.Dezember) / Linear_a_2024 * (Zulufttemperatur - linear_2024)) - (Ergebnisse_Max.Dezember + (Ergebnisse_Min.Dezember - Ergebnisse_Max.Dezember) / Linear_a_2024 * (Zulufttemperatur - linear_2024))) / 12 * (Betriebszeit - 12)
                End Select
        End Select

        ' Returns the month values written by whichever band ran. If no branch matched
        ' (Betriebszeit above 24 or NaN, or Zulufttemperatur outside 14 to 22 or NaN), Ergebnisse
        ' is returned with none of its month fields assigned here.
        Return Ergebnisse

    End Function

End Class
