Partial Public Class Class_18599_8_2025
    ''' <summary>
    ''' Looks up one tabulated value by month and hour. Monat runs from 1 for January to 12 for
    ''' December, and Stunde runs from 4 to 21. Every other input returns 0, so a caller cannot tell
    ''' an invalid argument from an hour with no sun.
    ''' </summary>
    Public Function Function_Solar_Tabelle_15(Monat As Integer, Stunde As Integer) As Single
        ' This starting value is what comes back for a Monat outside 1 to 12, because the outer
        ' Select Case has no Case Else.
        Dim Solar_Faktor As Single = 0
        ' The outer Select picks a month block and the inner Select on Stunde picks one entry from
        ' it, so exactly one assignment runs for a Monat of 1 to 12. The function reads no fields
        ' and keeps no state, so the result depends only on the two arguments, and calls can come
        ' in any order and be repeated freely.
        Select Case Monat
            ' The span of nonzero hours changes over the year. It widens from 10 hours in January
            ' (8 to 17) to all 18 hours in June and July, then narrows to 8 hours in December (9
            ' to 16). A caller that loops only over daylight hours must therefore still pass every
            ' hour from 4 to 21 to catch every entry.
            Case 1
                ' Each month lists hours 4 to 21 in full, zero rows included. Removing a zero row
                ' would not change any result, since Case Else also gives 0.
                Select Case Stunde
                    Case 4 : Solar_Faktor = 0 'Januar
                    Case 5 : Solar_Faktor = 0
                    Case 6 : Solar_Faktor = 0
                    Case 7 : Solar_Faktor = 0
                    ' Worked number: hours 8 to 17 are the only nonzero January entries, and their
                    ' sum is 1366.3.
                    Case 8 : Solar_Faktor = 0.8
                    Case 9 : Solar_Faktor = 44.4
                    Case 10 : Solar_Faktor = 149.7
                    Case 11 : Solar_Faktor = 243.3
                    Case 12 : Solar_Faktor = 301.2
                    Case 13 : Solar_Faktor = 270
                    Case 14 : Solar_Faktor = 193.3
                    Case 15 : Solar_Faktor = 118.4
                    Case 16 : Solar_Faktor = 43.3
                    Case 17 : Solar_Faktor = 1.9
                    Case 18 : Solar_Faktor = 0
                    Case 19 : Solar_Faktor = 0
                    Case 20 : Solar_Faktor = 0
                    Case 21 : Solar_Faktor = 0
                    ' Hours below 4 or above 21, negative values included, end here with 0 rather
                    ' than raising an error.
                    Case Else : Solar_Faktor = 0
                End Select
            ' February's nonzero hours run from 7 to 18, which is 12 hours. Their sum is 1350.1,
            ' just below January's total even though February has two more nonzero hours. Month
            ' totals therefore do not rise steadily from January towards spring.
            Case 2
                Select Case Stunde
                    Case 4 : Solar_Faktor = 0   'Februar
                    Case 5 : Solar_Faktor = 0
                    Case 6 : Solar_Faktor = 0
                    Case 7 : Solar_Faktor = 0.3
                    Case 8 : Solar_Faktor = 24.1
                    Case 9 : Solar_Faktor = 82.6
                    Case 10 : Solar_Faktor = 153.7
                    Case 11 : Solar_Faktor = 203
                    Case 12 : Solar_Faktor = 250.2
                    Case 13 : Solar_Faktor = 214.3
                    Case 14 : Solar_Faktor = 170.6
                    Case 15 : Solar_Faktor = 145.3
                    Case 16 : Solar_Faktor = 82.8
                    Case 17 : Solar_Faktor = 22.9
                    Case 18 : Solar_Faktor = 0.3
                    Case 19 : Solar_Faktor = 0
                    Case 20 : Solar_Faktor = 0
                    Case 21 : Solar_Faktor = 0
                    Case Else : Solar_Faktor = 0
                End Select
            ' Worked lookup: Function_Solar_Tabelle_15(3, 12) enters this block with Monat 3,
            ' matches Case 12 and returns 422.1, the largest March entry. March is nonzero from
            ' hour 6 to hour 19, and its 14 nonzero entries sum to 2979.9.
            Case 3
                Select Case Stunde
                    Case 4 : Solar_Faktor = 0 ' März
                    Case 5 : Solar_Faktor = 0
                    Case 6 : Solar_Faktor = 0.5
                    Case 7 : Solar_Faktor = 35.5
                    Case 8 : Solar_Faktor = 124.5
                    Case 9 : Solar_Faktor = 219.9
                    Case 10 : Solar_Faktor = 310.4
                    Case 11 : Solar_Faktor = 379.5
                    Case 12 : Solar_Faktor = 422.1
                    Case 13 : Solar_Faktor = 405
                    Case 14 : Solar_Faktor = 381.1
                    Case 15 : Solar_Faktor = 305.8
                    Case 16 : Solar_Faktor = 236
                    Case 17 : Solar_Faktor = 123.5
                    Case 18 : Solar_Faktor = 35.4
                    Case 19 : Solar_Faktor = 0.7
                    Case 20 : Solar_Faktor = 0
                    Case 21 : Solar_Faktor = 0
                    Case Else : Solar_Faktor = 0
                End Select
            ' April is nonzero from hour 5 to hour 20. Its own peak comes at hour 11, one hour
            ' before noon, with hour 12 (629.1) only slightly lower.
            Case 4
                Select Case Stunde
                    Case 4 : Solar_Faktor = 0 ' April
                    Case 5 : Solar_Faktor = 0.7
                    Case 6 : Solar_Faktor = 35.9
                    Case 7 : Solar_Faktor = 143.1
                    Case 8 : Solar_Faktor = 289.1
                    Case 9 : Solar_Faktor = 435.8
                    Case 10 : Solar_Faktor = 562.9
                    ' This 631.5 is the largest entry in the whole table. All entries lie between
                    ' 0 and 631.5 and none is negative, and the highest values sit in April rather
                    ' than in June or July.
                    Case 11 : Solar_Faktor = 631.5
                    Case 12 : Solar_Faktor = 629.1
                    Case 13 : Solar_Faktor = 594.6
                    Case 14 : Solar_Faktor = 540.1
                    Case 15 : Solar_Faktor = 481.7
                    Case 16 : Solar_Faktor = 371.5
                    Case 17 : Solar_Faktor = 268.5
                    Case 18 : Solar_Faktor = 138.1
                    Case 19 : Solar_Faktor = 36.2
                    Case 20 : Solar_Faktor = 0.2
                    Case 21 : Solar_Faktor = 0
                    Case Else : Solar_Faktor = 0
                End Select
            ' May has the same nonzero span as April (hours 5 to 20). Its peak sits at hour 13
            ' (595.5), just above hour 12 (593.4), and is lower than April's peak.
            Case 5
                Select Case Stunde
                    Case 4 : Solar_Faktor = 0 'Mai
                    Case 5 : Solar_Faktor = 19
                    Case 6 : Solar_Faktor = 84.4
                    Case 7 : Solar_Faktor = 188.2
                    Case 8 : Solar_Faktor = 309
                    Case 9 : Solar_Faktor = 413.7
                    Case 10 : Solar_Faktor = 479.1
                    Case 11 : Solar_Faktor = 561.2
                    Case 12 : Solar_Faktor = 593.4
                    Case 13 : Solar_Faktor = 595.5
                    Case 14 : Solar_Faktor = 543.4
                    Case 15 : Solar_Faktor = 479.8
                    Case 16 : Solar_Faktor = 390.6
                    Case 17 : Solar_Faktor = 304.1
                    Case 18 : Solar_Faktor = 181.2
                    Case 19 : Solar_Faktor = 85
                    Case 20 : Solar_Faktor = 17.2
                    Case 21 : Solar_Faktor = 0
                    Case Else : Solar_Faktor = 0
                End Select
            ' June's largest entry is 568.3 at hour 13, which is below the peaks of both April and
            ' May. A larger span of nonzero hours here does not mean larger single entries.
            Case 6
                Select Case Stunde
                    ' June and July are the only months with nonzero entries at hour 4 and hour 21
                    ' (3 and 2 here, 0.4 and 0.3 in July). Dropping either edge hour from the
                    ' table would lose them.
                    Case 4 : Solar_Faktor = 3 ' Juni
                    Case 5 : Solar_Faktor = 40.3
                    Case 6 : Solar_Faktor = 114
                    Case 7 : Solar_Faktor = 222.5
                    Case 8 : Solar_Faktor = 326.9
                    Case 9 : Solar_Faktor = 422.1
                    Case 10 : Solar_Faktor = 533.1
                    Case 11 : Solar_Faktor = 552.5
                    Case 12 : Solar_Faktor = 563.3
                    Case 13 : Solar_Faktor = 568.3
                    Case 14 : Solar_Faktor = 528.7
                    Case 15 : Solar_Faktor = 485.4
                    Case 16 : Solar_Faktor = 395.1
                    Case 17 : Solar_Faktor = 297.9
                    Case 18 : Solar_Faktor = 199.5
                    Case 19 : Solar_Faktor = 110.9
                    Case 20 : Solar_Faktor = 36.8
                    Case 21 : Solar_Faktor = 2
                    Case Else : Solar_Faktor = 0
                End Select
            ' July's midday entries for hours 10 to 14 are each lower than the same hours in June
            ' and in August. For example, hour 12 is 463 here against 563.3 in June and 561.9 in
            ' August, so July cannot be filled in from its neighbouring months.
            Case 7
                Select Case Stunde
                    Case 4 : Solar_Faktor = 0.4 'Juli
                    Case 5 : Solar_Faktor = 26.6
                    Case 6 : Solar_Faktor = 95.9
                    Case 7 : Solar_Faktor = 202.3
                    Case 8 : Solar_Faktor = 300.7
                    Case 9 : Solar_Faktor = 399.6
                    Case 10 : Solar_Faktor = 417.1
                    Case 11 : Solar_Faktor = 467.3
                    ' The entries are taken hour by hour as tabulated and do not rise and fall
                    ' smoothly. Here noon (463) is lower than hour 11 (467.3) and hour 13 (490.4),
                    ' so code must not assume the peak falls at hour 12 or fill in values by
                    ' symmetry.
                    Case 12 : Solar_Faktor = 463
                    Case 13 : Solar_Faktor = 490.4
                    Case 14 : Solar_Faktor = 475.1
                    Case 15 : Solar_Faktor = 391.6
                    Case 16 : Solar_Faktor = 351.9
                    Case 17 : Solar_Faktor = 280.7
                    Case 18 : Solar_Faktor = 182
                    Case 19 : Solar_Faktor = 93.5
                    Case 20 : Solar_Faktor = 23.2
                    Case 21 : Solar_Faktor = 0.3
                    Case Else : Solar_Faktor = 0
                End Select
            ' August is nonzero from hour 5 (3) to hour 20 (3.6), the same span as April and May.
            ' Its peak is at hour 12 (561.9), with hours 13 and 14 (541.5 and 529.3) close behind.
            Case 8
                Select Case Stunde
                    Case 4 : Solar_Faktor = 0 ' August
                    Case 5 : Solar_Faktor = 3
                    Case 6 : Solar_Faktor = 43
                    Case 7 : Solar_Faktor = 139
                    Case 8 : Solar_Faktor = 246.2
                    Case 9 : Solar_Faktor = 362.1
                    Case 10 : Solar_Faktor = 458.8
                    Case 11 : Solar_Faktor = 531.5
                    Case 12 : Solar_Faktor = 561.9
                    Case 13 : Solar_Faktor = 541.5
                    Case 14 : Solar_Faktor = 529.3
                    Case 15 : Solar_Faktor = 451.6
                    Case 16 : Solar_Faktor = 365.4
                    Case 17 : Solar_Faktor = 235.4
                    Case 18 : Solar_Faktor = 124.9
                    Case 19 : Solar_Faktor = 44.4
                    Case 20 : Solar_Faktor = 3.6
                    Case 21 : Solar_Faktor = 0
                    Case Else : Solar_Faktor = 0
                End Select
            ' September has the same nonzero span as March (hours 6 to 19), but its values are
            ' larger. At hour 13 it has 528.4 against March's 405, so months the same distance
            ' from midsummer do not mirror each other.
            Case 9
                Select Case Stunde
                    Case 4 : Solar_Faktor = 0 'Sep
                    Case 5 : Solar_Faktor = 0
                    Case 6 : Solar_Faktor = 4.7
                    Case 7 : Solar_Faktor = 54.8
                    Case 8 : Solar_Faktor = 156.9
                    Case 9 : Solar_Faktor = 291.5
                    Case 10 : Solar_Faktor = 396.4
                    Case 11 : Solar_Faktor = 464.7
                    Case 12 : Solar_Faktor = 507.6
                    Case 13 : Solar_Faktor = 528.4
                    Case 14 : Solar_Faktor = 525.3
                    Case 15 : Solar_Faktor = 413.5
                    Case 16 : Solar_Faktor = 291.4
                    Case 17 : Solar_Faktor = 168.6
                    Case 18 : Solar_Faktor = 57.7
                    Case 19 : Solar_Faktor = 4.6
                    Case 20 : Solar_Faktor = 0
                    Case 21 : Solar_Faktor = 0
                    Case Else : Solar_Faktor = 0
                End Select
            ' October is nonzero from hour 7 to hour 18, the same span as February. Its noon entry
            ' of 475.7 is higher than July's noon entry of 463.
            Case 10
                Select Case Stunde
                    Case 4 : Solar_Faktor = 0  'Okt
                    Case 5 : Solar_Faktor = 0
                    Case 6 : Solar_Faktor = 0
                    Case 7 : Solar_Faktor = 5.2
                    Case 8 : Solar_Faktor = 71
                    Case 9 : Solar_Faktor = 201.9
                    Case 10 : Solar_Faktor = 330.2
                    Case 11 : Solar_Faktor = 443.4
                    Case 12 : Solar_Faktor = 475.7
                    Case 13 : Solar_Faktor = 444
                    Case 14 : Solar_Faktor = 378.5
                    Case 15 : Solar_Faktor = 277.3
                    Case 16 : Solar_Faktor = 169
                    Case 17 : Solar_Faktor = 65.6
                    Case 18 : Solar_Faktor = 6.1
                    Case 19 : Solar_Faktor = 0
                    Case 20 : Solar_Faktor = 0
                    Case 21 : Solar_Faktor = 0
                    ' As in every other month, any Stunde outside 4 to 21 lands here and gives 0.
                    Case Else : Solar_Faktor = 0 ' Okt
                End Select

            ' November has the same nonzero span as January (hours 8 to 17). Its peak falls at
            ' hour 13 (202.3), whereas January's peak is at hour 12, and its ten nonzero entries
            ' sum to 1050.8.
            Case 11
                Select Case Stunde
                    Case 4 : Solar_Faktor = 0 ' November
                    Case 5 : Solar_Faktor = 0
                    Case 6 : Solar_Faktor = 0
                    Case 7 : Solar_Faktor = 0
                    Case 8 : Solar_Faktor = 4.2
                    Case 9 : Solar_Faktor = 49.5
                    Case 10 : Solar_Faktor = 110
                    Case 11 : Solar_Faktor = 167.4
                    Case 12 : Solar_Faktor = 193.4
                    Case 13 : Solar_Faktor = 202.3
                    Case 14 : Solar_Faktor = 151.8
                    Case 15 : Solar_Faktor = 114
                    Case 16 : Solar_Faktor = 55.1
                    Case 17 : Solar_Faktor = 3.1
                    Case 18 : Solar_Faktor = 0
                    Case 19 : Solar_Faktor = 0
                    Case 20 : Solar_Faktor = 0
                    Case 21 : Solar_Faktor = 0
                    Case Else : Solar_Faktor = 0
                End Select
            ' December has the fewest nonzero hours, only 9 to 16. Hour 8 is 0 here, while it is
            ' nonzero in January and November. The eight nonzero entries sum to 698.7, the
            ' smallest of the twelve monthly sums, and the largest of them is 151.1 at hour 13.
            Case 12
                Select Case Stunde
                    Case 4 : Solar_Faktor = 0 ' Dez
                    Case 5 : Solar_Faktor = 0
                    Case 6 : Solar_Faktor = 0
                    Case 7 : Solar_Faktor = 0
                    Case 8 : Solar_Faktor = 0
                    Case 9 : Solar_Faktor = 17.1
                    Case 10 : Solar_Faktor = 64.4
                    Case 11 : Solar_Faktor = 119.5
                    Case 12 : Solar_Faktor = 148.1
                    Case 13 : Solar_Faktor = 151.1
                    Case 14 : Solar_Faktor = 115.9
                    Case 15 : Solar_Faktor = 63.7
                    Case 16 : Solar_Faktor = 18.9
                    Case 17 : Solar_Faktor = 0
                    Case 18 : Solar_Faktor = 0
                    Case 19 : Solar_Faktor = 0
                    Case 20 : Solar_Faktor = 0
                    Case 21 : Solar_Faktor = 0
                    Case Else : Solar_Faktor = 0
                End Select
        End Select

        ' The result is a Single, so decimal entries such as 0.8 or 44.4 are held in single
        ' precision. Comparing them with Double values computed elsewhere can differ in the last
        ' digits.
        Return Solar_Faktor
    End Function
End Class
