' Maps a pair of integers, Monat from 1 to 12 and Stunde from 4 to 21, to one Single taken from a
' hard-coded two-level table, and returns 0 for any pair outside it. An outer Select on Monat
' picks one of twelve blocks, and an inner Select on Stunde picks one row inside that block. The
' function reads and writes no fields, so its result depends only on its two arguments and calls
' may come in any order. Every entry is zero or positive, and the nonzero span of Stunde widens
' from the Monat 1 and 12 blocks towards the Monat 6 and 7 blocks.
Partial Public Class Class_18599_8_2018

    ''' <summary>
    ''' Both arguments are matched exactly against Case labels, so there is no interpolation between
    ''' rows. For example, Monat 4 with Stunde 11 returns 631.5, the largest entry in the whole
    ''' table, and Monat 12 with Stunde 13 returns 151.1.
    ''' </summary>
    Public Function Function_Solar_Tabelle_15(ByVal Monat As Integer, ByVal Stunde As Integer) As Single
        ' Starting at 0 is what gives a zero result for a Monat outside 1 to 12. The outer Select
        ' has no Case Else, so Monat 0, 13 or a negative value leaves this value untouched and
        ' goes straight to the Return.
        Dim S15 As Single = 0

        Select Case Monat
            Case 1
                ' In this block only Stunde 8 through 17 give nonzero results. Every other listed
                ' Stunde, and any Stunde outside 4 to 21, yields 0.
                Select Case Stunde
                    Case 4
                        S15 = 0
                    Case 5
                        S15 = 0
                    Case 6
                        S15 = 0
                    Case 7
                        S15 = 0
                    Case 8
                        ' The first nonzero entry of the block. The literal is stored at Single
                        ' precision, so a caller who widens the result to Double and compares it
                        ' with 0.8 will not get exact equality.
                        S15 = 0.8
                    Case 9
                        S15 = 44.4
                    Case 10
                        S15 = 149.7
                    Case 11
                        S15 = 243.3
                    Case 12
                        ' This is the block's peak of 301.2. Values fall on both sides, to 0.8 at
                        ' Stunde 8 and to 1.9 at Stunde 17.
                        S15 = 301.2
                    Case 13
                        S15 = 270
                    Case 14
                        S15 = 193.3
                    Case 15
                        S15 = 118.4
                    Case 16
                        S15 = 43.3
                    Case 17
                        S15 = 1.9
                    Case 18
                        S15 = 0
                    Case 19
                        S15 = 0
                    Case 20
                        S15 = 0
                    Case 21
                        S15 = 0
                    ' Every block ends with the same default of 0. An out-of-range Stunde
                    ' therefore returns 0 whatever Monat is, and that result cannot be told apart
                    ' from a real zero entry such as Stunde 7 here.
                    Case Else
                        S15 = 0

                End Select
            ' The nonzero span here runs from Stunde 7 (0.3) to Stunde 18 (0.3). That is twelve
            ' rows, two more than the Monat 1 block.
            Case 2
                Select Case Stunde
                    Case 4
                        S15 = 0
                    Case 5
                        S15 = 0
                    Case 6
                        S15 = 0
                    Case 7
                        S15 = 0.3
                    Case 8
                        S15 = 24.1
                    Case 9
                        S15 = 82.6
                    Case 10
                        S15 = 153.7
                    Case 11
                        S15 = 203
                    Case 12
                        ' This is the block's maximum, since its neighbours 203 and 214.3 are both
                        ' lower. A per-Monat maximum search therefore lands on Stunde 12 here, as
                        ' it does for Monat 1.
                        S15 = 250.2
                    Case 13
                        S15 = 214.3
                    Case 14
                        S15 = 170.6
                    Case 15
                        S15 = 145.3
                    Case 16
                        S15 = 82.8
                    Case 17
                        S15 = 22.9
                    Case 18
                        S15 = 0.3
                    Case 19
                        S15 = 0
                    Case 20
                        S15 = 0
                    Case 21
                        S15 = 0
                    Case Else
                        S15 = 0
                End Select
            ' The nonzero span widens to Stunde 6 through 19 (0.5 up to 0.7). The peak is 422.1 at
            ' Stunde 12.
            Case 3
                Select Case Stunde
                    Case 4
                        S15 = 0
                    Case 5
                        S15 = 0
                    Case 6
                        S15 = 0.5
                    Case 7
                        S15 = 35.5
                    Case 8
                        S15 = 124.5
                    Case 9
                        S15 = 219.9
                    Case 10
                        S15 = 310.4
                    Case 11
                        S15 = 379.5
                    Case 12
                        S15 = 422.1
                    Case 13
                        S15 = 405
                    Case 14
                        S15 = 381.1
                    Case 15
                        S15 = 305.8
                    Case 16
                        S15 = 236
                    Case 17
                        S15 = 123.5
                    Case 18
                        S15 = 35.4
                    Case 19
                        S15 = 0.7
                    Case 20
                        S15 = 0
                    Case 21
                        S15 = 0
                    Case Else
                        S15 = 0
                End Select
            ' The nonzero span runs from Stunde 5 (0.7) to Stunde 20 (0.2). The block holds the
            ' table-wide maximum, 631.5 at Stunde 11, with 629.1 close behind at Stunde 12.
            Case 4
                Select Case Stunde
                    Case 4
                        S15 = 0
                    Case 5
                        S15 = 0.7
                    Case 6
                        S15 = 35.9
                    Case 7
                        S15 = 143.1
                    Case 8
                        S15 = 289.1
                    Case 9
                        S15 = 435.8
                    Case 10
                        S15 = 562.9
                    Case 11
                        ' Worked example: calling with Monat 4 and Stunde 11 matches this row,
                        ' sets S15 to 631.5 and returns it. Monat 4 with Stunde 21 lands on the 0
                        ' row below instead.
                        S15 = 631.5
                    Case 12
                        S15 = 629.1
                    Case 13
                        S15 = 594.6
                    Case 14
                        S15 = 540.1
                    Case 15
                        S15 = 481.7
                    Case 16
                        S15 = 371.5
                    Case 17
                        S15 = 268.5
                    Case 18
                        S15 = 138.1
                    Case 19
                        S15 = 36.2
                    Case 20
                        S15 = 0.2
                    Case 21
                        S15 = 0
                    Case Else
                        S15 = 0
                End Select
            ' The span is Stunde 5 to 20 as in Monat 4, but Stunde 5 already gives 19 rather than
            ' a near-zero value. The peak is 595.5 at Stunde 13.
            Case 5
                Select Case Stunde
                    Case 4
                        S15 = 0
                    Case 5
                        S15 = 19
                    Case 6
                        S15 = 84.4
                    Case 7
                        S15 = 188.2
                    Case 8
                        S15 = 309
                    Case 9
                        S15 = 413.7
                    Case 10
                        S15 = 479.1
                    Case 11
                        S15 = 561.2
                    Case 12
                        S15 = 593.4
                    Case 13
                        S15 = 595.5
                    Case 14
                        S15 = 543.4
                    Case 15
                        S15 = 479.8
                    Case 16
                        S15 = 390.6
                    Case 17
                        S15 = 304.1
                    Case 18
                        S15 = 181.2
                    Case 19
                        S15 = 85
                    Case 20
                        S15 = 17.2
                    Case 21
                        S15 = 0
                    Case Else
                        S15 = 0
                End Select
            ' The Monat 6 and 7 blocks are the only ones with nonzero entries at both Stunde 4 and
            ' Stunde 21. For these two, the Case Else default is the only way to get 0.
            Case 6
                Select Case Stunde
                    Case 4
                        ' This entry is nonzero even at the lowest listed Stunde. A caller summing
                        ' Stunde 4 to 21 for this Monat includes this 3, while one summing a
                        ' narrower span would drop it.
                        S15 = 3
                    Case 5
                        S15 = 40.3
                    Case 6
                        S15 = 114
                    Case 7
                        S15 = 222.5
                    Case 8
                        S15 = 326.9
                    Case 9
                        S15 = 422.1
                    Case 10
                        S15 = 533.1
                    Case 11
                        S15 = 552.5
                    Case 12
                        S15 = 563.3
                    Case 13
                        S15 = 568.3
                    Case 14
                        S15 = 528.7
                    Case 15
                        S15 = 485.4
                    Case 16
                        S15 = 395.1
                    Case 17
                        S15 = 297.9
                    Case 18
                        S15 = 199.5
                    Case 19
                        S15 = 110.9
                    Case 20
                        S15 = 36.8
                    Case 21
                        ' The last listed row is still nonzero here at 2, so stopping a loop at
                        ' Stunde 20 would lose it.
                        S15 = 2
                    Case Else
                        S15 = 0
                End Select
            ' This block does not have one smooth peak. It dips at Stunde 12 (463) between 467.3
            ' and 490.4, so a search that stops at the first decrease would report Stunde 11
            ' rather than the true maximum at Stunde 13.
            Case 7
                Select Case Stunde
                    Case 4
                        S15 = 0.4
                    Case 5
                        S15 = 26.6
                    Case 6
                        S15 = 95.9
                    Case 7
                        S15 = 202.3
                    Case 8
                        S15 = 300.7
                    Case 9
                        S15 = 399.6
                    Case 10
                        S15 = 417.1
                    Case 11
                        S15 = 467.3
                    Case 12
                        S15 = 463
                    Case 13
                        S15 = 490.4
                    Case 14
                        S15 = 475.1
                    Case 15
                        S15 = 391.6
                    Case 16
                        S15 = 351.9
                    Case 17
                        S15 = 280.7
                    Case 18
                        S15 = 182
                    Case 19
                        S15 = 93.5
                    Case 20
                        S15 = 23.2
                    Case 21
                        S15 = 0.3
                    Case Else
                        S15 = 0
                End Select
            ' The nonzero span is Stunde 5 (3) to Stunde 20 (3.6), and the peak is 561.9 at Stunde
            ' 12.
            Case 8
                Select Case Stunde
                    Case 4
                        S15 = 0
                    Case 5
                        S15 = 3
                    Case 6
                        S15 = 43
                    Case 7
                        S15 = 139
                    Case 8
                        S15 = 246.2
                    Case 9
                        S15 = 362.1
                    Case 10
                        S15 = 458.8
                    Case 11
                        S15 = 531.5
                    Case 12
                        S15 = 561.9
                    Case 13
                        S15 = 541.5
                    Case 14
                        S15 = 529.3
                    Case 15
                        S15 = 451.6
                    Case 16
                        S15 = 365.4
                    Case 17
                        S15 = 235.4
                    Case 18
                        S15 = 124.9
                    Case 19
                        S15 = 44.4
                    Case 20
                        S15 = 3.6
                    Case 21
                        S15 = 0
                    Case Else
                        S15 = 0
                End Select
            ' The nonzero span narrows back to Stunde 6 through 19 (4.7 to 4.6), and the peak is
            ' 528.4 at Stunde 13.
            Case 9
                Select Case Stunde
                    Case 4
                        S15 = 0
                    Case 5
                        S15 = 0
                    Case 6
                        S15 = 4.7
                    Case 7
                        S15 = 54.8
                    Case 8
                        S15 = 156.9
                    Case 9
                        S15 = 291.5
                    Case 10
                        S15 = 396.4
                    Case 11
                        S15 = 464.7
                    Case 12
                        S15 = 507.6
                    Case 13
                        S15 = 528.4
                    Case 14
                        S15 = 525.3
                    Case 15
                        S15 = 413.5
                    Case 16
                        S15 = 291.4
                    Case 17
                        S15 = 168.6
                    Case 18
                        S15 = 57.7
                    Case 19
                        S15 = 4.6
                    Case 20
                        S15 = 0
                    Case 21
                        S15 = 0
                    Case Else
                        S15 = 0
                End Select
            ' The nonzero span is Stunde 7 through 18 (5.2 to 6.1), the same width as the Monat 2
            ' block. The peak is 475.7 at Stunde 12.
            Case 10
                Select Case Stunde
                    Case 4
                        S15 = 0
                    Case 5
                        S15 = 0
                    Case 6
                        S15 = 0
                    Case 7
                        S15 = 5.2
                    Case 8
                        S15 = 71
                    Case 9
                        S15 = 201.9
                    Case 10
                        S15 = 330.2
                    Case 11
                        S15 = 443.4
                    Case 12
                        S15 = 475.7
                    Case 13
                        S15 = 444
                    Case 14
                        S15 = 378.5
                    Case 15
                        S15 = 277.3
                    Case 16
                        S15 = 169
                    Case 17
                        S15 = 65.6
                    Case 18
                        S15 = 6.1
                    Case 19
                        S15 = 0
                    Case 20
                        S15 = 0
                    Case 21
                        S15 = 0
                    Case Else
                        S15 = 0
                End Select
            ' The nonzero span is Stunde 8 through 17 (4.2 to 3.1), matching the Monat 1 block.
            ' The peak is 202.3 at Stunde 13.
            Case 11
                Select Case Stunde
                    Case 4
                        S15 = 0
                    Case 5
                        S15 = 0
                    Case 6
                        S15 = 0
                    Case 7
                        S15 = 0
                    Case 8
                        S15 = 4.2
                    Case 9
                        S15 = 49.5
                    Case 10
                        S15 = 110
                    Case 11
                        S15 = 167.4
                    Case 12
                        S15 = 193.4
                    Case 13
                        S15 = 202.3
                    Case 14
                        S15 = 151.8
                    Case 15
                        S15 = 114
                    Case 16
                        S15 = 55.1
                    Case 17
                        S15 = 3.1
                    Case 18
                        S15 = 0
                    Case 19
                        S15 = 0
                    Case 20
                        S15 = 0
                    Case 21
                        S15 = 0
                    Case Else
                        S15 = 0
                End Select
            ' This is the narrowest block, with nonzero values only for Stunde 9 through 16, eight
            ' rows. The peak is 151.1 at Stunde 13, and its entries are the smallest of any block
            ' at their Stunde.
            Case 12
                Select Case Stunde
                    Case 4
                        S15 = 0
                    Case 5
                        S15 = 0
                    Case 6
                        S15 = 0
                    Case 7
                        S15 = 0
                    Case 8
                        S15 = 0
                    Case 9
                        S15 = 17.1
                    Case 10
                        S15 = 64.4
                    Case 11
                        S15 = 119.5
                    Case 12
                        S15 = 148.1
                    Case 13
                        S15 = 151.1
                    Case 14
                        S15 = 115.9
                    Case 15
                        S15 = 63.7
                    Case 16
                        S15 = 18.9
                    Case 17
                        S15 = 0
                    Case 18
                        S15 = 0
                    Case 19
                        S15 = 0
                    Case 20
                        S15 = 0
                    Case 21
                        S15 = 0
                    Case Else
                        S15 = 0
                End Select
        End Select
        ' Returns either the single entry chosen above or the initial 0. No input pair raises an
        ' exception, so callers that must reject bad Monat or Stunde values have to check the
        ' ranges themselves.
        Return S15
    End Function
End Class
