Imports DLL_Structure.Class_Structure


Partial Public Class Class_18599_2_2014
    ''' <summary>
    ''' Returns monthly temperatures from table 4 part 3 for a daily operating time in hours and a
    ''' heat-recovery level. Rueckwaermzahl must be exactly 0, 45, 60 or 75. Any other value matches
    ''' no case, so the function returns its unassigned default, and no error is raised. The same
    ''' happens for an operating time above 24 hours.
    ''' </summary>
    Public Function Tabelle_4_Teil_3(Betriebszeit As Single, Rueckwaermzahl As Single) As VarErgebnisse
        ' Holds the 12-hour column of the chosen level. Its months are written field by field with
        ' no New, and the function's own name is filled the same way; with no Return statement,
        ' that name's value is what the function hands back at End Function. A Betriebszeit of NaN
        ' fails both the <= 12 and the 12 To 24 test, so it also matches no case.
        Dim Maximaltemperatur As VarErgebnisse = Nothing
        ' Holds the 24-hour column. Only the 12 To 24 branch fills it, and the interpolation there
        ' reads all twelve of its months.
        Dim Mindesttemperatur As VarErgebnisse = Nothing
        ' The order of the cases matters: exactly 12 hours is caught by the first case, so the
        ' second case only handles times above 12 up to 24. Times below 12, including zero or
        ' negative values, get the 12-hour values unchanged. There is no extrapolation.
        Select Case Betriebszeit 'siehe Tabelle 4 Teil 3
            ' At or below 12 hours the 12-hour column is returned as it is. These values must stay
            ' identical to the Maximaltemperatur values in the 12 To 24 branch. Otherwise the
            ' result would jump between 12 hours and a time just above it.
            Case Is <= 12
                ' The Single is compared with whole-number literals, so the match must be exact. A
                ' fractional level such as 0.45, or 44.9, falls through every case.
                Select Case Rueckwaermzahl
                    ' In every month, level 0 has the lowest 12-hour value of the four levels, and
                    ' each higher level raises every month.
                    Case 0
                        ' January at level 0 is the only negative entry in either column: -1.1
                        ' here and -1.3 in the 24-hour row.
                        Maximaltemperatur.Januar = -1.1
                        Maximaltemperatur.Februar = 1.1
                        Maximaltemperatur.Maerz = 4.9
                        Maximaltemperatur.April = 11.4
                        Maximaltemperatur.Mai = 14.9
                        Maximaltemperatur.Juni = 17.5
                        Maximaltemperatur.Juli = 19.8
                        Maximaltemperatur.August = 19.9
                        Maximaltemperatur.September = 16.1
                        Maximaltemperatur.Oktober = 10
                        Maximaltemperatur.November = 5.4
                        ' At level 0 the 12-hour row runs from -1.1 in January to 19.9 in August,
                        ' a spread of 21.0. That is the widest of the four levels.
                        Maximaltemperatur.Dezember = 1.5

                        ' No rounding or interpolation is applied here. The copied values equal
                        ' what the interpolation below gives at Betriebszeit = 12.
                        Tabelle_4_Teil_3.Januar = Maximaltemperatur.Januar
                        Tabelle_4_Teil_3.Februar = Maximaltemperatur.Februar
                        Tabelle_4_Teil_3.Maerz = Maximaltemperatur.Maerz
                        Tabelle_4_Teil_3.April = Maximaltemperatur.April
                        Tabelle_4_Teil_3.Mai = Maximaltemperatur.Mai
                        Tabelle_4_Teil_3.Juni = Maximaltemperatur.Juni
                        Tabelle_4_Teil_3.Juli = Maximaltemperatur.Juli
                        Tabelle_4_Teil_3.August = Maximaltemperatur.August
                        Tabelle_4_Teil_3.September = Maximaltemperatur.September
                        Tabelle_4_Teil_3.Oktober = Maximaltemperatur.Oktober
                        Tabelle_4_Teil_3.November = Maximaltemperatur.November
                        Tabelle_4_Teil_3.Dezember = Maximaltemperatur.Dezember
                    ' Only the hours are interpolated, never the level, so 50 is not blended from
                    ' the 45 and 60 rows and gets no values at all.
                    Case 45
                        ' Against level 0, every month here is 1.9 to 10.9 higher. The winter
                        ' months gain most: January goes from -1.1 to 9.8, while July and August
                        ' gain only 1.9.
                        Maximaltemperatur.Januar = 9.8
                        Maximaltemperatur.Februar = 11
                        Maximaltemperatur.Maerz = 13.2
                        Maximaltemperatur.April = 16.7
                        Maximaltemperatur.Mai = 18.7
                        Maximaltemperatur.Juni = 20.2
                        Maximaltemperatur.Juli = 21.7
                        Maximaltemperatur.August = 21.8
                        Maximaltemperatur.September = 19.5
                        Maximaltemperatur.Oktober = 16
                        Maximaltemperatur.November = 13.4
                        Maximaltemperatur.Dezember = 11.2

                        ' The level-45 row is copied unchanged, so at 6 hours January is 9.8, the
                        ' same as at 12 hours.
                        Tabelle_4_Teil_3.Januar = Maximaltemperatur.Januar
                        Tabelle_4_Teil_3.Februar = Maximaltemperatur.Februar
                        Tabelle_4_Teil_3.Maerz = Maximaltemperatur.Maerz
                        Tabelle_4_Teil_3.April = Maximaltemperatur.April
                        Tabelle_4_Teil_3.Mai = Maximaltemperatur.Mai
                        Tabelle_4_Teil_3.Juni = Maximaltemperatur.Juni
                        Tabelle_4_Teil_3.Juli = Maximaltemperatur.Juli
                        Tabelle_4_Teil_3.August = Maximaltemperatur.August
                        Tabelle_4_Teil_3.September = Maximaltemperatur.September
                        Tabelle_4_Teil_3.Oktober = Maximaltemperatur.Oktober
                        Tabelle_4_Teil_3.November = Maximaltemperatur.November
                        Tabelle_4_Teil_3.Dezember = Maximaltemperatur.Dezember
                    ' In this row July and August share 22.3, so both months return the same value
                    ' for any time at or below 12 hours.
                    Case 60
                        ' Against level 45, each month rises by 0.5 to 3.6, again most in winter:
                        ' January goes from 9.8 to 13.4.
                        Maximaltemperatur.Januar = 13.4
                        Maximaltemperatur.Februar = 14.3
                        Maximaltemperatur.Maerz = 15.9
                        Maximaltemperatur.April = 18.5
                        Maximaltemperatur.Mai = 19.9
                        Maximaltemperatur.Juni = 21
                        Maximaltemperatur.Juli = 22.3
                        Maximaltemperatur.August = 22.3
                        Maximaltemperatur.September = 20.6
                        Maximaltemperatur.Oktober = 17.9
                        Maximaltemperatur.November = 16
                        Maximaltemperatur.Dezember = 14.5
                        ' Example: at level 60 and 8 hours, March is returned as 15.9, the table
                        ' value itself.
                        Tabelle_4_Teil_3.Januar = Maximaltemperatur.Januar
                        Tabelle_4_Teil_3.Februar = Maximaltemperatur.Februar
                        Tabelle_4_Teil_3.Maerz = Maximaltemperatur.Maerz
                        Tabelle_4_Teil_3.April = Maximaltemperatur.April
                        Tabelle_4_Teil_3.Mai = Maximaltemperatur.Mai
                        Tabelle_4_Teil_3.Juni = Maximaltemperatur.Juni
                        Tabelle_4_Teil_3.Juli = Maximaltemperatur.Juli
                        Tabelle_4_Teil_3.August = Maximaltemperatur.August
                        Tabelle_4_Teil_3.September = Maximaltemperatur.September
                        Tabelle_4_Teil_3.Oktober = Maximaltemperatur.Oktober
                        Tabelle_4_Teil_3.November = Maximaltemperatur.November
                        Tabelle_4_Teil_3.Dezember = Maximaltemperatur.Dezember
                    ' The highest level. Its 12-hour row stays between 17 and 22.9 over the year,
                    ' a spread of 5.9 and the narrowest of the four. Against level 60, each month
                    ' is 0.6 to 3.6 higher.
                    Case 75
                        Maximaltemperatur.Januar = 17
                        Maximaltemperatur.Februar = 17.6
                        Maximaltemperatur.Maerz = 18.6
                        Maximaltemperatur.April = 20.2
                        Maximaltemperatur.Mai = 21.1
                        Maximaltemperatur.Juni = 21.8
                        Maximaltemperatur.Juli = 22.9
                        Maximaltemperatur.August = 22.9
                        Maximaltemperatur.September = 21.7
                        Maximaltemperatur.Oktober = 19.8
                        Maximaltemperatur.November = 18.7
                        Maximaltemperatur.Dezember = 17.7
                        ' The level-75 row is returned unchanged, so at 10 hours July is 22.9.
                        Tabelle_4_Teil_3.Januar = Maximaltemperatur.Januar
                        Tabelle_4_Teil_3.Februar = Maximaltemperatur.Februar
                        Tabelle_4_Teil_3.Maerz = Maximaltemperatur.Maerz
                        Tabelle_4_Teil_3.April = Maximaltemperatur.April
                        Tabelle_4_Teil_3.Mai = Maximaltemperatur.Mai
                        Tabelle_4_Teil_3.Juni = Maximaltemperatur.Juni
                        Tabelle_4_Teil_3.Juli = Maximaltemperatur.Juli
                        Tabelle_4_Teil_3.August = Maximaltemperatur.August
                        Tabelle_4_Teil_3.September = Maximaltemperatur.September
                        Tabelle_4_Teil_3.Oktober = Maximaltemperatur.Oktober
                        Tabelle_4_Teil_3.November = Maximaltemperatur.November
                        Tabelle_4_Teil_3.Dezember = Maximaltemperatur.Dezember
                End Select
            ' Interpolates linearly between the 12-hour column (Maximaltemperatur) and the 24-hour
            ' column (Mindesttemperatur).
            Case 12 To 24
                ' Each level has a 12-hour set and a 24-hour set. Both sets must be filled for all
                ' twelve months, because every month is interpolated.
                Select Case Rueckwaermzahl
                    ' At level 0 the gap between the two columns is widest, up to 2.0 in May (14.9
                    ' against 12.9), so operating hours shift the result most at this level.
                    Case 0
                        ' These values feed only the formula below. At exactly 24 hours their
                        ' weight drops to zero, because a + (b - a) / 12 * 12 = b.
                        Maximaltemperatur.Januar = -1.1
                        Maximaltemperatur.Februar = 1.1
                        Maximaltemperatur.Maerz = 4.9
                        Maximaltemperatur.April = 11.4
                        Maximaltemperatur.Mai = 14.9
                        Maximaltemperatur.Juni = 17.5
                        Maximaltemperatur.Juli = 19.8
                        Maximaltemperatur.August = 19.9
                        Maximaltemperatur.September = 16.1
                        Maximaltemperatur.Oktober = 10
                        Maximaltemperatur.November = 5.4
                        Maximaltemperatur.Dezember = 1.5
                        ' The 24-hour column. In the shown tables its values are at or below the
                        ' 12-hour values, so the result falls, or stays level, as operating hours
                        ' rise.
                        Mindesttemperatur.Januar = -1.3
                        ' Example for May at 24 hours: 14.9 + (12.9 - 14.9) / 12 * 12 = 12.9,
                        ' which is the value set here.
                        Mindesttemperatur.Februar = 0.6
                        Mindesttemperatur.Maerz = 4
                        Mindesttemperatur.April = 9.5
                        Mindesttemperatur.Mai = 12.9
                        Mindesttemperatur.Juni = 15.7
                        Mindesttemperatur.Juli = 18
                        Mindesttemperatur.August = 18.3
                        Mindesttemperatur.September = 14.5
                        Mindesttemperatur.Oktober = 9.1
                        Mindesttemperatur.November = 4.7
                        Mindesttemperatur.Dezember = 1.3
                        ' Result = 12-hour value + (24-hour value - 12-hour value) / 12 * (hours -
                        ' 12). At 12 hours this gives the 12-hour value, and at 24 hours the
                        ' 24-hour value. Example: January at level 0 and 18 hours gives -1.1 +
                        ' (-1.3 - -1.1) / 12 * 6 = -1.2. The result is not rounded, so other hour
                        ' values can give more than one decimal.
                        Tabelle_4_Teil_3.Januar = Maximaltemperatur.Januar + ((Mindesttemperatur.Januar - Maximaltemperatur.Januar) / 12) * ((Betriebszeit - 12))
                        ' Example for April at 20 hours: 11.4 + (9.5 - 11.4) / 12 * 8 = 11.4 -
                        ' 1.2667, about 10.13. The difference is divided by 12 before it is
                        ' multiplied by the hours past 12. Either order gives the same value apart
                        ' from floating-point rounding in the last digits.
                        Tabelle_4_Teil_3.Februar = Maximaltemperatur.Februar + ((Mindesttemperatur.Februar - Maximaltemperatur.Februar) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.Maerz = Maximaltemperatur.Maerz + ((Mindesttemperatur.Maerz - Maximaltemperatur.Maerz) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.April = Maximaltemperatur.April + ((Mindesttemperatur.April - Maximaltemperatur.April) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.Mai = Maximaltemperatur.Mai + ((Mindesttemperatur.Mai - Maximaltemperatur.Mai) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.Juni = Maximaltemperatur.Juni + ((Mindesttemperatur.Juni - Maximaltemperatur.Juni) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.Juli = Maximaltemperatur.Juli + ((Mindesttemperatur.Juli - Maximaltemperatur.Juli) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.August = Maximaltemperatur.August + ((Mindesttemperatur.August - Maximaltemperatur.August) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.September = Maximaltemperatur.September + ((Mindesttemperatur.September - Maximaltemperatur.September) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.Oktober = Maximaltemperatur.Oktober + ((Mindesttemperatur.Oktober - Maximaltemperatur.Oktober) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.November = Maximaltemperatur.November + ((Mindesttemperatur.November - Maximaltemperatur.November) / 12) * ((Betriebszeit - 12))
                        ' December at level 0 moves only from 1.5 to 1.3 over the whole 12-hour
                        ' range, about 0.0167 per hour.
                        Tabelle_4_Teil_3.Dezember = Maximaltemperatur.Dezember + ((Mindesttemperatur.Dezember - Maximaltemperatur.Dezember) / 12) * ((Betriebszeit - 12))
                    ' At level 45 the gaps between the columns are about half those of level 0,
                    ' for example 1.0 in April against 1.9.
                    Case 45
                        Maximaltemperatur.Januar = 9.8
                        Maximaltemperatur.Februar = 11
                        Maximaltemperatur.Maerz = 13.2
                        Maximaltemperatur.April = 16.7
                        Maximaltemperatur.Mai = 18.7
                        Maximaltemperatur.Juni = 20.2
                        Maximaltemperatur.Juli = 21.7
                        Maximaltemperatur.August = 21.8
                        Maximaltemperatur.September = 19.5
                        Maximaltemperatur.Oktober = 16
                        Maximaltemperatur.November = 13.4
                        Maximaltemperatur.Dezember = 11.2
                        ' Each month in this 24-hour row sits 0.1 to 1.2 below its 12-hour value.
                        ' The largest drops are in May and July.
                        Mindesttemperatur.Januar = 9.7
                        Mindesttemperatur.Februar = 10.7
                        Mindesttemperatur.Maerz = 12.7
                        Mindesttemperatur.April = 15.7
                        Mindesttemperatur.Mai = 17.5
                        Mindesttemperatur.Juni = 19.1
                        Mindesttemperatur.Juli = 20.5
                        Mindesttemperatur.August = 20.7
                        Mindesttemperatur.September = 18.5
                        Mindesttemperatur.Oktober = 15.5
                        Mindesttemperatur.November = 13
                        Mindesttemperatur.Dezember = 11.1
                        ' Example: January at level 45 and 18 hours gives 9.8 + (9.7 - 9.8) / 12 *
                        ' 6 = 9.75.
                        Tabelle_4_Teil_3.Januar = Maximaltemperatur.Januar + ((Mindesttemperatur.Januar - Maximaltemperatur.Januar) / 12) * ((Betriebszeit - 12))
                        ' Example: May at 21 hours gives 18.7 + (17.5 - 18.7) / 12 * 9 = 18.7 -
                        ' 0.9 = 17.8. A fractional time works as well: January at 12.5 hours gives
                        ' 9.8 - 0.1 / 12 * 0.5, about 9.796.
                        Tabelle_4_Teil_3.Februar = Maximaltemperatur.Februar + ((Mindesttemperatur.Februar - Maximaltemperatur.Februar) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.Maerz = Maximaltemperatur.Maerz + ((Mindesttemperatur.Maerz - Maximaltemperatur.Maerz) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.April = Maximaltemperatur.April + ((Mindesttemperatur.April - Maximaltemperatur.April) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.Mai = Maximaltemperatur.Mai + ((Mindesttemperatur.Mai - Maximaltemperatur.Mai) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.Juni = Maximaltemperatur.Juni + ((Mindesttemperatur.Juni - Maximaltemperatur.Juni) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.Juli = Maximaltemperatur.Juli + ((Mindesttemperatur.Juli - Maximaltemperatur.Juli) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.August = Maximaltemperatur.August + ((Mindesttemperatur.August - Maximaltemperatur.August) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.September = Maximaltemperatur.September + ((Mindesttemperatur.September - Maximaltemperatur.September) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.Oktober = Maximaltemperatur.Oktober + ((Mindesttemperatur.Oktober - Maximaltemperatur.Oktober) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.November = Maximaltemperatur.November + ((Mindesttemperatur.November - Maximaltemperatur.November) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.Dezember = Maximaltemperatur.Dezember + ((Mindesttemperatur.Dezember - Maximaltemperatur.Dezember) / 12) * ((Betriebszeit - 12))
                    ' Example: at exactly 24 hours every month returns its 24-hour value, so
                    ' January becomes 13.4 + (13.3 - 13.4) / 12 * 12 = 13.3.
                    Case 60
                        Maximaltemperatur.Januar = 13.4
                        Maximaltemperatur.Februar = 14.3
                        Maximaltemperatur.Maerz = 15.9
                        Maximaltemperatur.April = 18.5
                        Maximaltemperatur.Mai = 19.9
                        Maximaltemperatur.Juni = 21
                        Maximaltemperatur.Juli = 22.3
                        Maximaltemperatur.August = 22.3
                        Maximaltemperatur.September = 20.6
                        Maximaltemperatur.Oktober = 17.9
                        Maximaltemperatur.November = 16
                        Maximaltemperatur.Dezember = 14.5
                        ' Each month in this 24-hour row sits 0.1 to 0.9 below its 12-hour value.
                        ' The largest drop is July, from 22.3 to 21.4.
                        Mindesttemperatur.Januar = 13.3
                        Mindesttemperatur.Februar = 14.1
                        Mindesttemperatur.Maerz = 15.5
                        Mindesttemperatur.April = 17.7
                        Mindesttemperatur.Mai = 19.1
                        Mindesttemperatur.Juni = 20.2
                        Mindesttemperatur.Juli = 21.4
                        Mindesttemperatur.August = 21.5
                        Mindesttemperatur.September = 19.9
                        Mindesttemperatur.Oktober = 17.5
                        Mindesttemperatur.November = 15.8
                        Mindesttemperatur.Dezember = 14.4
                        ' Example: July at 16 hours gives 22.3 + (21.4 - 22.3) / 12 * 4 = 22.3 -
                        ' 0.3 = 22.0.
                        Tabelle_4_Teil_3.Januar = Maximaltemperatur.Januar + ((Mindesttemperatur.Januar - Maximaltemperatur.Januar) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.Februar = Maximaltemperatur.Februar + ((Mindesttemperatur.Februar - Maximaltemperatur.Februar) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.Maerz = Maximaltemperatur.Maerz + ((Mindesttemperatur.Maerz - Maximaltemperatur.Maerz) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.April = Maximaltemperatur.April + ((Mindesttemperatur.April - Maximaltemperatur.April) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.Mai = Maximaltemperatur.Mai + ((Mindesttemperatur.Mai - Maximaltemperatur.Mai) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.Juni = Maximaltemperatur.Juni + ((Mindesttemperatur.Juni - Maximaltemperatur.Juni) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.Juli = Maximaltemperatur.Juli + ((Mindesttemperatur.Juli - Maximaltemperatur.Juli) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.August = Maximaltemperatur.August + ((Mindesttemperatur.August - Maximaltemperatur.August) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.September = Maximaltemperatur.September + ((Mindesttemperatur.September - Maximaltemperatur.September) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.Oktober = Maximaltemperatur.Oktober + ((Mindesttemperatur.Oktober - Maximaltemperatur.Oktober) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.November = Maximaltemperatur.November + ((Mindesttemperatur.November - Maximaltemperatur.November) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.Dezember = Maximaltemperatur.Dezember + ((Mindesttemperatur.Dezember - Maximaltemperatur.Dezember) / 12) * ((Betriebszeit - 12))
                    ' This level has the smallest gaps, at most 0.7 (July, 22.9 against 22.2), so
                    ' operating hours change the result least here.
                    Case 75
                        Maximaltemperatur.Januar = 17
                        Maximaltemperatur.Februar = 17.6
                        Maximaltemperatur.Maerz = 18.6
                        Maximaltemperatur.April = 20.2
                        Maximaltemperatur.Mai = 21.1
                        Maximaltemperatur.Juni = 21.8
                        Maximaltemperatur.Juli = 22.9
                        Maximaltemperatur.August = 22.9
                        Maximaltemperatur.September = 21.7
                        Maximaltemperatur.Oktober = 19.8
                        Maximaltemperatur.November = 18.7
                        Maximaltemperatur.Dezember = 17.7
                        ' For January and December at this level, both columns are equal, so those
                        ' months return the same value for any time from 12 to 24 hours.
                        Mindesttemperatur.Januar = 17
                        Mindesttemperatur.Februar = 17.5
                        Mindesttemperatur.Maerz = 18.3
                        Mindesttemperatur.April = 19.7
                        Mindesttemperatur.Mai = 20.6
                        Mindesttemperatur.Juni = 21.3
                        Mindesttemperatur.Juli = 22.2
                        Mindesttemperatur.August = 22.3
                        Mindesttemperatur.September = 21.2
                        Mindesttemperatur.Oktober = 19.6
                        Mindesttemperatur.November = 18.5
                        Mindesttemperatur.Dezember = 17.7
                        Tabelle_4_Teil_3.Januar = Maximaltemperatur.Januar + ((Mindesttemperatur.Januar - Maximaltemperatur.Januar) / 12) * ((Betriebszeit - 12))
                        ' Example: February at 15 hours gives 17.6 + (17.5 - 17.6) / 12 * 3 =
                        ' 17.575.
                        Tabelle_4_Teil_3.Februar = Maximaltemperatur.Februar + ((Mindesttemperatur.Februar - Maximaltemperatur.Februar) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.Maerz = Maximaltemperatur.Maerz + ((Mindesttemperatur.Maerz - Maximaltemperatur.Maerz) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.April = Maximaltemperatur.April + ((Mindesttemperatur.April - Maximaltemperatur.April) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.Mai = Maximaltemperatur.Mai + ((Mindesttemperatur.Mai - Maximaltemperatur.Mai) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.Juni = Maximaltemperatur.Juni + ((Mindesttemperatur.Juni - Maximaltemperatur.Juni) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.Juli = Maximaltemperatur.Juli + ((Mindesttemperatur.Juli - Maximaltemperatur.Juli) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.August = Maximaltemperatur.August + ((Mindesttemperatur.August - Maximaltemperatur.August) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.September = Maximaltemperatur.September + ((Mindesttemperatur.September - Maximaltemperatur.September) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.Oktober = Maximaltemperatur.Oktober + ((Mindesttemperatur.Oktober - Maximaltemperatur.Oktober) / 12) * ((Betriebszeit - 12))
                        Tabelle_4_Teil_3.November = Maximaltemperatur.November + ((Mindesttemperatur.November - Maximaltemperatur.November) / 12) * ((Betriebszeit - 12))
                        ' This is the last month written. The inner Select then ends and control
                        ' falls through to End Function, which returns the months written above. A
                        ' Rueckwaermzahl that matched no case leaves every month as it was on
                        ' entry.
                        Tabelle_4_Teil_3.Dezember = Maximaltemperatur.Dezember + ((Mindesttemperatur.Dezember - Maximaltemperatur.Dezember) / 12) * ((Betriebszeit - 12))

                End Select

        End Select

    End Function

    ''' <summary>
    ''' Derives monthly temperatures from the climate zone's outdoor temperatures rather than from a
    ''' fixed table. Konstante and its Klimazone.Aussentemperatur must be set before the call,
    ''' because every month reads from them.
    ''' </summary>
    Public Function Tabelle_7_Teil_6(Rueckwaermzahl As Single) As VarErgebnisse
        ' The temperature the outdoor value is pulled towards. At Rueckwaermzahl = 1 every month
        ' returns exactly this value.
        Dim Innentemperatur As Single = 21
        ' Rueckwaermzahl is used here as a plain multiplier, not matched against table levels.
        ' With 0 the outdoor temperature is returned, with 1 the value 21, and values in between
        ' blend linearly. Example: outdoor 1.0 and a factor of 0.5 give 1.0 + 0.5 * (21 - 1.0) =
        ' 11.0. A factor above 1 or below 0 is not limited, so the result overshoots 21 or moves
        ' away from it. The result is rounded to one decimal. Math.Round uses round-half-to-even
        ' by default, so an exact midpoint goes to the even digit.
        Tabelle_7_Teil_6.Januar = Math.Round(Konstante.Klimazone.Aussentemperatur.Januar + Rueckwaermzahl * (Innentemperatur - Konstante.Klimazone.Aussentemperatur.Januar), 1)
        ' Each month reads only its own outdoor value, so the twelve lines do not depend on each
        ' other or on their order. Example: outdoor 1.0 with a factor of 0.45 gives 1.0 + 0.45 *
        ' 20 = 10.0. The level 45 that Tabelle_4_Teil_3 matches would give 1.0 + 45 * 20 = 901.0
        ' here.
        Tabelle_7_Teil_6.Februar = Math.Round(Konstante.Klimazone.Aussentemperatur.Februar + Rueckwaermzahl * (Innentemperatur - Konstante.Klimazone.Aussentemperatur.Februar), 1)
        Tabelle_7_Teil_6.Maerz = Math.Round(Konstante.Klimazone.Aussentemperatur.Maerz + Rueckwaermzahl * (Innentemperatur - Konstante.Klimazone.Aussentemperatur.Maerz), 1)
        Tabelle_7_Teil_6.April = Math.Round(Konstante.Klimazone.Aussentemperatur.April + Rueckwaermzahl * (Innentemperatur - Konstante.Klimazone.Aussentemperatur.April), 1)
        Tabelle_7_Teil_6.Mai = Math.Round(Konstante.Klimazone.Aussentemperatur.Mai + Rueckwaermzahl * (Innentemperatur - Konstante.Klimazone.Aussentemperatur.Mai), 1)
        Tabelle_7_Teil_6.Juni = Math.Round(Konstante.Klimazone.Aussentemperatur.Juni + Rueckwaermzahl * (Innentemperatur - Konstante.Klimazone.Aussentemperatur.Juni), 1)
        ' A month whose outdoor value is already 21 returns 21 for any factor, because the bracket
        ' is zero. An outdoor value above 21, with a factor between 0 and 1, is pulled down toward
        ' 21 instead of up.
        Tabelle_7_Teil_6.Juli = Math.Round(Konstante.Klimazone.Aussentemperatur.Juli + Rueckwaermzahl * (Innentemperatur - Konstante.Klimazone.Aussentemperatur.Juli), 1)
        Tabelle_7_Teil_6.August = Math.Round(Konstante.Klimazone.Aussentemperatur.August + Rueckwaermzahl * (Innentemperatur - Konstante.Klimazone.Aussentemperatur.August), 1)
        Tabelle_7_Teil_6.September = Math.Round(Konstante.Klimazone.Aussentemperatur.September + Rueckwaermzahl * (Innentemperatur - Konstante.Klimazone.Aussentemperatur.September), 1)
        Tabelle_7_Teil_6.Oktober = Math.Round(Konstante.Klimazone.Aussentemperatur.Oktober + Rueckwaermzahl * (Innentemperatur - Konstante.Klimazone.Aussentemperatur.Oktober), 1)
        Tabelle_7_Teil_6.November = Math.Round(Konstante.Klimazone.Aussentemperatur.November + Rueckwaermzahl * (Innentemperatur - Konstante.Klimazone.Aussentemperatur.November), 1)
        ' Unlike Tabelle_4_Teil_3, every month here is rounded to one decimal, so the two
        ' functions return values of different precision.
        Tabelle_7_Teil_6.Dezember = Math.Round(Konstante.Klimazone.Aussentemperatur.Dezember + Rueckwaermzahl * (Innentemperatur - Konstante.Klimazone.Aussentemperatur.Dezember), 1)

        ' The explicit Return hands back the function-named variable holding the twelve months
        ' just written. Any other fields of VarErgebnisse keep their default.
        Return Tabelle_7_Teil_6
    End Function

End Class
