Partial Public Class Class_18599_5_2014

    ''' <summary>
    ''' Returns one cell of a table indexed by temperature class Grad (1 to 51) and column Monat (0
    ''' to 13). Column 0 holds the temperature of the class. Columns 1 to 12 hold the number of
    ''' hours in that month whose outdoor temperature falls in the class. Column 13 holds the hours
    ''' for the whole year. Column 0 is a temperature and can be negative, while every other column
    ''' is a count of zero or more. A caller that loops over columns to collect hours must therefore
    ''' start at 1, or it adds a temperature into a count. All values are whole numbers, even though
    ''' the result type is Single.
    ''' </summary>
    Function theta_Anzahl_WP(Grad As Integer, Monat As Integer) As Single

        ' A Grad outside 1 to 51 matches no Case here, and neither does a Monat outside 0 to 13 in
        ' the inner selects. Either way the function returns 0, the default of its Single result.
        ' That 0 looks the same as a real zero count, and the same as the 0 temperature of class
        ' 16. Range checks therefore have to be done by the caller, because the table cannot
        ' signal a miss.
        Select Case Grad
            ' Classes 1 and 2 (temperatures -15 and -14) have zero hours in every month and in the
            ' year. They still return their temperature in column 0, so a lookup at -15 or -14
            ' finds a class with no hours rather than missing the table.
            Case 1
                ' Every class uses the same inner layout: column 0, then months 1 to 12, then the
                ' annual total in 13. A change to that layout has to be made in all 51 classes, or
                ' the lookups will disagree between classes.
                Select Case Monat
                    ' Each call runs exactly one outer arm and, inside it, exactly one inner arm,
                    ' so the function name, which VB uses as the result variable here, is assigned
                    ' at most once. Whatever that assignment stores is the value End Function
                    ' hands back. Every arm is a plain integer literal with no ranges and no
                    ' overlaps, so the order of arms inside a Select does not change which arm
                    ' matches. Reordering them is harmless, but it makes the per-class layout
                    ' harder to compare by eye.
                    Case 0
                        ' Column 0 is always Grad minus 16, one degree per class. Class 1 gives
                        ' -15, class 16 gives 0 and class 51 gives 35. A temperature T maps back
                        ' to class T + 16, so only whole temperatures from -15 to 35 have a class.
                        theta_Anzahl_WP = -15
                    ' Columns 1 to 12 are the calendar months in order, and the counts are hours.
                    ' Summed over all 51 classes, January gives 744 = 31 × 24, February gives 672
                    ' = 28 × 24 and December gives 744. Column 13 summed over all classes gives
                    ' 8760 = 365 × 24, a year without a leap day. Moving hours between classes in
                    ' one month must keep these sums.
                    Case 1
                        ' The literal is an Integer and is widened to the Single result. Every
                        ' value in the table lies between -15 and 408, well inside the range where
                        ' Single holds whole numbers exactly (up to 16,777,216). No count or
                        ' temperature therefore loses precision on the way out. Sums built from
                        ' these values, even the full 8760 of a year, also stay exact in Single
                        ' arithmetic.
                        theta_Anzahl_WP = 0
                    Case 2
                        theta_Anzahl_WP = 0
                    Case 3
                        theta_Anzahl_WP = 0
                    Case 4
                        theta_Anzahl_WP = 0
                    Case 5
                        theta_Anzahl_WP = 0
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 0
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        ' This December zero matters to a caller that walks the classes upward
                        ' from class 1 to find the first class with hours in a month. For December
                        ' that walk passes classes 1 to 5, which all hold 0, and stops at class 6,
                        ' which holds 4.
                        theta_Anzahl_WP = 0
                    ' In every class, column 13 equals the sum of columns 1 to 12. A loop over 1
                    ' to 13 would count each hour twice. Any change to a monthly value has to be
                    ' matched by the same change to this total.
                    Case 13
                        ' A zero annual total turns any per-class share, such as a month count
                        ' divided by this column, into 0 / 0 for classes 1 and 2. With Single
                        ' operands the / operator does not throw on that. It yields NaN, which
                        ' then spreads silently through any later arithmetic, so a zero test has
                        ' to come before such a division.
                        theta_Anzahl_WP = 0
                End Select
            ' Because both class 1 and class 2 are zero in every month, a running total built from
            ' class 1 upward is still 0 after this class for all twelve months and for the year.
            ' The first nonzero running value for any month therefore appears no earlier than
            ' class 3, and for most months much later.
            Case 2
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = -14
                    Case 1
                        theta_Anzahl_WP = 0
                    Case 2
                        theta_Anzahl_WP = 0
                    Case 3
                        theta_Anzahl_WP = 0
                    Case 4
                        theta_Anzahl_WP = 0
                    Case 5
                        theta_Anzahl_WP = 0
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 0
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 0
                End Select
            ' Class 3 (temperature -13) is the coldest class with any hours: 4, all of them in
            ' January. Its total in column 13 is therefore also 4.
            Case 3
                Select Case Monat
                    Case 0
                        ' Worked example of the column-0 trap: a loop over Monat 0 to 12 for this
                        ' class returns -13 + 4 = -9, not the true 4 hours. A loop over 1 to 12
                        ' gives the correct 4.
                        theta_Anzahl_WP = -13
                    Case 1
                        ' These 4 January hours are also the running count of January hours at or
                        ' below -13, because classes 1 and 2 add nothing. Adding one class at a
                        ' time, the January running count reaches 11 at class 4, 20 at class 5 and
                        ' 27 at class 6.
                        theta_Anzahl_WP = 4
                    Case 2
                        theta_Anzahl_WP = 0
                    Case 3
                        theta_Anzahl_WP = 0
                    Case 4
                        theta_Anzahl_WP = 0
                    Case 5
                        theta_Anzahl_WP = 0
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 0
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 4
                End Select
            ' Classes 3, 4 and 5 have hours only in January, so each of their annual totals equals
            ' the January value: 4, 7 and 9. Through class 5 the annual running count is 4 + 7 + 9
            ' = 20, and all of it is January.
            Case 4
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = -12
                    Case 1
                        theta_Anzahl_WP = 7
                    Case 2
                        theta_Anzahl_WP = 0
                    Case 3
                        theta_Anzahl_WP = 0
                    Case 4
                        theta_Anzahl_WP = 0
                    Case 5
                        theta_Anzahl_WP = 0
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 0
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 7
                End Select
            Case 5
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = -11
                    Case 1
                        theta_Anzahl_WP = 9
                    Case 2
                        theta_Anzahl_WP = 0
                    Case 3
                        theta_Anzahl_WP = 0
                    Case 4
                        theta_Anzahl_WP = 0
                    Case 5
                        theta_Anzahl_WP = 0
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 0
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 9
                End Select
            ' Class 6 (temperature -10) is the coldest class with December hours. Its 7 January
            ' hours and 4 December hours give the 11 in column 13. The annual running count at or
            ' below -10 becomes 4 + 7 + 9 + 11 = 31.
            Case 6
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = -10
                    Case 1
                        theta_Anzahl_WP = 7
                    Case 2
                        theta_Anzahl_WP = 0
                    Case 3
                        theta_Anzahl_WP = 0
                    Case 4
                        theta_Anzahl_WP = 0
                    Case 5
                        theta_Anzahl_WP = 0
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 0
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 4
                    Case 13
                        theta_Anzahl_WP = 11
                End Select
            ' Class 7 is the first class with hours in February. Its total is 4 + 2 + 3 = 9.
            Case 7
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = -9
                    Case 1
                        theta_Anzahl_WP = 4
                    Case 2
                        ' February's first hours are these 2 at -9. From here the February count
                        ' stays above zero in every class up to class 33 (temperature 17), an
                        ' unbroken run of 27 classes.
                        theta_Anzahl_WP = 2
                    Case 3
                        theta_Anzahl_WP = 0
                    Case 4
                        theta_Anzahl_WP = 0
                    Case 5
                        theta_Anzahl_WP = 0
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 0
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 3
                    Case 13
                        theta_Anzahl_WP = 9

                End Select
            ' January does not change smoothly between neighbouring classes: classes 6 to 10 hold
            ' 7, 4, 10, 23 and 18. Interpolating between classes, or finding a peak by stopping at
            ' the first decrease, has to allow for dips like these. This class sums 10 + 4 + 4 =
            ' 18.
            Case 8
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = -8
                    Case 1
                        theta_Anzahl_WP = 10
                    Case 2
                        theta_Anzahl_WP = 4
                    Case 3
                        theta_Anzahl_WP = 0
                    Case 4
                        theta_Anzahl_WP = 0
                    Case 5
                        theta_Anzahl_WP = 0
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 0
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 4
                    Case 13
                        theta_Anzahl_WP = 18
                End Select
            ' Class 9 sums 23 + 1 + 4 = 28. Its 23 January hours are more than the 18 of class 10,
            ' another place where a month's counts fall as the class rises. The annual running
            ' count at or below -7 is 31 + 9 + 18 + 28 = 86.
            Case 9
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = -7
                    Case 1
                        theta_Anzahl_WP = 23
                    Case 2
                        theta_Anzahl_WP = 1
                    Case 3
                        theta_Anzahl_WP = 0
                    Case 4
                        theta_Anzahl_WP = 0
                    Case 5
                        theta_Anzahl_WP = 0
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 0
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 4
                    Case 13
                        theta_Anzahl_WP = 28
                End Select
            ' Worked check for class 10: 18 + 11 + 11 = 40 in column 13.
            Case 10
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = -6
                    Case 1
                        theta_Anzahl_WP = 18
                    Case 2
                        ' The February running count at or below -6 is 2 + 4 + 1 + 11 = 18 of the
                        ' month's 672 hours. All of it comes from classes 7 to 10.
                        theta_Anzahl_WP = 11
                    Case 3
                        theta_Anzahl_WP = 0
                    Case 4
                        theta_Anzahl_WP = 0
                    Case 5
                        theta_Anzahl_WP = 0
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 0
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 11
                    Case 13
                        ' Adding this 40, the annual running count through class 10 is 86 + 40 =
                        ' 126. That means 126 of the year's 8760 hours fall at -6 or colder.
                        theta_Anzahl_WP = 40
                End Select
            ' Classes 11, 12 and 13 each total 117 hours, but their monthly splits differ. For
            ' class 11 the sum is 27 + 25 + 6 + 13 + 46 = 117. Equal totals therefore do not mean
            ' equal monthly rows.
            Case 11
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = -5
                    Case 1
                        theta_Anzahl_WP = 27
                    Case 2
                        theta_Anzahl_WP = 25
                    Case 3
                        ' Class 11 (temperature -5) is the coldest class with March hours (6) and
                        ' with November hours (13). The March counts run without a zero from here
                        ' through class 35 and add up to 744, which is 31 × 24.
                        theta_Anzahl_WP = 6
                    Case 4
                        theta_Anzahl_WP = 0
                    Case 5
                        theta_Anzahl_WP = 0
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 0
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 13
                    Case 12
                        theta_Anzahl_WP = 46
                    Case 13
                        theta_Anzahl_WP = 117
                End Select
            ' Class 12 sums 28 + 27 + 13 + 11 + 38 = 117. Compared with class 11, the months
            ' change by +1, +2, +7, -2 and -8 (January, February, March, November, December).
            ' These changes cancel to 0, which is why the total stays at 117.
            Case 12
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = -4
                    Case 1
                        theta_Anzahl_WP = 28
                    Case 2
                        theta_Anzahl_WP = 27
                    Case 3
                        theta_Anzahl_WP = 13
                    Case 4
                        theta_Anzahl_WP = 0
                    Case 5
                        theta_Anzahl_WP = 0
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 0
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 11
                    Case 12
                        theta_Anzahl_WP = 38
                    Case 13
                        theta_Anzahl_WP = 117
                End Select
            ' Class 13 (temperature -3) is the coldest class with April hours: 4. Its row is 20 +
            ' 19 + 21 + 4 + 10 + 43, which gives the same 117 as classes 11 and 12.
            Case 13
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = -3
                    Case 1
                        theta_Anzahl_WP = 20
                    Case 2
                        theta_Anzahl_WP = 19
                    Case 3
                        theta_Anzahl_WP = 21
                    Case 4
                        theta_Anzahl_WP = 4
                    Case 5
                        theta_Anzahl_WP = 0
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 0
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 10
                    Case 12
                        theta_Anzahl_WP = 43
                    Case 13
                        theta_Anzahl_WP = 117
                End Select
            ' Class 14 sums 43 + 32 + 28 + 6 + 28 + 42 = 179, the first total above 117. The
            ' annual running count at or below -2 is 126 + 3 × 117 + 179 = 656.
            Case 14
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = -2
                    Case 1
                        theta_Anzahl_WP = 43
                    Case 2
                        theta_Anzahl_WP = 32
                    Case 3
                        theta_Anzahl_WP = 28
                    Case 4
                        theta_Anzahl_WP = 6
                    Case 5
                        theta_Anzahl_WP = 0
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 0
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 28
                    Case 12
                        theta_Anzahl_WP = 42
                    Case 13
                        theta_Anzahl_WP = 179
                End Select
            ' The largest single monthly count in the table is here: 109 hours in December for
            ' class 15 (temperature -1).
            Case 15
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = -1
                    Case 1
                        theta_Anzahl_WP = 86
                    Case 2
                        theta_Anzahl_WP = 49
                    Case 3
                        theta_Anzahl_WP = 33
                    Case 4
                        theta_Anzahl_WP = 5
                    Case 5
                        theta_Anzahl_WP = 0
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 0
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        ' Class 15 is the coldest class with October hours: 5. That gives it seven
                        ' nonzero months (January to April, then October to December). It is the
                        ' first class with more than six nonzero months.
                        theta_Anzahl_WP = 5
                    Case 11
                        theta_Anzahl_WP = 33
                    Case 12
                        theta_Anzahl_WP = 109
                    ' Worked check of the total rule for class 15: 86 + 49 + 33 + 5 + 5 + 33 + 109
                    ' = 320.
                    Case 13
                        theta_Anzahl_WP = 320
                End Select
            ' Class 16 returns 0 in column 0 because its temperature is 0. That is the same value
            ' an out-of-range Grad or Monat produces, so a 0 from column 0 alone does not show
            ' whether the lookup hit. Its annual total of 397 is the second largest in the table.
            Case 16
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 0
                    ' Class 16 is the class of temperature 0, so classes 1 to 16 together are the
                    ' hours at or below 0. For January that is 4 + 7 + 9 + 7 + 4 + 10 + 23 + 18 +
                    ' 27 + 28 + 20 + 43 + 86 + 96 = 382 of the month's 744 hours.
                    Case 1
                        theta_Anzahl_WP = 96
                    Case 2
                        ' The February running count through this class is 2 + 4 + 1 + 11 + 25 +
                        ' 27 + 19 + 32 + 49 + 86 = 256. So 256 of February's 672 hours are at or
                        ' below 0.
                        theta_Anzahl_WP = 86
                    Case 3
                        theta_Anzahl_WP = 28
                    Case 4
                        theta_Anzahl_WP = 12
                    Case 5
                        theta_Anzahl_WP = 0
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 0
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        theta_Anzahl_WP = 12
                    Case 11
                        theta_Anzahl_WP = 83
                    Case 12
                        theta_Anzahl_WP = 80
                    Case 13
                        ' Summed over classes 1 to 16, column 13 gives 1373 hours at or below 0
                        ' for the year. That leaves 8760 - 1373 = 7387 hours in classes 17 to 51.
                        theta_Anzahl_WP = 397
                End Select
            ' Class 17 (temperature 1) holds 87 February hours. That is the most of any class in
            ' February, one more than the 86 of class 16. Its row sums to 64 + 87 + 38 + 20 + 21 +
            ' 52 + 53 = 335.
            Case 17
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 1
                    Case 1
                        theta_Anzahl_WP = 64
                    Case 2
                        theta_Anzahl_WP = 87
                    Case 3
                        theta_Anzahl_WP = 38
                    Case 4
                        theta_Anzahl_WP = 20
                    Case 5
                        theta_Anzahl_WP = 0
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 0
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        theta_Anzahl_WP = 21
                    Case 11
                        theta_Anzahl_WP = 52
                    Case 12
                        theta_Anzahl_WP = 53
                    Case 13
                        theta_Anzahl_WP = 335
                End Select
            ' Class 18 (temperature 2) is the coldest class with May hours (4) and the first with
            ' eight nonzero months. Its 72 March hours tie class 20 for the largest March count.
            ' The row sums to 61 + 76 + 72 + 26 + 4 + 22 + 46 + 39 = 346.
            Case 18
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 2
                    Case 1
                        theta_Anzahl_WP = 61
                    Case 2
                        theta_Anzahl_WP = 76
                    Case 3
                        theta_Anzahl_WP = 72
                    Case 4
                        theta_Anzahl_WP = 26
                    Case 5
                        theta_Anzahl_WP = 4
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 0
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        theta_Anzahl_WP = 22
                    Case 11
                        theta_Anzahl_WP = 46
                    Case 12
                        theta_Anzahl_WP = 39
                    Case 13
                        theta_Anzahl_WP = 346
                End Select
            ' Class 19 sums 26 + 49 + 65 + 38 + 4 + 17 + 39 + 29 = 267. That is the smallest
            ' annual total among classes 15 to 33, so totals dip between the 346 of class 18 and
            ' the 307 of class 20.
            Case 19
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 3
                    Case 1
                        theta_Anzahl_WP = 26
                    Case 2
                        theta_Anzahl_WP = 49
                    Case 3
                        theta_Anzahl_WP = 65
                    Case 4
                        theta_Anzahl_WP = 38
                    Case 5
                        theta_Anzahl_WP = 4
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 0
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        theta_Anzahl_WP = 17
                    Case 11
                        theta_Anzahl_WP = 39
                    Case 12
                        theta_Anzahl_WP = 29
                    Case 13
                        theta_Anzahl_WP = 267
                End Select
            ' Class 20 (temperature 4) holds 73 December hours, far more than the 29 of class 19
            ' and the 57 of class 21. The row sums to 16 + 56 + 72 + 35 + 5 + 16 + 34 + 73 = 307.
            Case 20
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 4
                    Case 1
                        theta_Anzahl_WP = 16
                    Case 2
                        theta_Anzahl_WP = 56
                    Case 3
                        theta_Anzahl_WP = 72
                    Case 4
                        theta_Anzahl_WP = 35
                    Case 5
                        theta_Anzahl_WP = 5
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 0
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        theta_Anzahl_WP = 16
                    Case 11
                        theta_Anzahl_WP = 34
                    Case 12
                        theta_Anzahl_WP = 73
                    Case 13
                        theta_Anzahl_WP = 307
                End Select
            ' Class 21 (temperature 5) is the coldest class with September hours (13) and the
            ' first with nine nonzero months. The row sums to 16 + 30 + 61 + 43 + 7 + 13 + 29 + 57
            ' + 57 = 313.
            Case 21
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 5
                    Case 1
                        theta_Anzahl_WP = 16
                    Case 2
                        theta_Anzahl_WP = 30
                    Case 3
                        theta_Anzahl_WP = 61
                    Case 4
                        theta_Anzahl_WP = 43
                    Case 5
                        theta_Anzahl_WP = 7
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 0
                    Case 9
                        theta_Anzahl_WP = 13
                    Case 10
                        theta_Anzahl_WP = 29
                    Case 11
                        theta_Anzahl_WP = 57
                    Case 12
                        theta_Anzahl_WP = 57
                    Case 13
                        theta_Anzahl_WP = 313
                End Select
            ' Class 22 (temperature 6) has the most hours of any class, 408 over the year. That is
            ' 31 + 34 + 58 + 49 + 18 + 5 + 13 + 47 + 102 + 51.
            Case 22
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 6
                    Case 1
                        theta_Anzahl_WP = 31
                    Case 2
                        theta_Anzahl_WP = 34
                    Case 3
                        theta_Anzahl_WP = 58
                    Case 4
                        theta_Anzahl_WP = 49
                    Case 5
                        theta_Anzahl_WP = 18
                    Case 6
                        ' These 5 hours are the first June hours in the table. The June counts
                        ' from here through class 43 add up to 720, which is 30 × 24.
                        theta_Anzahl_WP = 5
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 0
                    Case 9
                        theta_Anzahl_WP = 13
                    Case 10
                        theta_Anzahl_WP = 47
                    Case 11
                        ' The 102 here is the largest November count in any class. November's
                        ' counts run from class 11 to class 30 and add up to 720, which is 30 ×
                        ' 24.
                        theta_Anzahl_WP = 102
                    Case 12
                        theta_Anzahl_WP = 51
                    Case 13
                        theta_Anzahl_WP = 408
                End Select
            ' Class 23 (temperature 7) has only 8 February hours, between the 34 of class 22 and
            ' the 17 of class 24. The row sums to 37 + 8 + 61 + 65 + 24 + 12 + 14 + 53 + 80 + 17 =
            ' 371.
            Case 23
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 7
                    Case 1
                        theta_Anzahl_WP = 37
                    Case 2
                        theta_Anzahl_WP = 8
                    Case 3
                        theta_Anzahl_WP = 61
                    Case 4
                        theta_Anzahl_WP = 65
                    Case 5
                        theta_Anzahl_WP = 24
                    Case 6
                        theta_Anzahl_WP = 12
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 0
                    Case 9
                        theta_Anzahl_WP = 14
                    Case 10
                        theta_Anzahl_WP = 53
                    Case 11
                        theta_Anzahl_WP = 80
                    Case 12
                        theta_Anzahl_WP = 17
                    Case 13
                        theta_Anzahl_WP = 371
                End Select
            ' Class 24 sums 29 + 17 + 60 + 43 + 35 + 17 + 19 + 49 + 31 + 11 = 311. Like classes 22
            ' and 23, it has no hours in July or August.
            Case 24
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 8
                    Case 1
                        theta_Anzahl_WP = 29
                    Case 2
                        theta_Anzahl_WP = 17
                    Case 3
                        theta_Anzahl_WP = 60
                    Case 4
                        theta_Anzahl_WP = 43
                    Case 5
                        theta_Anzahl_WP = 35
                    Case 6
                        theta_Anzahl_WP = 17
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 0
                    Case 9
                        theta_Anzahl_WP = 19
                    Case 10
                        theta_Anzahl_WP = 49
                    Case 11
                        theta_Anzahl_WP = 31
                    Case 12
                        theta_Anzahl_WP = 11
                    Case 13
                        theta_Anzahl_WP = 311
                End Select
            ' Class 25 (temperature 9) is the coldest class with August hours (1), yet its July is
            ' still 0. A class's nonzero months therefore need not form one unbroken run. The row
            ' sums to 33 + 21 + 36 + 47 + 56 + 25 + 1 + 25 + 73 + 27 + 18 = 362.
            Case 25
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 9
                    Case 1
                        theta_Anzahl_WP = 33
                    Case 2
                        theta_Anzahl_WP = 21
                    Case 3
                        theta_Anzahl_WP = 36
                    Case 4
                        theta_Anzahl_WP = 47
                    Case 5
                        theta_Anzahl_WP = 56
                    Case 6
                        theta_Anzahl_WP = 25
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 1
                    Case 9
                        theta_Anzahl_WP = 25
                    Case 10
                        theta_Anzahl_WP = 73
                    Case 11
                        theta_Anzahl_WP = 27
                    Case 12
                        theta_Anzahl_WP = 18
                    Case 13
                        theta_Anzahl_WP = 362
                End Select
            ' Classes 26 to 29 (temperatures 10 to 13) are the only classes with hours in all
            ' twelve months. Class 26 is also the coldest class with any July hours: 7.
            Case 26
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 10
                    Case 1
                        theta_Anzahl_WP = 29
                    Case 2
                        theta_Anzahl_WP = 11
                    Case 3
                        theta_Anzahl_WP = 17
                    Case 4
                        theta_Anzahl_WP = 39
                    Case 5
                        theta_Anzahl_WP = 56
                    Case 6
                        theta_Anzahl_WP = 30
                    Case 7
                        theta_Anzahl_WP = 7
                    Case 8
                        theta_Anzahl_WP = 5
                    Case 9
                        theta_Anzahl_WP = 48
                    Case 10
                        theta_Anzahl_WP = 70
                    Case 11
                        theta_Anzahl_WP = 24
                    Case 12
                        theta_Anzahl_WP = 7
                    Case 13
                        theta_Anzahl_WP = 343
                End Select
            ' Class 27 (temperature 11) sums 15 + 13 + 18 + 46 + 49 + 25 + 17 + 20 + 60 + 78 + 23
            ' + 2 = 366.
            Case 27
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 11
                    Case 1
                        theta_Anzahl_WP = 15
                    Case 2
                        theta_Anzahl_WP = 13
                    Case 3
                        theta_Anzahl_WP = 18
                    Case 4
                        theta_Anzahl_WP = 46
                    Case 5
                        theta_Anzahl_WP = 49
                    Case 6
                        theta_Anzahl_WP = 25
                    Case 7
                        theta_Anzahl_WP = 17
                    Case 8
                        theta_Anzahl_WP = 20
                    Case 9
                        theta_Anzahl_WP = 60
                    Case 10
                        ' The 78 here is the largest October count. October's counts run from
                        ' class 15 to class 39 and add up to 744, which is 31 × 24.
                        theta_Anzahl_WP = 78
                    Case 11
                        theta_Anzahl_WP = 23
                    Case 12
                        theta_Anzahl_WP = 2
                    Case 13
                        theta_Anzahl_WP = 366
                End Select
            ' Class 28 (temperature 12) sums 1 + 4 + 13 + 41 + 52 + 48 + 24 + 20 + 72 + 64 + 15 +
            ' 2 = 356.
            Case 28
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 12
                    Case 1
                        theta_Anzahl_WP = 1
                    Case 2
                        theta_Anzahl_WP = 4
                    Case 3
                        theta_Anzahl_WP = 13
                    Case 4
                        theta_Anzahl_WP = 41
                    Case 5
                        theta_Anzahl_WP = 52
                    Case 6
                        theta_Anzahl_WP = 48
                    Case 7
                        theta_Anzahl_WP = 24
                    Case 8
                        theta_Anzahl_WP = 20
                    Case 9
                        ' The 72 here is the largest September count. September's counts run from
                        ' class 21 to class 44 and add up to 720, which is 30 × 24.
                        theta_Anzahl_WP = 72
                    Case 10
                        theta_Anzahl_WP = 64
                    Case 11
                        theta_Anzahl_WP = 15
                    Case 12
                        theta_Anzahl_WP = 2
                    Case 13
                        theta_Anzahl_WP = 356
                End Select
            ' Worked check for class 29, which has hours in every month: 2 + 3 + 10 + 43 + 60 + 46
            ' + 26 + 21 + 65 + 75 + 11 + 1 = 363.
            Case 29
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 13
                    Case 1
                        theta_Anzahl_WP = 2
                    Case 2
                        theta_Anzahl_WP = 3
                    Case 3
                        theta_Anzahl_WP = 10
                    Case 4
                        theta_Anzahl_WP = 43
                    Case 5
                        theta_Anzahl_WP = 60
                    Case 6
                        theta_Anzahl_WP = 46
                    Case 7
                        theta_Anzahl_WP = 26
                    Case 8
                        theta_Anzahl_WP = 21
                    Case 9
                        theta_Anzahl_WP = 65
                    Case 10
                        theta_Anzahl_WP = 75
                    Case 11
                        theta_Anzahl_WP = 11
                    Case 12
                        ' Class 29 is the warmest class with December hours: 1. December's counts
                        ' are nonzero in every class from 6 to 29 and none outside that range.
                        theta_Anzahl_WP = 1
                    Case 13
                        theta_Anzahl_WP = 363
                End Select
            ' Class 30 (temperature 14) is the warmest class with January hours (2) and with
            ' November hours (1). Its December is 0, which leaves eleven nonzero months. The row
            ' sums to 2 + 1 + 12 + 29 + 46 + 59 + 34 + 40 + 52 + 44 + 1 = 320, the same total as
            ' class 15 at -1. A search by total alone cannot tell the two apart.
            Case 30
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 14
                    Case 1
                        theta_Anzahl_WP = 2
                    Case 2
                        theta_Anzahl_WP = 1
                    Case 3
                        theta_Anzahl_WP = 12
                    Case 4
                        theta_Anzahl_WP = 29
                    Case 5
                        theta_Anzahl_WP = 46
                    Case 6
                        theta_Anzahl_WP = 59
                    Case 7
                        theta_Anzahl_WP = 34
                    Case 8
                        theta_Anzahl_WP = 40
                    Case 9
                        theta_Anzahl_WP = 52
                    Case 10
                        theta_Anzahl_WP = 44
                    Case 11
                        theta_Anzahl_WP = 1
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 320
                End Select
            ' From class 31 (temperature 15) upward every January count is 0. The row sums to 2 +
            ' 9 + 34 + 45 + 67 + 42 + 74 + 59 + 30 = 362, the same total as class 25.
            Case 31
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 15
                    Case 1
                        theta_Anzahl_WP = 0
                    Case 2
                        theta_Anzahl_WP = 2
                    Case 3
                        theta_Anzahl_WP = 9
                    Case 4
                        theta_Anzahl_WP = 34
                    Case 5
                        theta_Anzahl_WP = 45
                    Case 6
                        theta_Anzahl_WP = 67
                    Case 7
                        theta_Anzahl_WP = 42
                    Case 8
                        theta_Anzahl_WP = 74
                    Case 9
                        theta_Anzahl_WP = 59
                    Case 10
                        theta_Anzahl_WP = 30
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 362
                End Select
            ' Class 32 (temperature 16) sums 2 + 4 + 28 + 51 + 48 + 69 + 92 + 70 + 15 = 379, the
            ' third largest annual total after 408 and 397.
            Case 32
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 16
                    Case 1
                        theta_Anzahl_WP = 0
                    Case 2
                        theta_Anzahl_WP = 2
                    Case 3
                        theta_Anzahl_WP = 4
                    Case 4
                        theta_Anzahl_WP = 28
                    Case 5
                        theta_Anzahl_WP = 51
                    Case 6
                        theta_Anzahl_WP = 48
                    Case 7
                        theta_Anzahl_WP = 69
                    Case 8
                        ' The 92 here is the largest August count. August's counts run from class
                        ' 25 to class 51 and add up to 744, which is 31 × 24.
                        theta_Anzahl_WP = 92
                    Case 9
                        theta_Anzahl_WP = 70
                    Case 10
                        theta_Anzahl_WP = 15
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 379
                End Select
            ' Class 33 (temperature 17) is the warmest class with February hours: 2. The row sums
            ' to 2 + 4 + 17 + 50 + 45 + 70 + 77 + 55 + 11 = 331.
            Case 33
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 17
                    Case 1
                        theta_Anzahl_WP = 0
                    Case 2
                        theta_Anzahl_WP = 2
                    Case 3
                        theta_Anzahl_WP = 4
                    Case 4
                        theta_Anzahl_WP = 17
                    Case 5
                        theta_Anzahl_WP = 50
                    Case 6
                        theta_Anzahl_WP = 45
                    Case 7
                        theta_Anzahl_WP = 70
                    Case 8
                        theta_Anzahl_WP = 77
                    Case 9
                        theta_Anzahl_WP = 55
                    Case 10
                        theta_Anzahl_WP = 11
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 331
                End Select
            ' From class 34 (temperature 18) upward there are no hours in January, February,
            ' November or December. Month rows for the warm classes are mostly zero for that
            ' reason.
            Case 34
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 18
                    Case 1
                        theta_Anzahl_WP = 0
                    Case 2
                        theta_Anzahl_WP = 0
                    Case 3
                        theta_Anzahl_WP = 4
                    Case 4
                        theta_Anzahl_WP = 20
                    Case 5
                        theta_Anzahl_WP = 28
                    Case 6
                        theta_Anzahl_WP = 41
                    Case 7
                        ' The 84 here is the largest July count. July's counts run from class 26
                        ' to class 50 and add up to 744, which is 31 × 24.
                        theta_Anzahl_WP = 84
                    Case 8
                        theta_Anzahl_WP = 72
                    Case 9
                        theta_Anzahl_WP = 48
                    Case 10
                        theta_Anzahl_WP = 5
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 302
                End Select
            ' Class 35 (temperature 19) is the warmest class with March hours: 1. The row sums to
            ' 1 + 10 + 30 + 32 + 69 + 59 + 29 + 2 = 232.
            Case 35
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 19
                    Case 1
                        theta_Anzahl_WP = 0
                    Case 2
                        theta_Anzahl_WP = 0
                    Case 3
                        theta_Anzahl_WP = 1
                    Case 4
                        theta_Anzahl_WP = 10
                    Case 5
                        theta_Anzahl_WP = 30
                    Case 6
                        theta_Anzahl_WP = 32
                    Case 7
                        theta_Anzahl_WP = 69
                    Case 8
                        theta_Anzahl_WP = 59
                    Case 9
                        theta_Anzahl_WP = 29
                    Case 10
                        theta_Anzahl_WP = 2
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 232
                End Select
            ' From class 36 (temperature 20) upward every March count is 0. This row sums to 8 +
            ' 28 + 33 + 58 + 52 + 18 + 1 = 198. Over classes 36 to 51, column 13 gives 1013 hours
            ' at 20 or above for the year.
            Case 36
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 20
                    Case 1
                        theta_Anzahl_WP = 0
                    Case 2
                        theta_Anzahl_WP = 0
                    Case 3
                        theta_Anzahl_WP = 0
                    Case 4
                        theta_Anzahl_WP = 8
                    Case 5
                        theta_Anzahl_WP = 28
                    Case 6
                        theta_Anzahl_WP = 33
                    Case 7
                        theta_Anzahl_WP = 58
                    Case 8
                        theta_Anzahl_WP = 52
                    Case 9
                        theta_Anzahl_WP = 18
                    Case 10
                        theta_Anzahl_WP = 1
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 198
                End Select
            ' Class 37 sums 8 + 26 + 30 + 45 + 47 + 20 + 1 = 177. Here August (47) exceeds July
            ' (45), while class 36 has more July hours than August hours (58 against 52).
            Case 37
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 21
                    Case 1
                        theta_Anzahl_WP = 0
                    Case 2
                        theta_Anzahl_WP = 0
                    Case 3
                        theta_Anzahl_WP = 0
                    Case 4
                        theta_Anzahl_WP = 8
                    Case 5
                        theta_Anzahl_WP = 26
                    Case 6
                        theta_Anzahl_WP = 30
                    Case 7
                        theta_Anzahl_WP = 45
                    Case 8
                        theta_Anzahl_WP = 47
                    Case 9
                        theta_Anzahl_WP = 20
                    Case 10
                        theta_Anzahl_WP = 1
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 177
                End Select
            ' Class 38 sums 4 + 22 + 31 + 43 + 36 + 20 + 1 = 157. It is the last class whose
            ' October count is 1.
            Case 38
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 22
                    Case 1
                        theta_Anzahl_WP = 0
                    Case 2
                        theta_Anzahl_WP = 0
                    Case 3
                        theta_Anzahl_WP = 0
                    Case 4
                        ' Class 38 is the warmest class with April hours: 4. April's counts run
                        ' from class 13 to class 38 and add up to 720, which is 30 × 24.
                        theta_Anzahl_WP = 4
                    Case 5
                        theta_Anzahl_WP = 22
                    Case 6
                        theta_Anzahl_WP = 31
                    Case 7
                        theta_Anzahl_WP = 43
                    Case 8
                        theta_Anzahl_WP = 36
                    Case 9
                        theta_Anzahl_WP = 20
                    Case 10
                        theta_Anzahl_WP = 1
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 157
                End Select
            ' Class 39 (temperature 23) is the warmest class with October hours. Its 3 is more
            ' than the 1 held by each of classes 36 to 38. The row sums to 13 + 26 + 37 + 27 + 7 +
            ' 3 = 113.
            Case 39
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 23
                    Case 1
                        theta_Anzahl_WP = 0
                    Case 2
                        theta_Anzahl_WP = 0
                    Case 3
                        theta_Anzahl_WP = 0
                    Case 4
                        theta_Anzahl_WP = 0
                    Case 5
                        theta_Anzahl_WP = 13
                    Case 6
                        theta_Anzahl_WP = 26
                    Case 7
                        theta_Anzahl_WP = 37
                    Case 8
                        theta_Anzahl_WP = 27
                    Case 9
                        theta_Anzahl_WP = 7
                    Case 10
                        theta_Anzahl_WP = 3
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 113
                End Select
            ' Class 40 has hours only from May to September: 8 + 31 + 27 + 20 + 7 = 93. From here
            ' upward October is 0 in every class.
            Case 40
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 24
                    Case 1
                        theta_Anzahl_WP = 0
                    Case 2
                        theta_Anzahl_WP = 0
                    Case 3
                        theta_Anzahl_WP = 0
                    Case 4
                        theta_Anzahl_WP = 0
                    Case 5
                        theta_Anzahl_WP = 8
                    Case 6
                        theta_Anzahl_WP = 31
                    Case 7
                        theta_Anzahl_WP = 27
                    Case 8
                        theta_Anzahl_WP = 20
                    Case 9
                        theta_Anzahl_WP = 7
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 93
                End Select
            ' Class 41 sums 7 + 33 + 25 + 21 + 1 = 87. Its June count of 33 is higher than its
            ' July count of 25.
            Case 41
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 25
                    Case 1
                        theta_Anzahl_WP = 0
                    Case 2
                        theta_Anzahl_WP = 0
                    Case 3
                        theta_Anzahl_WP = 0
                    Case 4
                        theta_Anzahl_WP = 0
                    Case 5
                        theta_Anzahl_WP = 7
                    Case 6
                        theta_Anzahl_WP = 33
                    Case 7
                        theta_Anzahl_WP = 25
                    Case 8
                        theta_Anzahl_WP = 21
                    Case 9
                        theta_Anzahl_WP = 1
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 87
                End Select
            ' Class 42 sums 6 + 19 + 22 + 14 + 1 = 62.
            Case 42
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 26
                    Case 1
                        theta_Anzahl_WP = 0
                    Case 2
                        theta_Anzahl_WP = 0
                    Case 3
                        theta_Anzahl_WP = 0
                    Case 4
                        theta_Anzahl_WP = 0
                    Case 5
                        theta_Anzahl_WP = 6
                    Case 6
                        theta_Anzahl_WP = 19
                    Case 7
                        theta_Anzahl_WP = 22
                    Case 8
                        theta_Anzahl_WP = 14
                    Case 9
                        theta_Anzahl_WP = 1
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 62
                End Select
            ' Class 43 (temperature 27) is the warmest class with June hours: 17. The row sums to
            ' 6 + 17 + 14 + 13 + 2 = 52.
            Case 43
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 27
                    Case 1
                        theta_Anzahl_WP = 0
                    Case 2
                        theta_Anzahl_WP = 0
                    Case 3
                        theta_Anzahl_WP = 0
                    Case 4
                        theta_Anzahl_WP = 0
                    Case 5
                        theta_Anzahl_WP = 6
                    Case 6
                        theta_Anzahl_WP = 17
                    Case 7
                        theta_Anzahl_WP = 14
                    Case 8
                        theta_Anzahl_WP = 13
                    Case 9
                        theta_Anzahl_WP = 2
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 52
                End Select
            ' Class 44 has a 0 in June between 6 in May and 8 in July, so a zero can sit inside a
            ' season's run. The row sums to 6 + 8 + 10 + 2 = 26.
            Case 44
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 28
                    Case 1
                        theta_Anzahl_WP = 0
                    Case 2
                        theta_Anzahl_WP = 0
                    Case 3
                        theta_Anzahl_WP = 0
                    Case 4
                        theta_Anzahl_WP = 0
                    Case 5
                        theta_Anzahl_WP = 6
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 8
                    Case 8
                        theta_Anzahl_WP = 10
                    Case 9
                        theta_Anzahl_WP = 2
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 26
                End Select
            ' Class 45 (temperature 29) is the warmest class with May hours: 2. May's counts run
            ' from class 18 to class 45 and add up to 744, which is 31 × 24. This row sums to 2 +
            ' 7 + 5 = 14.
            Case 45
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 29
                    Case 1
                        theta_Anzahl_WP = 0
                    Case 2
                        theta_Anzahl_WP = 0
                    Case 3
                        theta_Anzahl_WP = 0
                    Case 4
                        theta_Anzahl_WP = 0
                    Case 5
                        theta_Anzahl_WP = 2
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 7
                    Case 8
                        theta_Anzahl_WP = 5
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 14
                End Select
            ' Classes 46 to 51 (temperatures 30 to 35) have hours only in June, July and August,
            ' and most of those classes only in July and August. Their totals are small: 6, 5, 7,
            ' 8, 6 and 2.
            Case 46
                ' Class 46 sums 3 + 3 = 6. Over classes 46 to 51 the annual totals add up to 6 + 5
                ' + 7 + 8 + 6 + 2 = 34 hours at 30 or above.
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 30
                    Case 1
                        theta_Anzahl_WP = 0
                    Case 2
                        theta_Anzahl_WP = 0
                    Case 3
                        theta_Anzahl_WP = 0
                    Case 4
                        theta_Anzahl_WP = 0
                    Case 5
                        theta_Anzahl_WP = 0
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 3
                    Case 8
                        theta_Anzahl_WP = 3
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 6
                End Select
            ' Class 47 sums 3 + 2 = 5, less than the 6 of class 46 and the 7 of class 48. Annual
            ' totals at the warm end do not fall steadily as the class rises.
            Case 47
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 31
                    Case 1
                        theta_Anzahl_WP = 0
                    Case 2
                        theta_Anzahl_WP = 0
                    Case 3
                        theta_Anzahl_WP = 0
                    Case 4
                        theta_Anzahl_WP = 0
                    Case 5
                        theta_Anzahl_WP = 0
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 3
                    Case 8
                        theta_Anzahl_WP = 2
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 5
                End Select
            ' Class 48 sums 4 + 3 = 7.
            Case 48
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 32
                    Case 1
                        theta_Anzahl_WP = 0
                    Case 2
                        theta_Anzahl_WP = 0
                    Case 3
                        theta_Anzahl_WP = 0
                    Case 4
                        theta_Anzahl_WP = 0
                    Case 5
                        theta_Anzahl_WP = 0
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 4
                    Case 8
                        theta_Anzahl_WP = 3
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 7
                End Select
            ' Class 49 sums 5 + 3 = 8, the largest total among classes 46 to 51.
            Case 49
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 33
                    Case 1
                        theta_Anzahl_WP = 0
                    Case 2
                        theta_Anzahl_WP = 0
                    Case 3
                        theta_Anzahl_WP = 0
                    Case 4
                        theta_Anzahl_WP = 0
                    Case 5
                        theta_Anzahl_WP = 0
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 5
                    Case 8
                        theta_Anzahl_WP = 3
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 8
                End Select
            ' Class 50 is the warmest class with July hours: 1. With 5 in August, the row sums to
            ' 6.
            Case 50
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 34
                    Case 1
                        theta_Anzahl_WP = 0
                    Case 2
                        theta_Anzahl_WP = 0
                    Case 3
                        theta_Anzahl_WP = 0
                    Case 4
                        theta_Anzahl_WP = 0
                    Case 5
                        theta_Anzahl_WP = 0
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 1
                    Case 8
                        theta_Anzahl_WP = 5
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 6
                End Select
            ' Class 51 (temperature 35) is the warmest class. It has 2 hours, both in August. A
            ' temperature above 35 has no class, and any lookup for it returns 0.
            Case 51
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 35
                    Case 1
                        theta_Anzahl_WP = 0
                    Case 2
                        theta_Anzahl_WP = 0
                    Case 3
                        theta_Anzahl_WP = 0
                    Case 4
                        theta_Anzahl_WP = 0
                    Case 5
                        theta_Anzahl_WP = 0
                    Case 6
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        ' In August the classes at 30 or above hold 3 + 2 + 3 + 3 + 5 + 2 = 18 of
                        ' the month's 744 hours.
                        theta_Anzahl_WP = 2
                    Case 9
                        theta_Anzahl_WP = 0
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 2
                End Select
        End Select

    End Function


End Class
