Option Strict Off
Option Explicit On

Imports System
Imports DLL_Structure

Partial Public Class Class_18599_5_2018

#Region "Netto-Wärmeerzeugung"

    ''' <summary>
    ''' Lookup of a fixed table. Grad picks a temperature class from 1 to 51 and Monat picks the
    ''' column. Monat 0 gives the class temperature, Monat 1 to 12 give how often that temperature
    ''' occurs in that month, and Monat 13 gives the yearly total. There is no Case Else at either
    ''' level, so any other Grad or Monat leaves the return variable unassigned and the function
    ''' returns the Single default of 0. Every stored value is a whole number, so it is exact in
    ''' Single and can be compared to integers without rounding. Because Option Strict is Off, a
    ''' caller may pass a Double for Grad or Monat. Visual Basic then rounds it to the nearest
    ''' integer, with halves going to the even number, before either Select sees it.
    ''' </summary>
    Function theta_Anzahl_WP(Grad As Int32, Monat As Integer) As Single
        ' The class temperature is always Grad minus 16. Grad 1 gives -15, Grad 16 gives 0 and
        ' Grad 51 gives 35, so neighbouring classes are exactly one degree apart. A caller that
        ' turns a temperature back into a class must add 16 and keep the result between 1 and 51.
        Select Case Grad
            ' Lowest class, at -15. Grad 0 or any negative Grad does not give a colder
            ' temperature. It falls through and returns 0, which reads as the temperature of class
            ' 16.
            Case 1
                ' Each inner Select only knows Monat 0 to 13. Monat 14 or a negative Monat returns
                ' 0 even for a valid class, just like an unknown class does.
                Select Case Monat
                    ' Monat 0 is a temperature, not a count. A loop that adds up monthly counts
                    ' must run from 1 to 12. Starting at 0 would mix the class temperature into
                    ' the sum, and running to 13 would add the yearly total on top of the months
                    ' it already counted.
                    Case 0
                        ' A Monat 0 result lies between -15 and 35, and a Monat 1 to 13 result
                        ' lies between 0 and 408. A negative result is therefore always a
                        ' temperature. A result from 0 to 35 could be either a temperature or a
                        ' count, so the caller must keep track of which Monat it asked for.
                        theta_Anzahl_WP = -15
                    Case 1
                        ' Adding Monat 1 over Grad 1 to 51 gives 744. This column is non-zero in
                        ' every class from 3 to 30 and zero in all the others, so class 1 adds
                        ' nothing to that sum.
                        theta_Anzahl_WP = 0
                    Case 2
                        ' The Monat 2 column adds up to 672 over all 51 classes, the smallest
                        ' column sum in the table. It is non-zero in every class from 7 to 33 and
                        ' zero everywhere else.
                        theta_Anzahl_WP = 0
                    Case 3
                        ' The Monat 3 column adds up to 744. It holds non-zero counts in every
                        ' class from 11 to 35 and zeros in all the others.
                        theta_Anzahl_WP = 0
                    Case 4
                        ' The Monat 4 column adds up to 720 and is non-zero only in classes 13 to
                        ' 38. Monat 6, 9 and 11 also sum to 720, Monat 1, 3, 5, 7, 8, 10 and 12
                        ' each sum to 744, and Monat 2 sums to 672.
                        theta_Anzahl_WP = 0
                    Case 5
                        ' The Monat 5 column adds up to 744. It is non-zero in every class from 18
                        ' to 45 and zero outside that span.
                        theta_Anzahl_WP = 0
                    Case 6
                        ' The Monat 6 column adds up to 720. Its non-zero counts run without a gap
                        ' from class 22 to class 43. Classes 44 and 45 hold 0 here, yet both still
                        ' hold counts in Monat 5 and Monat 7.
                        theta_Anzahl_WP = 0
                    Case 7
                        ' The Monat 7 column adds up to 744 and is non-zero in every class from 26
                        ' to 50. Class 51 holds 0 here although it is the warmest class.
                        theta_Anzahl_WP = 0
                    Case 8
                        ' The Monat 8 column adds up to 744. It is non-zero in every class from 25
                        ' to 51, which makes it the only month with a count in class 51.
                        theta_Anzahl_WP = 0
                    Case 9
                        ' The Monat 9 column adds up to 720. It holds non-zero counts in every
                        ' class from 21 to 44 and zeros in all other classes.
                        theta_Anzahl_WP = 0
                    Case 10
                        ' The Monat 10 column adds up to 744. It holds non-zero counts in every
                        ' class from 15 to 39 and zeros in all other classes.
                        theta_Anzahl_WP = 0
                    Case 11
                        ' The Monat 11 column adds up to 720. It holds non-zero counts in every
                        ' class from 11 to 29, so a sum over just those classes already equals the
                        ' sum over Grad 1 to 51.
                        theta_Anzahl_WP = 0
                    Case 12
                        ' The Monat 12 column adds up to 744. It holds non-zero counts in every
                        ' class from 6 to 29. Together with the other columns, every month from 1
                        ' to 12 has at least one class with a count.
                        theta_Anzahl_WP = 0
                    ' Classes 1 and 2 have zero in every month and a yearly total of zero. They
                    ' only matter for their Monat 0 temperature. A weighted sum over the year gets
                    ' nothing from them.
                    Case 13
                        ' In each of the 51 classes, the stored Monat 13 equals the sum of that
                        ' class's Monat 1 to 12 values. A check that recomputes the twelve-month
                        ' sum and compares it with Monat 13 therefore agrees for every Grad from 1
                        ' to 51.
                        theta_Anzahl_WP = 0
                End Select
            ' Class 2 sits at -14 and, like class 1, has zero in every count column. A sum
            ' weighted by counts therefore picks up nothing until class 3, whose Monat 1 value is
            ' the first non-zero count in the table.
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
                        ' Adding Monat 13 over all 51 classes gives 8760. The column sums give the
                        ' same figure: 7 x 744 + 4 x 720 + 672 = 5208 + 2880 + 672 = 8760.
                        ' Totalling the table by class or by month gives the same result.
                        theta_Anzahl_WP = 0
                End Select
            ' Class 3, at -13, holds counts only in Monat 1. The same is true for classes 3, 4 and
            ' 5, so the yearly total of each equals its Monat 1 value: 4, 6 and 9.
            Case 3
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = -13
                    Case 1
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
                        ' The yearly total in Monat 13 is a stored constant, not a sum worked out
                        ' from the month cases. Changing a monthly count leaves the total as it
                        ' was unless it is edited by hand as well. Here the only non-zero month is
                        ' Monat 1 with 4, and the total is also 4.
                        theta_Anzahl_WP = 4
                End Select
            ' Class 4, at -12, again counts only in Monat 1. Summing Monat 13 from class 1 up to
            ' here gives 0 + 0 + 4 + 6 = 10, which is the number of counts at -12 or below.
            Case 4
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = -12
                    Case 1
                        theta_Anzahl_WP = 6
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
                        theta_Anzahl_WP = 6
                End Select
            ' Class 5, at -11, is the last class whose counts all fall in Monat 1. The running sum
            ' of Monat 13 through class 5 reaches 4 + 6 + 9 = 19.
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
            ' Class 6, at -10, splits its total of 11 into 7 in Monat 1 and 4 in Monat 12. The
            ' running sum of Monat 13 through class 6 is 30.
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
                        ' From class 6 upward, Monat 12 starts to hold counts. Before this point
                        ' only Monat 1 has any counts.
                        theta_Anzahl_WP = 4
                    Case 13
                        theta_Anzahl_WP = 11
                End Select
            ' Class 7, at -9, is the first class with a Monat 2 count. Its total of 8 is made of 3
            ' from Monat 1, 2 from Monat 2 and 3 from Monat 12.
            Case 7
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = -9
                    Case 1
                        theta_Anzahl_WP = 3
                    Case 2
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
                        theta_Anzahl_WP = 8
                End Select
            ' Class 8, at -8, totals 18 as 10 + 4 + 4 from Monat 1, 2 and 12. Its Monat 1 count of
            ' 10 lies between class 7's 3 and class 9's 23, so Monat 1 does not rise by an even
            ' step from class to class.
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
            ' Class 9, at -7, totals 28 as 23 + 1 + 4 from Monat 1, 2 and 12. Through class 9 the
            ' running Monat 13 sum is 84.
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
            ' Class 10, at -6, totals 41 as 18 + 12 + 11 and is the last class whose counts lie
            ' only in Monat 1, 2 and 12. The running sum through it is 125, so 125 of the 8760
            ' yearly counts lie at -6 or below.
            Case 10
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = -6
                    Case 1
                        theta_Anzahl_WP = 18
                    Case 2
                        theta_Anzahl_WP = 12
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
                        theta_Anzahl_WP = 41
                End Select
            ' Class 11, at -5, is the first class with counts in Monat 3 and Monat 11. Its total
            ' of 117 is 76 more than class 10's 41. This is the largest step between neighbouring
            ' totals among classes 1 to 14.
            Case 11
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = -5
                    Case 1
                        theta_Anzahl_WP = 27
                    Case 2
                        theta_Anzahl_WP = 25
                    Case 3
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
                        ' Worked example of how the total relates to the months: 27 + 25 + 6 + 13
                        ' + 46 from Monat 1, 2, 3, 11 and 12 gives the stored 117.
                        theta_Anzahl_WP = 117
                End Select
            ' Class 12, at -4, totals 119 from 28 + 28 + 14 + 11 + 38 in Monat 1, 2, 3, 11 and 12.
            ' The running Monat 13 sum through class 12 is 361.
            Case 12
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = -4
                    Case 1
                        theta_Anzahl_WP = 28
                    Case 2
                        theta_Anzahl_WP = 28
                    Case 3
                        theta_Anzahl_WP = 14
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
                        theta_Anzahl_WP = 119
                End Select
            ' Class 13, at -3, is the first class with a Monat 4 count, which is 4. Its total of
            ' 118 is 21 + 18 + 21 + 4 + 10 + 44, one less than class 12, so a yearly total can dip
            ' while the temperature rises.
            Case 13
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = -3
                    Case 1
                        theta_Anzahl_WP = 21
                    Case 2
                        theta_Anzahl_WP = 18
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
                        theta_Anzahl_WP = 44
                    Case 13
                        theta_Anzahl_WP = 118
                End Select
            ' Class 14, at -2, totals 188 as 45 + 32 + 28 + 6 + 28 + 49. Through class 14 the
            ' running Monat 13 sum reaches 667.
            Case 14
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = -2
                    Case 1
                        theta_Anzahl_WP = 45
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
                        theta_Anzahl_WP = 49
                    Case 13
                        theta_Anzahl_WP = 188
                End Select
            ' Class 15, at -1, adds up 85 + 50 + 36 + 5 + 5 + 35 + 102 to reach its total of 318.
            ' Its Monat 10 count of 5 is the first in that column, and its Monat 12 count of 102
            ' is the largest value any class holds for Monat 12.
            Case 15
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = -1
                    Case 1
                        theta_Anzahl_WP = 85
                    Case 2
                        theta_Anzahl_WP = 50
                    Case 3
                        theta_Anzahl_WP = 36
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
                        theta_Anzahl_WP = 5
                    Case 11
                        theta_Anzahl_WP = 35
                    Case 12
                        theta_Anzahl_WP = 102
                    Case 13
                        ' A single class can hold counts in both the early months and the late
                        ' months of the year. Here Monat 1 to 4 and Monat 10 to 12 are non-zero
                        ' while Monat 5 to 9 are zero, so a loop must cover all twelve months and
                        ' not stop at the first zero.
                        theta_Anzahl_WP = 318
                End Select
            ' Class 16, at 0, totals 396 from 98 + 89 + 25 + 13 + 12 + 80 + 79. Its Monat 1 count
            ' of 98 and its Monat 2 count of 89 are the largest in those two columns. Through this
            ' class the running Monat 13 sum is 1381, which is the number of counts at 0 or below.
            Case 16
                Select Case Monat
                    Case 0
                        ' This is a real temperature of 0, and it cannot be told apart from the 0
                        ' returned for an unknown Grad or Monat. A caller that needs to know
                        ' whether a class exists must check that Grad is between 1 and 51 itself,
                        ' not test the result for zero.
                        theta_Anzahl_WP = 0
                    Case 1
                        theta_Anzahl_WP = 98
                    Case 2
                        theta_Anzahl_WP = 89
                    Case 3
                        theta_Anzahl_WP = 25
                    Case 4
                        theta_Anzahl_WP = 13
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
                        theta_Anzahl_WP = 80
                    Case 12
                        theta_Anzahl_WP = 79
                    Case 13
                        theta_Anzahl_WP = 396
                End Select
            ' Class 17, at 1, totals 335 from 63 + 86 + 40 + 19 + 21 + 53 + 53. Through this class
            ' the running Monat 13 sum is 1716, so 8760 - 1716 = 7044 counts lie at 2 or above.
            Case 17
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 1
                    Case 1
                        theta_Anzahl_WP = 63
                    Case 2
                        theta_Anzahl_WP = 86
                    Case 3
                        theta_Anzahl_WP = 40
                    Case 4
                        theta_Anzahl_WP = 19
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
                        theta_Anzahl_WP = 53
                    Case 12
                        theta_Anzahl_WP = 53
                    Case 13
                        theta_Anzahl_WP = 335
                End Select
            ' Class 18, at 2, is the first class with a Monat 5 count, which is 4. That gives it
            ' eight non-zero months: 59 + 75 + 70 + 26 + 4 + 22 + 46 + 39 = 341.
            Case 18
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 2
                    Case 1
                        theta_Anzahl_WP = 59
                    Case 2
                        theta_Anzahl_WP = 75
                    Case 3
                        theta_Anzahl_WP = 70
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
                        theta_Anzahl_WP = 341
                End Select
            ' Class 19, at 3, totals 268 from 26 + 49 + 66 + 38 + 4 + 17 + 38 + 30. That is 73
            ' less than class 18, even though classes 18 and 20 on either side both hold more than
            ' 300.
            Case 19
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 3
                    Case 1
                        theta_Anzahl_WP = 26
                    Case 2
                        theta_Anzahl_WP = 49
                    Case 3
                        theta_Anzahl_WP = 66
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
                        theta_Anzahl_WP = 38
                    Case 12
                        theta_Anzahl_WP = 30
                    Case 13
                        theta_Anzahl_WP = 268
                End Select
            ' Class 20, at 4, totals 308 from 16 + 55 + 72 + 35 + 5 + 16 + 37 + 72. Its Monat 3
            ' count of 72 is the largest in the Monat 3 column and equals its own Monat 12 count.
            Case 20
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 4
                    Case 1
                        theta_Anzahl_WP = 16
                    Case 2
                        theta_Anzahl_WP = 55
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
                        theta_Anzahl_WP = 37
                    Case 12
                        theta_Anzahl_WP = 72
                    Case 13
                        theta_Anzahl_WP = 308
                End Select
            ' Class 21, at 5, is the first class with a Monat 9 count, which is 13. That gives it
            ' nine non-zero months adding up to 310: 16 + 29 + 61 + 44 + 6 + 13 + 29 + 54 + 58.
            ' The running sum through class 21 is 2943.
            Case 21
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 5
                    Case 1
                        theta_Anzahl_WP = 16
                    Case 2
                        theta_Anzahl_WP = 29
                    Case 3
                        theta_Anzahl_WP = 61
                    Case 4
                        theta_Anzahl_WP = 44
                    Case 5
                        theta_Anzahl_WP = 6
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
                        theta_Anzahl_WP = 54
                    Case 12
                        theta_Anzahl_WP = 58
                    Case 13
                        theta_Anzahl_WP = 310
                End Select
            ' Class 22, at 6, holds the largest yearly total of any class, 408, from 32 + 34 + 58
            ' + 49 + 18 + 5 + 13 + 47 + 102 + 50. Its Monat 11 count of 102 is also the largest in
            ' that column. The running sum through it is 3351.
            Case 22
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 6
                    Case 1
                        theta_Anzahl_WP = 32
                    Case 2
                        theta_Anzahl_WP = 34
                    Case 3
                        theta_Anzahl_WP = 58
                    Case 4
                        theta_Anzahl_WP = 49
                    Case 5
                        theta_Anzahl_WP = 18
                    Case 6
                        ' Class 22 is the first with a non-zero Monat 6 value. In the colder
                        ' classes, Monat 6 to 8 are all zero.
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
                        theta_Anzahl_WP = 102
                    Case 12
                        theta_Anzahl_WP = 50
                    Case 13
                        theta_Anzahl_WP = 408
                End Select
            ' Class 23, at 7, totals 377. Its Monat 2 count of 8 is lower than both its
            ' neighbours, 34 in class 22 and 17 in class 24. Its Monat 4 count of 65 is the
            ' largest in the Monat 4 column.
            Case 23
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 7
                    Case 1
                        theta_Anzahl_WP = 38
                    Case 2
                        theta_Anzahl_WP = 8
                    Case 3
                        theta_Anzahl_WP = 62
                    Case 4
                        theta_Anzahl_WP = 65
                    Case 5
                        theta_Anzahl_WP = 25
                    Case 6
                        theta_Anzahl_WP = 12
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 0
                    Case 9
                        theta_Anzahl_WP = 16
                    Case 10
                        theta_Anzahl_WP = 52
                    Case 11
                        theta_Anzahl_WP = 82
                    Case 12
                        theta_Anzahl_WP = 17
                    Case 13
                        theta_Anzahl_WP = 377
                End Select
            ' Class 24, at 8, totals 307 from ten non-zero months: 28 + 17 + 58 + 43 + 35 + 17 +
            ' 17 + 49 + 31 + 12. Only Monat 7 and 8 are zero. Through class 24 the running Monat
            ' 13 sum is 4035.
            Case 24
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 8
                    Case 1
                        theta_Anzahl_WP = 28
                    Case 2
                        theta_Anzahl_WP = 17
                    Case 3
                        theta_Anzahl_WP = 58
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
                        theta_Anzahl_WP = 17
                    Case 10
                        theta_Anzahl_WP = 49
                    Case 11
                        theta_Anzahl_WP = 31
                    Case 12
                        theta_Anzahl_WP = 12
                    Case 13
                        theta_Anzahl_WP = 307
                End Select
            ' Class 25, at 9, is the first class with a Monat 8 count, a single 1. The running
            ' Monat 13 sum through it is 4399, so just over half of the 8760 yearly counts lie at
            ' 9 or below.
            Case 25
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 9
                    Case 1
                        theta_Anzahl_WP = 33
                    Case 2
                        theta_Anzahl_WP = 20
                    Case 3
                        theta_Anzahl_WP = 36
                    Case 4
                        theta_Anzahl_WP = 47
                    Case 5
                        theta_Anzahl_WP = 56
                    Case 6
                        theta_Anzahl_WP = 28
                    Case 7
                        theta_Anzahl_WP = 0
                    Case 8
                        theta_Anzahl_WP = 1
                    Case 9
                        theta_Anzahl_WP = 27
                    Case 10
                        theta_Anzahl_WP = 73
                    Case 11
                        theta_Anzahl_WP = 26
                    Case 12
                        theta_Anzahl_WP = 17
                    Case 13
                        ' Class 25 is one of the few with a count in all twelve months except
                        ' Monat 7. The twelve values 33, 20, 36, 47, 56, 28, 0, 1, 27, 73, 26 and
                        ' 17 add up to the stored 364.
                        theta_Anzahl_WP = 364
                End Select
            ' Class 26, at 10, is the first class with a non-zero count in all twelve months.
            ' Classes 26 to 29 are the only classes like that. Its total is 29 + 10 + 17 + 40 + 57
            ' + 28 + 7 + 5 + 48 + 71 + 24 + 7 = 343.
            Case 26
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 10
                    Case 1
                        theta_Anzahl_WP = 29
                    Case 2
                        theta_Anzahl_WP = 10
                    Case 3
                        theta_Anzahl_WP = 17
                    Case 4
                        theta_Anzahl_WP = 40
                    Case 5
                        theta_Anzahl_WP = 57
                    Case 6
                        theta_Anzahl_WP = 28
                    Case 7
                        theta_Anzahl_WP = 7
                    Case 8
                        theta_Anzahl_WP = 5
                    Case 9
                        theta_Anzahl_WP = 48
                    Case 10
                        theta_Anzahl_WP = 71
                    Case 11
                        theta_Anzahl_WP = 24
                    Case 12
                        theta_Anzahl_WP = 7
                    Case 13
                        theta_Anzahl_WP = 343
                End Select
            ' Class 27, at 11, totals 364 from all twelve months, and its Monat 10 count of 77 is
            ' the largest in that column. The same total of 364 also appears in classes 25, 29 and
            ' 31, so a yearly total cannot be turned back into a single class.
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
                        theta_Anzahl_WP = 47
                    Case 5
                        theta_Anzahl_WP = 48
                    Case 6
                        theta_Anzahl_WP = 24
                    Case 7
                        theta_Anzahl_WP = 17
                    Case 8
                        theta_Anzahl_WP = 20
                    Case 9
                        theta_Anzahl_WP = 60
                    Case 10
                        theta_Anzahl_WP = 77
                    Case 11
                        theta_Anzahl_WP = 23
                    Case 12
                        theta_Anzahl_WP = 2
                    Case 13
                        theta_Anzahl_WP = 364
                End Select
            ' Class 28, at 12, totals 356 from all twelve months: 1 + 4 + 13 + 39 + 52 + 49 + 25 +
            ' 20 + 71 + 65 + 15 + 2. Its Monat 9 count of 71 is the largest in the Monat 9 column.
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
                        theta_Anzahl_WP = 39
                    Case 5
                        theta_Anzahl_WP = 52
                    Case 6
                        theta_Anzahl_WP = 49
                    Case 7
                        theta_Anzahl_WP = 25
                    Case 8
                        theta_Anzahl_WP = 20
                    Case 9
                        theta_Anzahl_WP = 71
                    Case 10
                        theta_Anzahl_WP = 65
                    Case 11
                        theta_Anzahl_WP = 15
                    Case 12
                        theta_Anzahl_WP = 2
                    Case 13
                        theta_Anzahl_WP = 356
                End Select
            ' Class 29, at 13, is the last class with counts in Monat 11 and 12, which are 12 and
            ' 1, and the last with all twelve months non-zero. Its Monat 5 count of 60 is the
            ' largest in that column, and its total is 364.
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
                        theta_Anzahl_WP = 42
                    Case 5
                        theta_Anzahl_WP = 60
                    Case 6
                        theta_Anzahl_WP = 46
                    Case 7
                        theta_Anzahl_WP = 25
                    Case 8
                        theta_Anzahl_WP = 21
                    Case 9
                        theta_Anzahl_WP = 66
                    Case 10
                        theta_Anzahl_WP = 76
                    Case 11
                        theta_Anzahl_WP = 12
                    Case 12
                        theta_Anzahl_WP = 1
                    Case 13
                        theta_Anzahl_WP = 364
                End Select
            ' Class 30, at 14, totals 319 from 2 + 1 + 11 + 30 + 46 + 59 + 35 + 41 + 51 + 43. It
            ' is the last class with a Monat 1 count. The running Monat 13 sum through it is 6145.
            Case 30
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 14
                    Case 1
                        theta_Anzahl_WP = 2
                    Case 2
                        theta_Anzahl_WP = 1
                    Case 3
                        theta_Anzahl_WP = 11
                    Case 4
                        theta_Anzahl_WP = 30
                    Case 5
                        theta_Anzahl_WP = 46
                    Case 6
                        theta_Anzahl_WP = 59
                    Case 7
                        theta_Anzahl_WP = 35
                    Case 8
                        theta_Anzahl_WP = 41
                    Case 9
                        theta_Anzahl_WP = 51
                    Case 10
                        theta_Anzahl_WP = 43
                    Case 11
                        ' From class 30 upward, Monat 11 and 12 are zero, so these warmer classes
                        ' only add to the counts of Monat 1 to 10.
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 319
                End Select
            ' Class 31, at 15, has Monat 1 at 0 and nine non-zero months, Monat 2 to 10, adding up
            ' to 2 + 10 + 34 + 44 + 66 + 44 + 76 + 58 + 30 = 364. Its Monat 6 count of 66 is the
            ' largest in the Monat 6 column.
            Case 31
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 15
                    Case 1
                        theta_Anzahl_WP = 0
                    Case 2
                        theta_Anzahl_WP = 2
                    Case 3
                        theta_Anzahl_WP = 10
                    Case 4
                        theta_Anzahl_WP = 34
                    Case 5
                        theta_Anzahl_WP = 44
                    Case 6
                        theta_Anzahl_WP = 66
                    Case 7
                        theta_Anzahl_WP = 44
                    Case 8
                        theta_Anzahl_WP = 76
                    Case 9
                        theta_Anzahl_WP = 58
                    Case 10
                        theta_Anzahl_WP = 30
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 364
                End Select
            ' Class 32, at 16, totals 373 from 2 + 3 + 28 + 51 + 48 + 68 + 89 + 69 + 15. Its Monat
            ' 8 count of 89 is the largest in the Monat 8 column. From class 32 to class 47, each
            ' yearly total is smaller than the one before.
            Case 32
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 16
                    Case 1
                        theta_Anzahl_WP = 0
                    Case 2
                        theta_Anzahl_WP = 2
                    Case 3
                        theta_Anzahl_WP = 3
                    Case 4
                        theta_Anzahl_WP = 28
                    Case 5
                        theta_Anzahl_WP = 51
                    Case 6
                        theta_Anzahl_WP = 48
                    Case 7
                        theta_Anzahl_WP = 68
                    Case 8
                        theta_Anzahl_WP = 89
                    Case 9
                        theta_Anzahl_WP = 69
                    Case 10
                        theta_Anzahl_WP = 15
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 373
                End Select
            ' Class 33, at 17, totals 333 from 3 + 4 + 17 + 50 + 46 + 70 + 77 + 56 + 10. It is the
            ' last class with a Monat 2 count, which is 3. From class 34 on, Monat 2 returns 0.
            Case 33
                Select Case Monat
                    Case 0
                        theta_Anzahl_WP = 17
                    Case 1
                        theta_Anzahl_WP = 0
                    Case 2
                        theta_Anzahl_WP = 3
                    Case 3
                        theta_Anzahl_WP = 4
                    Case 4
                        theta_Anzahl_WP = 17
                    Case 5
                        theta_Anzahl_WP = 50
                    Case 6
                        theta_Anzahl_WP = 46
                    Case 7
                        theta_Anzahl_WP = 70
                    Case 8
                        theta_Anzahl_WP = 77
                    Case 9
                        theta_Anzahl_WP = 56
                    Case 10
                        theta_Anzahl_WP = 10
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 333
                End Select
            ' Class 34, at 18, totals 302 from 4 + 20 + 29 + 41 + 84 + 72 + 47 + 5. Its Monat 7
            ' count of 84 is the largest in the Monat 7 column. Counting down from the top,
            ' classes 34 to 51 together hold 8760 - 7215 = 1545 counts.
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
                        theta_Anzahl_WP = 29
                    Case 6
                        theta_Anzahl_WP = 41
                    Case 7
                        theta_Anzahl_WP = 84
                    Case 8
                        theta_Anzahl_WP = 72
                    Case 9
                        theta_Anzahl_WP = 47
                    Case 10
                        theta_Anzahl_WP = 5
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 302
                End Select
            ' Class 35, at 19, totals 232 from 1 + 10 + 30 + 33 + 69 + 58 + 29 + 2. It is the last
            ' class with a Monat 3 count. The running sum through it is 7749.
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
                        theta_Anzahl_WP = 33
                    Case 7
                        theta_Anzahl_WP = 69
                    Case 8
                        theta_Anzahl_WP = 58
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
            ' Class 36, at 20, holds counts only in Monat 4 to 10: 7 + 28 + 33 + 56 + 52 + 19 + 1
            ' = 196. Classes 37 and 38 also keep every count within Monat 4 to 10.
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
                        theta_Anzahl_WP = 7
                    Case 5
                        theta_Anzahl_WP = 28
                    Case 6
                        theta_Anzahl_WP = 33
                    Case 7
                        theta_Anzahl_WP = 56
                    Case 8
                        theta_Anzahl_WP = 52
                    Case 9
                        theta_Anzahl_WP = 19
                    Case 10
                        theta_Anzahl_WP = 1
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 196
                End Select
            ' Class 37, at 21, totals 177 from 8 + 26 + 30 + 45 + 47 + 20 + 1, again only in Monat
            ' 4 to 10. Its Monat 10 count of 1 matches class 36.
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
            ' Class 38, at 22, totals 160 from 4 + 22 + 31 + 44 + 37 + 20 + 2. It is the last
            ' class with a Monat 4 count. Through it the running Monat 13 sum is 8282, which
            ' leaves 478 counts above 22.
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
                        theta_Anzahl_WP = 4
                    Case 5
                        theta_Anzahl_WP = 22
                    Case 6
                        theta_Anzahl_WP = 31
                    Case 7
                        theta_Anzahl_WP = 44
                    Case 8
                        theta_Anzahl_WP = 37
                    Case 9
                        theta_Anzahl_WP = 20
                    Case 10
                        theta_Anzahl_WP = 2
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 160
                End Select
            ' Class 39, at 23, totals 113 from 13 + 27 + 36 + 27 + 7 + 3 in Monat 5 to 10. It is
            ' the last class with a Monat 10 count.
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
                        theta_Anzahl_WP = 27
                    Case 7
                        theta_Anzahl_WP = 36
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
            ' From class 40 upward, Monat 10 is zero. Above class 43, Monat 9 stays at 2 or below.
            Case 40
                ' Class 40, at 24, holds counts only in Monat 5 to 9: 8 + 30 + 27 + 20 + 7 = 92.
                ' Classes 40 to 44 all keep every count within Monat 5 to 9.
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
                        theta_Anzahl_WP = 30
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
                        theta_Anzahl_WP = 92
                End Select
            ' Class 41, at 25, totals 85 from 7 + 32 + 24 + 21 + 1. Its Monat 6 count of 32 is
            ' larger than its Monat 7 and Monat 8 counts, so the busiest month is not the same in
            ' every warm class.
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
                        theta_Anzahl_WP = 32
                    Case 7
                        theta_Anzahl_WP = 24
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
                        theta_Anzahl_WP = 85
                End Select
            ' Class 42, at 26, totals 61 from 6 + 18 + 22 + 14 + 1. The running Monat 13 sum
            ' through class 42 is 8633, so 8760 - 8633 = 127 counts lie above 26.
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
                        theta_Anzahl_WP = 18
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
                        theta_Anzahl_WP = 61
                End Select
            ' Class 43, at 27, totals 54 from 6 + 17 + 14 + 15 + 2. It is the last class with a
            ' Monat 6 count.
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
                        theta_Anzahl_WP = 15
                    Case 9
                        theta_Anzahl_WP = 2
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 54
                End Select
            ' Class 44, at 28, totals 24 from 6 + 8 + 8 + 2 in Monat 5, 7, 8 and 9. It is the last
            ' class with a Monat 9 count.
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
                        ' Monat 6 is zero here although class 43 below and class 45 above it have
                        ' a non-zero Monat 7. The monthly counts do not have to change smoothly
                        ' from one class to the next, so code must not fill in a month from its
                        ' neighbours.
                        theta_Anzahl_WP = 0
                    Case 7
                        theta_Anzahl_WP = 8
                    Case 8
                        theta_Anzahl_WP = 8
                    Case 9
                        theta_Anzahl_WP = 2
                    Case 10
                        theta_Anzahl_WP = 0
                    Case 11
                        theta_Anzahl_WP = 0
                    Case 12
                        theta_Anzahl_WP = 0
                    Case 13
                        theta_Anzahl_WP = 24
                End Select
            ' Class 45, at 29, totals 14 from 2 + 7 + 5 in Monat 5, 7 and 8. It is the last class
            ' with a Monat 5 count. The running Monat 13 sum through it is 8725.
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
            ' From class 46 upward, only Monat 7 and 8 hold counts. Monat 1 to 6 and 9 to 12
            ' return 0 for these classes.
            Case 46
                ' Class 46, at 30, totals 7 from 4 + 3. Adding Monat 13 over classes 46 to 51
                ' gives 7 + 5 + 7 + 8 + 6 + 2 = 35 counts at 30 or above. That equals 8760 minus
                ' the running sum of 8725 through class 45.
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
            Case 47
                ' Class 47, at 31, totals 5 from 3 + 2. That is smaller than both class 46 and
                ' class 48, which each hold 7, so yearly totals do not fall steadily at the warm
                ' end either.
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
            Case 48
                ' Class 48, at 32, totals 7 from 4 + 3, the same split across Monat 7 and 8 as
                ' class 46. Two classes can therefore return identical values for every Monat
                ' except 0.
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
            Case 49
                ' Class 49, at 33, totals 8 from 5 + 3. This is the largest yearly total among
                ' classes 46 to 51.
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
            Case 50
                ' Class 50, at 34, totals 6 from 1 + 5 and is the last class with a Monat 7 count.
                ' Unlike classes 46 to 49, its Monat 8 count is larger than its Monat 7 count.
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
            ' Highest class, at 35. Grad 52 returns 0 rather than 36, so a loop over all classes
            ' must stop at 51. Otherwise the extra classes add nothing to the counts, and their
            ' temperature reads as 0.
            Case 51
                ' Class 51 returns 35 for Monat 0 and 2 for both Monat 8 and Monat 13. Every other
                ' Monat from 1 to 12 returns 0, the same value an unknown Monat gives, so a zero
                ' here does not show whether the Monat was valid.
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
                        ' The smallest non-zero yearly total in the table. It comes only from
                        ' Monat 8.
                        theta_Anzahl_WP = 2
                End Select
        End Select
    End Function

#End Region

End Class
