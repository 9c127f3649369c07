Option Explicit On
Option Strict Off

Imports DLL_Structure

Partial Public Class Class_18599_8_2018

    ''' <summary>
    ''' Returns the table value for one month, orientation and tilt as a fraction of 100. For
    ''' example, month 3, orientation -45, tilt 30 gives 92 / 100 = 0.92. Matched keys give
    ''' results from 0.18 (month 1, orientation 180, tilt 90) up to 1.09 (month 7, orientation
    ''' -45, tilt 30).
    ''' </summary>
    Function Function_Solar_Tabelle_16(Monat As Integer, Orientierung As Integer, Neigung As Integer) As Single
        ' Any unmatched key returns this zero, since 0 / 100 is still 0. Every argument must
        ' match a listed key exactly: nothing is interpolated, rounded or wrapped. So a tilt
        ' of 40, an orientation of 225 or -180, or month 0 or 13 all end here. No cell in the
        ' table holds zero, so a zero result always means the key was not matched.
        Function_Solar_Tabelle_16 = 0
        ' All twelve month blocks share the same grid of 8 orientations by 5 tilts, which is
        ' 40 cells per month and 480 in all. A key added to only one month still returns zero
        ' for the other eleven. Only one branch at each level runs, so the result is assigned
        ' at most once after the zero default.
        Select Case Monat
            ' Each branch below only stores the whole-number percentage in the function's return
            ' variable. The division by 100 runs once, after the outer Select ends. A Return or
            ' Exit Function placed inside a branch would skip that division and return the raw
            ' number. For month 1, orientation 0, tilt 30 that would give 88 instead of 0.88.
            Case 1
                ' Orientation keys are signed multiples of 45. The positive and negative sides
                ' are separate rows with their own values and are not derived from each other.
                ' In this month, 90 and -90 give 30 and 44 at tilt 90.
                Select Case Orientierung
                    ' Five cells outside this reference position also hold exactly 100: month 4 at
                    ' -45 and tilt 30, month 5 at -45 and tilt 45, month 7 at -90 and tilt 45,
                    ' month 11 at orientation 0 and tilt 60, and month 12 at orientation 0 and
                    ' tilt 90. A result of 1.0 therefore does not by itself identify the reference
                    ' cell.
                    Case 0
                        ' Tilt keys are 0, 30, 45, 60 and 90 only, in every orientation of
                        ' every month.
                        Select Case Neigung
                            Case 0
                                ' In every month the tilt-0 value is the same for all eight
                                ' orientations: 51 here, 79 in month 2, 59 in month 12. The
                                ' eight cells are stored separately, so changing one does not
                                ' change the others.
                                Function_Solar_Tabelle_16 = 51
                            ' In month 1 the orientation-0 row keeps rising past tilt 45 and peaks
                            ' at tilt 60 (107). The steeper tilts therefore return larger factors
                            ' than tilt 30, which gives 0.88.
                            Case 30
                                ' Under Option Strict Off the Integer literal is widened to Single
                                ' without a cast. Every stored value is a whole number from 18 to
                                ' 109, which a Single holds exactly, so rounding only enters at
                                ' the final division.
                                Function_Solar_Tabelle_16 = 88
                            Case 45
                                ' Orientation 0 at tilt 45 holds 100 in every month. This cell
                                ' always returns exactly 1.0, and the other cells of the same
                                ' month read as percentages of it.
                                Function_Solar_Tabelle_16 = 100
                            Case 60
                                ' Values above 100 are kept as they are. This cell returns
                                ' 1.07, so the result is not capped at 1.
                                Function_Solar_Tabelle_16 = 107
                            Case 90
                                ' For orientation 0 in this month, tilt 90 (104) stays above
                                ' tilt 45 (100). In month 6 the same key falls to 55, so tilt
                                ' does not affect the value the same way in every month.
                                Function_Solar_Tabelle_16 = 104
                        End Select
                    ' Orientations 45 and -45 are not mirror images. At tilt 60 this row gives 77,
                    ' returning 0.77, while the -45 row of the same month gives 95, returning
                    ' 0.95. Passing the wrong sign silently picks the other row instead of
                    ' failing.
                    Case 45
                        ' Select Case runs the first Case that matches. A second Case 30 added
                        ' below the first in this list would never be reached, so each tilt key
                        ' must appear once per row.
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 51
                            Case 30
                                Function_Solar_Tabelle_16 = 70
                            Case 45
                                Function_Solar_Tabelle_16 = 75
                            Case 60
                                Function_Solar_Tabelle_16 = 77
                            Case 90
                                Function_Solar_Tabelle_16 = 70
                        End Select
                    ' Here every non-zero tilt stays below the horizontal 51 and falls as the tilt
                    ' grows: 44, 42, 39, 30. In this row a steeper tilt lowers the factor, the
                    ' reverse of the orientation-0 row above.
                    Case 90
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 51
                            Case 30
                                Function_Solar_Tabelle_16 = 44
                            Case 45
                                Function_Solar_Tabelle_16 = 42
                            Case 60
                                Function_Solar_Tabelle_16 = 39
                            Case 90
                                Function_Solar_Tabelle_16 = 30
                        End Select
                    ' The 135 row drops steeply from the horizontal value. Tilt 30 already gives
                    ' 28, returning 0.28, and tilt 90 gives 19.
                    Case 135
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 51
                            Case 30
                                Function_Solar_Tabelle_16 = 28
                            Case 45
                                Function_Solar_Tabelle_16 = 26
                            Case 60
                                Function_Solar_Tabelle_16 = 23
                            Case 90
                                Function_Solar_Tabelle_16 = 19
                        End Select
                    ' At each non-zero tilt of month 1 this row is never above any other row: 28,
                    ' 26, 23 and 18. It shares those values with the 135 row at tilts 30 to 60 and
                    ' with the -135 row at tilt 45.
                    Case 180
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 51
                            Case 30
                                Function_Solar_Tabelle_16 = 28
                            Case 45
                                Function_Solar_Tabelle_16 = 26
                            Case 60
                                Function_Solar_Tabelle_16 = 23
                            Case 90
                                ' This row matches the 135 row except at tilt 90, where it
                                ' holds 18 against 19. Similar rows are still independent
                                ' cells.
                                Function_Solar_Tabelle_16 = 18
                        End Select
                    ' The -45 row is the second highest row of month 1 at every non-zero tilt (81,
                    ' 89, 95, 88), below only orientation 0. For month 1, orientation -45, tilt 60
                    ' the lookup finds 95 and returns 0.95.
                    Case -45
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 51
                            Case 30
                                Function_Solar_Tabelle_16 = 81
                            Case 45
                                Function_Solar_Tabelle_16 = 89
                            Case 60
                                Function_Solar_Tabelle_16 = 95
                            Case 90
                                Function_Solar_Tabelle_16 = 88
                        End Select
                    ' Tilts 30 and 45 both hold 54 here, so moving between those two tilts returns
                    ' the same 0.54. Only tilt 60 (53) and tilt 90 (44) come out lower.
                    Case -90
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 51
                            Case 30
                                Function_Solar_Tabelle_16 = 54
                            Case 45
                                Function_Solar_Tabelle_16 = 54
                            Case 60
                                Function_Solar_Tabelle_16 = 53
                            Case 90
                                Function_Solar_Tabelle_16 = 44
                        End Select
                    ' The -135 row differs from the 135 row only at tilt 30 (30 against 28) and
                    ' tilt 60 (25 against 23). A tilt-45 lookup gives 26 in both rows, returning
                    ' 0.26.
                    Case -135
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 51
                            Case 30
                                Function_Solar_Tabelle_16 = 30
                            Case 45
                                Function_Solar_Tabelle_16 = 26
                            Case 60
                                Function_Solar_Tabelle_16 = 25
                            Case 90
                                Function_Solar_Tabelle_16 = 19
                        End Select
                End Select
            ' The tilt-0 value for month 2 is 79 for every orientation, returning 0.79.
            Case 2
                ' Month 2's orientation-0 row is symmetric around the reference cell. Tilts 30 and
                ' 60 both give 98, returning 0.98, on either side of 100 at tilt 45.
                Select Case Orientierung
                    Case 0
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 79
                            Case 30
                                Function_Solar_Tabelle_16 = 98
                            Case 45
                                Function_Solar_Tabelle_16 = 100
                            Case 60
                                Function_Solar_Tabelle_16 = 98
                            Case 90
                                ' Tilt 90 has already dropped below the horizontal value here
                                ' (84 against 79 is still above, but 64 for orientation 45 is
                                ' below). This shows the ordering of tilts differs per
                                ' orientation.
                                Function_Solar_Tabelle_16 = 84
                        End Select
                    ' In month 2 the 45 row peaks at tilt 30 (88) and falls from there, whereas
                    ' the -45 row peaks at tilt 45 (95). The same tilt does not give the maximum
                    ' of every row in a month.
                    Case 45
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 79
                            Case 30
                                Function_Solar_Tabelle_16 = 88
                            Case 45
                                Function_Solar_Tabelle_16 = 86
                            Case 60
                                Function_Solar_Tabelle_16 = 82
                            Case 90
                                Function_Solar_Tabelle_16 = 64
                        End Select
                    ' Each non-zero tilt in this row is below the horizontal 79, falling from 71
                    ' to 43. Month 2, orientation 90, tilt 60 looks up 59 and returns 0.59.
                    Case 90
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 79
                            Case 30
                                Function_Solar_Tabelle_16 = 71
                            Case 45
                                Function_Solar_Tabelle_16 = 64
                            Case 60
                                Function_Solar_Tabelle_16 = 59
                            Case 90
                                Function_Solar_Tabelle_16 = 43
                        End Select
                    ' The 135 row lies above the 180 row at tilts 30 to 60 (57, 50, 45 against 52,
                    ' 46, 43). At tilt 90 the two rows tie, both holding 32.
                    Case 135
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 79
                            Case 30
                                Function_Solar_Tabelle_16 = 57
                            Case 45
                                Function_Solar_Tabelle_16 = 50
                            Case 60
                                Function_Solar_Tabelle_16 = 45
                            Case 90
                                Function_Solar_Tabelle_16 = 32
                        End Select
                    ' Tilt 30 here gives 52, returning 0.52, the lowest tilt-30 value of month 2.
                    Case 180
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 79
                            Case 30
                                Function_Solar_Tabelle_16 = 52
                            Case 45
                                Function_Solar_Tabelle_16 = 46
                            Case 60
                                Function_Solar_Tabelle_16 = 43
                            Case 90
                                Function_Solar_Tabelle_16 = 32
                        End Select
                    ' Besides orientation 0, the -45 row is the only row of month 2 whose tilts 30
                    ' and 45 both exceed 90. Month 2, orientation -45, tilt 45 looks up 95 and
                    ' returns 0.95.
                    Case -45
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 79
                            Case 30
                                Function_Solar_Tabelle_16 = 93
                            Case 45
                                Function_Solar_Tabelle_16 = 95
                            Case 60
                                Function_Solar_Tabelle_16 = 91
                            Case 90
                                Function_Solar_Tabelle_16 = 75
                        End Select
                    ' Values fall steadily with tilt here: 77, 73, 68, 52. Each one is above the
                    ' matching cell of the positive 90 row (71, 64, 59, 43).
                    Case -90
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 79
                            Case 30
                                Function_Solar_Tabelle_16 = 77
                            Case 45
                                Function_Solar_Tabelle_16 = 73
                            Case 60
                                Function_Solar_Tabelle_16 = 68
                            Case 90
                                Function_Solar_Tabelle_16 = 52
                        End Select
                    ' The -135 row stays above the 135 row at every non-zero tilt in month 2 (61,
                    ' 52, 46, 34 against 57, 50, 45, 32).
                    Case -135
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 79
                            Case 30
                                Function_Solar_Tabelle_16 = 61
                            Case 45
                                Function_Solar_Tabelle_16 = 52
                            Case 60
                                Function_Solar_Tabelle_16 = 46
                            Case 90
                                Function_Solar_Tabelle_16 = 34
                        End Select
                End Select
            ' In month 3 the horizontal value is 78, one below month 2, so neighbouring months
            ' are not ordered by size.
            Case 3
                ' Month 3's horizontal value is 78. Its orientation-0 row repeats month 2's 98,
                ' 100, 98 at tilts 30 to 60, but tilt 90 gives 79 instead of 84, so the two months
                ' cannot share one block.
                Select Case Orientierung
                    Case 0
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 78
                            Case 30
                                Function_Solar_Tabelle_16 = 98
                            Case 45
                                Function_Solar_Tabelle_16 = 100
                            Case 60
                                Function_Solar_Tabelle_16 = 98
                            Case 90
                                Function_Solar_Tabelle_16 = 79
                        End Select
                    ' Tilts 30 and 45 both hold 89 in this row, so both return 0.89. Tilt 60 drops
                    ' to 85 and tilt 90 to 67.
                    Case 45
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 78
                            Case 30
                                Function_Solar_Tabelle_16 = 89
                            Case 45
                                Function_Solar_Tabelle_16 = 89
                            Case 60
                                Function_Solar_Tabelle_16 = 85
                            Case 90
                                Function_Solar_Tabelle_16 = 67
                        End Select
                    ' Month 3, orientation 90, tilt 45 looks up 68 and returns 0.68. The row falls
                    ' by five per step from 73 to 63, then to 48 at tilt 90.
                    Case 90
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 78
                            Case 30
                                Function_Solar_Tabelle_16 = 73
                            Case 45
                                Function_Solar_Tabelle_16 = 68
                            Case 60
                                Function_Solar_Tabelle_16 = 63
                            Case 90
                                Function_Solar_Tabelle_16 = 48
                        End Select
                    ' In this row tilt 60 gives 40, below the same cell in the -135 row (44). The
                    ' two rows are close but hold no equal value at any non-zero tilt in month 3.
                    Case 135
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 78
                            Case 30
                                Function_Solar_Tabelle_16 = 55
                            Case 45
                                Function_Solar_Tabelle_16 = 47
                            Case 60
                                Function_Solar_Tabelle_16 = 40
                            Case 90
                                Function_Solar_Tabelle_16 = 31
                        End Select
                    ' The 180 row of month 3 drops to 35 at tilt 45, under half the horizontal 78,
                    ' and returns 0.35. Tilt 90 gives 25, the lowest cell of this month.
                    Case 180
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 78
                            Case 30
                                Function_Solar_Tabelle_16 = 45
                            Case 45
                                Function_Solar_Tabelle_16 = 35
                            Case 60
                                Function_Solar_Tabelle_16 = 31
                            Case 90
                                Function_Solar_Tabelle_16 = 25
                        End Select
                    ' Here the -45 row stays a little below the orientation-0 row at each non-zero
                    ' tilt: 92, 94, 90, 73 against 98, 100, 98, 79.
                    Case -45
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 78
                            Case 30
                                Function_Solar_Tabelle_16 = 92
                            Case 45
                                Function_Solar_Tabelle_16 = 94
                            Case 60
                                Function_Solar_Tabelle_16 = 90
                            Case 90
                                Function_Solar_Tabelle_16 = 73
                        End Select
                    ' Tilt 30 in this row gives 77, one below the horizontal 78. Every non-zero
                    ' tilt of the row is below the tilt-0 value, reaching 55 at tilt 90.
                    Case -90
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 78
                            Case 30
                                Function_Solar_Tabelle_16 = 77
                            Case 45
                                Function_Solar_Tabelle_16 = 73
                            Case 60
                                Function_Solar_Tabelle_16 = 69
                            Case 90
                                Function_Solar_Tabelle_16 = 55
                        End Select
                    ' Month 3, orientation -135, tilt 30 looks up 57 and returns 0.57, two above
                    ' the 55 of the 135 row.
                    Case -135
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 78
                            Case 30
                                Function_Solar_Tabelle_16 = 57
                            Case 45
                                Function_Solar_Tabelle_16 = 49
                            Case 60
                                Function_Solar_Tabelle_16 = 44
                            Case 90
                                Function_Solar_Tabelle_16 = 33
                        End Select
                End Select
            ' From month 4 on, tilt 30 at orientation 0 exceeds the 100 reference cell (101
            ' here, returning 1.01).
            Case 4
                ' Month 4 raises the horizontal value to 88. Its orientation-0 row peaks at tilt
                ' 30, then falls through the reference 100 to 94 at tilt 60 and 69 at tilt 90.
                Select Case Orientierung
                    Case 0
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 88
                            Case 30
                                Function_Solar_Tabelle_16 = 101
                            Case 45
                                Function_Solar_Tabelle_16 = 100
                            Case 60
                                Function_Solar_Tabelle_16 = 94
                            Case 90
                                Function_Solar_Tabelle_16 = 69
                        End Select
                    ' Orientation 45 also peaks at tilt 30, with 94. Month 4, orientation 45, tilt
                    ' 30 returns 0.94, and tilt 90 only 0.64.
                    Case 45
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 88
                            Case 30
                                Function_Solar_Tabelle_16 = 94
                            Case 45
                                Function_Solar_Tabelle_16 = 91
                            Case 60
                                Function_Solar_Tabelle_16 = 85
                            Case 90
                                Function_Solar_Tabelle_16 = 64
                        End Select
                    ' Every non-zero tilt here is below the horizontal 88: 80, 74, 68, 53. Tilt 45
                    ' returns 0.74.
                    Case 90
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 88
                            Case 30
                                Function_Solar_Tabelle_16 = 80
                            Case 45
                                Function_Solar_Tabelle_16 = 74
                            Case 60
                                Function_Solar_Tabelle_16 = 68
                            Case 90
                                Function_Solar_Tabelle_16 = 53
                        End Select
                    ' The 135 row drops from 65 at tilt 30 to 36 at tilt 90. Its -135 counterpart
                    ' stays higher at each of those tilts (71, 61, 53, 41).
                    Case 135
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 88
                            Case 30
                                Function_Solar_Tabelle_16 = 65
                            Case 45
                                Function_Solar_Tabelle_16 = 54
                            Case 60
                                Function_Solar_Tabelle_16 = 47
                            Case 90
                                Function_Solar_Tabelle_16 = 36
                        End Select
                    ' This row loses 18 from tilt 30 to tilt 45 (60 to 42), then only 9 and 6 more
                    ' to reach 33 and 27. Month 4, orientation 180, tilt 45 returns 0.42.
                    Case 180
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 88
                            Case 30
                                Function_Solar_Tabelle_16 = 60
                            Case 45
                                Function_Solar_Tabelle_16 = 42
                            Case 60
                                Function_Solar_Tabelle_16 = 33
                            Case 90
                                Function_Solar_Tabelle_16 = 27
                        End Select
                    ' Tilt 30 in the -45 row holds 100. Month 4, orientation -45, tilt 30
                    ' therefore returns exactly 1.0, the same as the reference cell, and tilt 45
                    ' gives 0.99.
                    Case -45
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 88
                            Case 30
                                Function_Solar_Tabelle_16 = 100
                            Case 45
                                Function_Solar_Tabelle_16 = 99
                            Case 60
                                Function_Solar_Tabelle_16 = 94
                            Case 90
                                Function_Solar_Tabelle_16 = 73
                        End Select
                    ' Tilts 0 and 30 both hold 88 here, so both return 0.88. The row only drops
                    ' from tilt 45 on, to 85, 79 and 63.
                    Case -90
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 88
                            Case 30
                                Function_Solar_Tabelle_16 = 88
                            Case 45
                                Function_Solar_Tabelle_16 = 85
                            Case 60
                                Function_Solar_Tabelle_16 = 79
                            Case 90
                                Function_Solar_Tabelle_16 = 63
                        End Select
                    ' Month 4, orientation -135, tilt 60 looks up 53 and returns 0.53, six above
                    ' the 47 in the 135 row.
                    Case -135
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 88
                            Case 30
                                Function_Solar_Tabelle_16 = 71
                            Case 45
                                Function_Solar_Tabelle_16 = 61
                            Case 60
                                Function_Solar_Tabelle_16 = 53
                            Case 90
                                Function_Solar_Tabelle_16 = 41
                        End Select
                End Select
            ' In month 5 the horizontal value 101 is itself above the reference cell, so tilt
            ' 0 returns 1.01 for every orientation.
            Case 5
                ' Month 5's orientation-0 row has only one tilt above its horizontal 101: tilt 30
                ' with 106. Tilts 45 to 90 fall to 100, 90 and 61, so tilt 90 returns 0.61.
                Select Case Orientierung
                    Case 0
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 101
                            Case 30
                                Function_Solar_Tabelle_16 = 106
                            Case 45
                                Function_Solar_Tabelle_16 = 100
                            Case 60
                                Function_Solar_Tabelle_16 = 90
                            Case 90
                                Function_Solar_Tabelle_16 = 61
                        End Select
                    ' Orientation 45 still has tilt 30 (102) above the horizontal 101, but only by
                    ' one. It gives 1.02 against 1.01 at tilt 0.
                    Case 45
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 101
                            Case 30
                                Function_Solar_Tabelle_16 = 102
                            Case 45
                                Function_Solar_Tabelle_16 = 96
                            Case 60
                                Function_Solar_Tabelle_16 = 87
                            Case 90
                                Function_Solar_Tabelle_16 = 63
                        End Select
                    ' Only three cells of month 5 beat the horizontal 101, all at tilt 30:
                    ' orientation 0 (106), -45 (104) and 45 (102). This row stays below it at 93,
                    ' 86, 78 and 58.
                    Case 90
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 101
                            Case 30
                                Function_Solar_Tabelle_16 = 93
                            Case 45
                                Function_Solar_Tabelle_16 = 86
                            Case 60
                                Function_Solar_Tabelle_16 = 78
                            Case 90
                                Function_Solar_Tabelle_16 = 58
                        End Select
                    ' Month 5, orientation 135, tilt 45 looks up 69 and returns 0.69. The -135 row
                    ' is higher at each non-zero tilt: 85, 73, 64, 48 against 82, 69, 60, 44.
                    Case 135
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 101
                            Case 30
                                Function_Solar_Tabelle_16 = 82
                            Case 45
                                Function_Solar_Tabelle_16 = 69
                            Case 60
                                Function_Solar_Tabelle_16 = 60
                            Case 90
                                Function_Solar_Tabelle_16 = 44
                        End Select
                    ' The 180 row loses 16 from tilt 45 to tilt 60 (62 to 46) and 12 more to tilt
                    ' 90 (34). Tilt 90 returns 0.34, the lowest result of month 5.
                    Case 180
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 101
                            Case 30
                                Function_Solar_Tabelle_16 = 79
                            Case 45
                                Function_Solar_Tabelle_16 = 62
                            Case 60
                                Function_Solar_Tabelle_16 = 46
                            Case 90
                                Function_Solar_Tabelle_16 = 34
                        End Select
                    ' Tilt 45 in this row holds 100, equal to the reference cell. Month 5,
                    ' orientation -45, tilt 45 therefore returns 1.0.
                    Case -45
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 101
                            Case 30
                                Function_Solar_Tabelle_16 = 104
                            Case 45
                                Function_Solar_Tabelle_16 = 100
                            Case 60
                                Function_Solar_Tabelle_16 = 91
                            Case 90
                                Function_Solar_Tabelle_16 = 66
                        End Select
                    ' The -90 row falls 97, 91, 83, 63, and each value is above the same tilt in
                    ' the positive 90 row (93, 86, 78, 58).
                    Case -90
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 101
                            Case 30
                                Function_Solar_Tabelle_16 = 97
                            Case 45
                                Function_Solar_Tabelle_16 = 91
                            Case 60
                                Function_Solar_Tabelle_16 = 83
                            Case 90
                                Function_Solar_Tabelle_16 = 63
                        End Select
                    ' Month 5, orientation -135, tilt 90 looks up 48 and returns 0.48, four above
                    ' the 135 row's 44.
                    Case -135
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 101
                            Case 30
                                Function_Solar_Tabelle_16 = 85
                            Case 45
                                Function_Solar_Tabelle_16 = 73
                            Case 60
                                Function_Solar_Tabelle_16 = 64
                            Case 90
                                Function_Solar_Tabelle_16 = 48
                        End Select
                End Select
            ' Month 6 holds 108 for both tilt 0 and tilt 30 at orientation 0, while tilt 90
            ' drops to 55, returning 0.55.
            Case 6
                ' Tilt 60 at orientation 0 gives 88 here, returning 0.88, which is below tilts 0
                ' to 45 of the same row. In month 1 the same orientation and tilt give 1.07, so
                ' the month argument can move one key to either side of 1.
                Select Case Orientierung
                    Case 0
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 108
                            Case 30
                                Function_Solar_Tabelle_16 = 108
                            Case 45
                                Function_Solar_Tabelle_16 = 100
                            Case 60
                                Function_Solar_Tabelle_16 = 88
                            Case 90
                                Function_Solar_Tabelle_16 = 55
                        End Select
                    ' Orientation 45 never reaches the horizontal 108 in month 6. Its highest
                    ' non-zero cell is 104 at tilt 30, returning 1.04.
                    Case 45
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 108
                            Case 30
                                Function_Solar_Tabelle_16 = 104
                            Case 45
                                Function_Solar_Tabelle_16 = 97
                            Case 60
                                Function_Solar_Tabelle_16 = 87
                            Case 90
                                Function_Solar_Tabelle_16 = 60
                        End Select
                    ' The 90 row of month 6 gives 61 at tilt 90, above orientation 0's 55 at the
                    ' same tilt. For steep tilts the order of the rows changes.
                    Case 90
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 108
                            Case 30
                                Function_Solar_Tabelle_16 = 98
                            Case 45
                                Function_Solar_Tabelle_16 = 90
                            Case 60
                                Function_Solar_Tabelle_16 = 81
                            Case 90
                                Function_Solar_Tabelle_16 = 61
                        End Select
                    ' Month 6, orientation 135, tilt 30 looks up 89 and returns 0.89. This row
                    ' ends at 48 for tilt 90.
                    Case 135
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 108
                            Case 30
                                Function_Solar_Tabelle_16 = 89
                            Case 45
                                Function_Solar_Tabelle_16 = 75
                            Case 60
                                Function_Solar_Tabelle_16 = 64
                            Case 90
                                Function_Solar_Tabelle_16 = 48
                        End Select
                    ' At tilt 90 the 180 row holds 37, the lowest cell of month 6, returning 0.37.
                    Case 180
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 108
                            Case 30
                                Function_Solar_Tabelle_16 = 88
                            Case 45
                                Function_Solar_Tabelle_16 = 72
                            Case 60
                                Function_Solar_Tabelle_16 = 53
                            Case 90
                                Function_Solar_Tabelle_16 = 37
                        End Select
                    ' Tilts 0 and 30 both hold 108 in the -45 row. Tilt 45 still holds 102, above
                    ' the reference, and returns 1.02.
                    Case -45
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 108
                            Case 30
                                Function_Solar_Tabelle_16 = 108
                            Case 45
                                Function_Solar_Tabelle_16 = 102
                            Case 60
                                Function_Solar_Tabelle_16 = 92
                            Case 90
                                Function_Solar_Tabelle_16 = 65
                        End Select
                    ' The -90 row gives 67 at tilt 90, the highest tilt-90 cell of month 6 and
                    ' twelve above orientation 0's 55.
                    Case -90
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 108
                            Case 30
                                Function_Solar_Tabelle_16 = 103
                            Case 45
                                Function_Solar_Tabelle_16 = 97
                            Case 60
                                Function_Solar_Tabelle_16 = 88
                            Case 90
                                Function_Solar_Tabelle_16 = 67
                        End Select
                    ' Month 6, orientation -135, tilt 60 looks up 70 and returns 0.70, six above
                    ' the 64 in the 135 row.
                    Case -135
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 108
                            Case 30
                                Function_Solar_Tabelle_16 = 93
                            Case 45
                                Function_Solar_Tabelle_16 = 81
                            Case 60
                                Function_Solar_Tabelle_16 = 70
                            Case 90
                                Function_Solar_Tabelle_16 = 52
                        End Select
                End Select
            ' Month 7 holds the largest value in the table, 109 at orientation -45 and tilt
            ' 30.
            Case 7
                ' Month 7 shares month 6's horizontal value 108, but its other cells differ. For
                ' example, tilt 30 at orientation 0 gives 107 here against 108 in month 6.
                Select Case Orientierung
                    Case 0
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 108
                            Case 30
                                Function_Solar_Tabelle_16 = 107
                            Case 45
                                Function_Solar_Tabelle_16 = 100
                            Case 60
                                Function_Solar_Tabelle_16 = 89
                            Case 90
                                Function_Solar_Tabelle_16 = 58
                        End Select
                    ' The 45 row matches month 6 at tilts 30 to 60 (104, 97, 87). It differs only
                    ' at tilt 90, with 62 against 60.
                    Case 45
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 108
                            Case 30
                                Function_Solar_Tabelle_16 = 104
                            Case 45
                                Function_Solar_Tabelle_16 = 97
                            Case 60
                                Function_Solar_Tabelle_16 = 87
                            Case 90
                                Function_Solar_Tabelle_16 = 62
                        End Select
                    ' The 90 row gives 97, 90, 81, 60. Against month 6 only tilt 30 (97 against
                    ' 98) and tilt 90 (60 against 61) differ.
                    Case 90
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 108
                            Case 30
                                Function_Solar_Tabelle_16 = 97
                            Case 45
                                Function_Solar_Tabelle_16 = 90
                            Case 60
                                Function_Solar_Tabelle_16 = 81
                            Case 90
                                Function_Solar_Tabelle_16 = 60
                        End Select
                    ' Month 7, orientation 135, tilt 60 looks up 66 and returns 0.66. The row's
                    ' values are 89, 77, 66, 49 for tilts 30 to 90.
                    Case 135
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 108
                            Case 30
                                Function_Solar_Tabelle_16 = 89
                            Case 45
                                Function_Solar_Tabelle_16 = 77
                            Case 60
                                Function_Solar_Tabelle_16 = 66
                            Case 90
                                Function_Solar_Tabelle_16 = 49
                        End Select
                    ' At tilt 30 the 180 row (90) is above the 135 row (89), so this orientation
                    ' is not the lowest row at every tilt. At tilt 45 it is again below, 75
                    ' against 77.
                    Case 180
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 108
                            Case 30
                                Function_Solar_Tabelle_16 = 90
                            Case 45
                                Function_Solar_Tabelle_16 = 75
                            Case 60
                                Function_Solar_Tabelle_16 = 58
                            Case 90
                                Function_Solar_Tabelle_16 = 42
                        End Select
                    ' Beyond its tilt-30 peak, the -45 row also beats the orientation-0 cells at
                    ' tilt 45 (104 against 100) and tilt 60 (94 against 89).
                    Case -45
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 108
                            Case 30
                                ' 109 / 100 gives 1.09, the highest result this function can
                                ' return.
                                Function_Solar_Tabelle_16 = 109
                            Case 45
                                Function_Solar_Tabelle_16 = 104
                            Case 60
                                Function_Solar_Tabelle_16 = 94
                            Case 90
                                Function_Solar_Tabelle_16 = 68
                        End Select
                    ' Tilt 45 in the -90 row holds 100, so month 7, orientation -90, tilt 45
                    ' returns 1.0 like the reference cell. Tilt 30 gives 1.06.
                    Case -90
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 108
                            Case 30
                                Function_Solar_Tabelle_16 = 106
                            Case 45
                                Function_Solar_Tabelle_16 = 100
                            Case 60
                                Function_Solar_Tabelle_16 = 92
                            Case 90
                                Function_Solar_Tabelle_16 = 71
                        End Select
                    ' Month 7, orientation -135, tilt 90 looks up 58 and returns 0.58, equal to
                    ' orientation 0 at tilt 90 in this month.
                    Case -135
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 108
                            Case 30
                                Function_Solar_Tabelle_16 = 96
                            Case 45
                                Function_Solar_Tabelle_16 = 86
                            Case 60
                                Function_Solar_Tabelle_16 = 76
                            Case 90
                                Function_Solar_Tabelle_16 = 58
                        End Select
                End Select
            ' Month 8 has horizontal value 93. Like months 4 to 7, tilt 30 at orientation 0
            ' (103) exceeds the reference cell.
            Case 8
                ' At tilt 90 the orientation-0 cell (66) is one below the -45 row's 67.
                ' Orientation 0 is therefore not the top row at every tilt of month 8.
                Select Case Orientierung
                    Case 0
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 93
                            Case 30
                                Function_Solar_Tabelle_16 = 103
                            Case 45
                                Function_Solar_Tabelle_16 = 100
                            Case 60
                                Function_Solar_Tabelle_16 = 92
                            Case 90
                                Function_Solar_Tabelle_16 = 66
                        End Select
                    ' Month 8, orientation 45, tilt 45 looks up 94 and returns 0.94. Tilt 30 (97)
                    ' is this row's only cell above the horizontal 93.
                    Case 45
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 93
                            Case 30
                                Function_Solar_Tabelle_16 = 97
                            Case 45
                                Function_Solar_Tabelle_16 = 94
                            Case 60
                                Function_Solar_Tabelle_16 = 87
                            Case 90
                                Function_Solar_Tabelle_16 = 64
                        End Select
                    ' The 90 row falls 85, 79, 72, 54, each below the -90 row's 90, 84, 78, 60 at
                    ' the same tilt.
                    Case 90
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 93
                            Case 30
                                Function_Solar_Tabelle_16 = 85
                            Case 45
                                Function_Solar_Tabelle_16 = 79
                            Case 60
                                Function_Solar_Tabelle_16 = 72
                            Case 90
                                Function_Solar_Tabelle_16 = 54
                        End Select
                    ' Month 8, orientation 135, tilt 60 looks up 51 and returns 0.51. Tilt 90
                    ' gives 38.
                    Case 135
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 93
                            Case 30
                                Function_Solar_Tabelle_16 = 72
                            Case 45
                                Function_Solar_Tabelle_16 = 60
                            Case 60
                                Function_Solar_Tabelle_16 = 51
                            Case 90
                                Function_Solar_Tabelle_16 = 38
                        End Select
                    ' The 180 row holds 37 at tilt 60 and 30 at tilt 90, the two lowest cells of
                    ' month 8.
                    Case 180
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 93
                            Case 30
                                Function_Solar_Tabelle_16 = 67
                            Case 45
                                Function_Solar_Tabelle_16 = 49
                            Case 60
                                Function_Solar_Tabelle_16 = 37
                            Case 90
                                Function_Solar_Tabelle_16 = 30
                        End Select
                    ' Tilt 30 in the -45 row holds 101, above the reference cell, and returns
                    ' 1.01. Tilt 45 falls to 97.
                    Case -45
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 93
                            Case 30
                                Function_Solar_Tabelle_16 = 101
                            Case 45
                                Function_Solar_Tabelle_16 = 97
                            Case 60
                                Function_Solar_Tabelle_16 = 91
                            Case 90
                                Function_Solar_Tabelle_16 = 67
                        End Select
                    ' Month 8, orientation -90, tilt 30 looks up 90 and returns 0.90, three below
                    ' the horizontal 93.
                    Case -90
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 93
                            Case 30
                                Function_Solar_Tabelle_16 = 90
                            Case 45
                                Function_Solar_Tabelle_16 = 84
                            Case 60
                                Function_Solar_Tabelle_16 = 78
                            Case 90
                                Function_Solar_Tabelle_16 = 60
                        End Select
                    ' Month 8, orientation -135, tilt 45 looks up 64 and returns 0.64, four above
                    ' the 135 row's 60.
                    Case -135
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 93
                            Case 30
                                Function_Solar_Tabelle_16 = 75
                            Case 45
                                Function_Solar_Tabelle_16 = 64
                            Case 60
                                Function_Solar_Tabelle_16 = 55
                            Case 90
                                Function_Solar_Tabelle_16 = 42
                        End Select
                End Select
            ' Month 9 has horizontal value 79, the same as month 2, but the other cells differ
            ' from month 2.
            Case 9
                ' Month 9's orientation-0 row matches month 2 at tilts 30 and 45 (98, 100). It
                ' differs at tilt 60 (97 against 98) and tilt 90 (77 against 84).
                Select Case Orientierung
                    Case 0
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 79
                            Case 30
                                Function_Solar_Tabelle_16 = 98
                            Case 45
                                Function_Solar_Tabelle_16 = 100
                            Case 60
                                Function_Solar_Tabelle_16 = 97
                            Case 90
                                Function_Solar_Tabelle_16 = 77
                        End Select
                    ' In month 9, tilts 30 and 45 of the 45 row both hold 91, so both return 0.91.
                    Case 45
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 79
                            Case 30
                                Function_Solar_Tabelle_16 = 91
                            Case 45
                                Function_Solar_Tabelle_16 = 91
                            Case 60
                                Function_Solar_Tabelle_16 = 86
                            Case 90
                                Function_Solar_Tabelle_16 = 68
                        End Select
                    ' Month 9, orientation 90, tilt 45 looks up 70 and returns 0.70. Every
                    ' non-zero tilt of this row is below the horizontal 79.
                    Case 90
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 79
                            Case 30
                                Function_Solar_Tabelle_16 = 75
                            Case 45
                                Function_Solar_Tabelle_16 = 70
                            Case 60
                                Function_Solar_Tabelle_16 = 64
                            Case 90
                                Function_Solar_Tabelle_16 = 49
                        End Select
                    ' The 135 row of month 9 gives 57, 48, 41, 32. The -135 row is one higher at
                    ' each of those tilts.
                    Case 135
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 79
                            Case 30
                                Function_Solar_Tabelle_16 = 57
                            Case 45
                                Function_Solar_Tabelle_16 = 48
                            Case 60
                                Function_Solar_Tabelle_16 = 41
                            Case 90
                                Function_Solar_Tabelle_16 = 32
                        End Select
                    ' The 180 row gives 35 at tilt 45, the same as month 3 at this key. Both
                    ' months also share 31 at tilt 60, while tilts 30 and 90 differ.
                    Case 180
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 79
                            Case 30
                                Function_Solar_Tabelle_16 = 48
                            Case 45
                                Function_Solar_Tabelle_16 = 35
                            Case 60
                                Function_Solar_Tabelle_16 = 31
                            Case 90
                                Function_Solar_Tabelle_16 = 26
                        End Select
                    ' Tilt 45 is the peak of the -45 row (93), seven below orientation 0's 100 at
                    ' the same tilt.
                    Case -45
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 79
                            Case 30
                                Function_Solar_Tabelle_16 = 92
                            Case 45
                                Function_Solar_Tabelle_16 = 93
                            Case 60
                                Function_Solar_Tabelle_16 = 88
                            Case 90
                                Function_Solar_Tabelle_16 = 69
                        End Select
                    ' Month 9, orientation -90, tilt 90 looks up 52 and returns 0.52, three above
                    ' the 49 of the positive 90 row.
                    Case -90
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 79
                            Case 30
                                Function_Solar_Tabelle_16 = 76
                            Case 45
                                Function_Solar_Tabelle_16 = 72
                            Case 60
                                Function_Solar_Tabelle_16 = 66
                            Case 90
                                Function_Solar_Tabelle_16 = 52
                        End Select
                    ' Month 9, orientation -135, tilt 30 looks up 58 and returns 0.58, one above
                    ' the 135 row's 57.
                    Case -135
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 79
                            Case 30
                                Function_Solar_Tabelle_16 = 58
                            Case 45
                                Function_Solar_Tabelle_16 = 49
                            Case 60
                                Function_Solar_Tabelle_16 = 43
                            Case 90
                                Function_Solar_Tabelle_16 = 33
                        End Select
                End Select
            ' From month 10 the pattern turns back: tilt 60 at orientation 0 (102) exceeds the
            ' reference cell, as in months 1 and 12.
            Case 10
                ' Month 10 returns 0.65 at tilt 0, and only months 1 (51) and 12 (59) are lower.
                ' Its orientation-0 row climbs to 102 at tilt 60 and ends at 89.
                Select Case Orientierung
                    Case 0
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 65
                            Case 30
                                Function_Solar_Tabelle_16 = 92
                            Case 45
                                Function_Solar_Tabelle_16 = 100
                            Case 60
                                Function_Solar_Tabelle_16 = 102
                            Case 90
                                Function_Solar_Tabelle_16 = 89
                        End Select
                    ' The 45 row peaks at tilt 45 (83), only one above tilt 60 (82). Month 10,
                    ' orientation 45, tilt 45 returns 0.83.
                    Case 45
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 65
                            Case 30
                                Function_Solar_Tabelle_16 = 81
                            Case 45
                                Function_Solar_Tabelle_16 = 83
                            Case 60
                                Function_Solar_Tabelle_16 = 82
                            Case 90
                                Function_Solar_Tabelle_16 = 67
                        End Select
                    ' Month 10, orientation 90, tilt 30 looks up 59 and returns 0.59, below the
                    ' horizontal 0.65.
                    Case 90
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 65
                            Case 30
                                Function_Solar_Tabelle_16 = 59
                            Case 45
                                Function_Solar_Tabelle_16 = 55
                            Case 60
                                Function_Solar_Tabelle_16 = 50
                            Case 90
                                Function_Solar_Tabelle_16 = 39
                        End Select
                    ' The 135 and -135 rows both end at 24 for tilt 90. They differ at tilts 30 to
                    ' 60, with 39, 34, 29 against 42, 35, 30.
                    Case 135
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 65
                            Case 30
                                Function_Solar_Tabelle_16 = 39
                            Case 45
                                Function_Solar_Tabelle_16 = 34
                            Case 60
                                Function_Solar_Tabelle_16 = 29
                            Case 90
                                Function_Solar_Tabelle_16 = 24
                        End Select
                    ' The 180 row's 21 at tilt 90 is the lowest cell of month 10 and returns 0.21.
                    Case 180
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 65
                            Case 30
                                Function_Solar_Tabelle_16 = 30
                            Case 45
                                Function_Solar_Tabelle_16 = 28
                            Case 60
                                Function_Solar_Tabelle_16 = 25
                            Case 90
                                Function_Solar_Tabelle_16 = 21
                        End Select
                    ' Tilts 45 and 60 of the -45 row both hold 90, so both return 0.90.
                    Case -45
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 65
                            Case 30
                                Function_Solar_Tabelle_16 = 86
                            Case 45
                                Function_Solar_Tabelle_16 = 90
                            Case 60
                                Function_Solar_Tabelle_16 = 90
                            Case 90
                                Function_Solar_Tabelle_16 = 76
                        End Select
                    ' Tilts 0 and 30 both hold 65 in this row, so tilt 30 returns the same 0.65 as
                    ' the horizontal case.
                    Case -90
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 65
                            Case 30
                                Function_Solar_Tabelle_16 = 65
                            Case 45
                                Function_Solar_Tabelle_16 = 62
                            Case 60
                                Function_Solar_Tabelle_16 = 59
                            Case 90
                                Function_Solar_Tabelle_16 = 46
                        End Select
                    ' Month 10, orientation -135, tilt 45 looks up 35 and returns 0.35, one above
                    ' the 135 row's 34.
                    Case -135
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 65
                            Case 30
                                Function_Solar_Tabelle_16 = 42
                            Case 45
                                Function_Solar_Tabelle_16 = 35
                            Case 60
                                Function_Solar_Tabelle_16 = 30
                            Case 90
                                Function_Solar_Tabelle_16 = 24
                        End Select
                End Select
            ' In month 11 the 135 and -135 rows hold identical values (50, 45, 41, 30 for
            ' tilts 30 to 90). They are still two separate cells per tilt.
            Case 11
                ' In month 11, tilts 45 and 60 of orientation 0 both hold 100, so both return 1.0.
                ' Tilt 30 (93) and tilt 90 (89) stay below.
                Select Case Orientierung
                    Case 0
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 70
                            Case 30
                                Function_Solar_Tabelle_16 = 93
                            Case 45
                                Function_Solar_Tabelle_16 = 100
                            Case 60
                                Function_Solar_Tabelle_16 = 100
                            Case 90
                                Function_Solar_Tabelle_16 = 89
                        End Select
                    ' Month 11, orientation 45, tilt 90 looks up 70 and returns 0.70, equal to
                    ' this month's horizontal value.
                    Case 45
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 70
                            Case 30
                                Function_Solar_Tabelle_16 = 84
                            Case 45
                                Function_Solar_Tabelle_16 = 86
                            Case 60
                                Function_Solar_Tabelle_16 = 84
                            Case 90
                                Function_Solar_Tabelle_16 = 70
                        End Select
                    ' The 90 row gives 66, 61, 57, 43, each below the -90 row's 68, 64, 59, 45 at
                    ' the same tilt.
                    Case 90
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 70
                            Case 30
                                Function_Solar_Tabelle_16 = 66
                            Case 45
                                Function_Solar_Tabelle_16 = 61
                            Case 60
                                Function_Solar_Tabelle_16 = 57
                            Case 90
                                Function_Solar_Tabelle_16 = 43
                        End Select
                    Case 135
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 70
                            Case 30
                                Function_Solar_Tabelle_16 = 50
                            Case 45
                                Function_Solar_Tabelle_16 = 45
                            Case 60
                                Function_Solar_Tabelle_16 = 41
                            Case 90
                                Function_Solar_Tabelle_16 = 30
                        End Select
                    ' The 180 row ties the 135 row at tilt 90 (30). It lies two below it at each
                    ' of tilts 30, 45 and 60.
                    Case 180
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 70
                            Case 30
                                Function_Solar_Tabelle_16 = 48
                            Case 45
                                Function_Solar_Tabelle_16 = 43
                            Case 60
                                Function_Solar_Tabelle_16 = 39
                            Case 90
                                Function_Solar_Tabelle_16 = 30
                        End Select
                    ' Month 11, orientation -45, tilt 45 looks up 89, the highest cell of this
                    ' row, and returns 0.89.
                    Case -45
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 70
                            Case 30
                                Function_Solar_Tabelle_16 = 86
                            Case 45
                                Function_Solar_Tabelle_16 = 89
                            Case 60
                                Function_Solar_Tabelle_16 = 86
                            Case 90
                                Function_Solar_Tabelle_16 = 73
                        End Select
                    ' Month 11, orientation -90, tilt 60 looks up 59 and returns 0.59, two above
                    ' the positive 90 row's 57.
                    Case -90
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 70
                            Case 30
                                Function_Solar_Tabelle_16 = 68
                            Case 45
                                Function_Solar_Tabelle_16 = 64
                            Case 60
                                Function_Solar_Tabelle_16 = 59
                            Case 90
                                Function_Solar_Tabelle_16 = 45
                        End Select
                    Case -135
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 70
                            Case 30
                                Function_Solar_Tabelle_16 = 50
                            Case 45
                                Function_Solar_Tabelle_16 = 45
                            Case 60
                                Function_Solar_Tabelle_16 = 41
                            Case 90
                                Function_Solar_Tabelle_16 = 30
                        End Select
                End Select
            ' In month 12, the 135 and -135 rows are again identical. For orientation 90,
            ' tilts 30 and 45 both hold 55.
            Case 12
                ' Month 12's orientation-0 row climbs from 59 to 107 at tilt 60, then comes back
                ' to 100 at tilt 90. Month 12, orientation 0, tilt 60 returns 1.07, the same as
                ' month 1 at that key.
                Select Case Orientierung
                    Case 0
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 59
                            Case 30
                                Function_Solar_Tabelle_16 = 90
                            Case 45
                                Function_Solar_Tabelle_16 = 100
                            Case 60
                                Function_Solar_Tabelle_16 = 107
                            Case 90
                                ' Tilt 90 at orientation 0 equals the reference cell here, so
                                ' both return exactly 1.0.
                                Function_Solar_Tabelle_16 = 100
                        End Select
                    ' The 45 row peaks at tilt 60 (86). It stays below the -45 row at tilts 45 to
                    ' 90 (83, 86, 76 against 86, 90, 79), while at tilt 30 both hold 79.
                    Case 45
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 59
                            Case 30
                                Function_Solar_Tabelle_16 = 79
                            Case 45
                                Function_Solar_Tabelle_16 = 83
                            Case 60
                                Function_Solar_Tabelle_16 = 86
                            Case 90
                                Function_Solar_Tabelle_16 = 76
                        End Select
                    ' Every non-zero cell here is below the horizontal 59. Tilt 90 gives 38 and
                    ' returns 0.38.
                    Case 90
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 59
                            Case 30
                                Function_Solar_Tabelle_16 = 55
                            Case 45
                                Function_Solar_Tabelle_16 = 55
                            Case 60
                                Function_Solar_Tabelle_16 = 48
                            Case 90
                                Function_Solar_Tabelle_16 = 38
                        End Select
                    Case 135
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 59
                            Case 30
                                Function_Solar_Tabelle_16 = 41
                            Case 45
                                Function_Solar_Tabelle_16 = 38
                            Case 60
                                Function_Solar_Tabelle_16 = 31
                            Case 90
                                Function_Solar_Tabelle_16 = 24
                        End Select
                    ' The 180 row ties the 135 row at tilts 60 and 90 (31 and 24). It lies below
                    ' it at tilts 30 and 45, with 38 and 34 against 41 and 38.
                    Case 180
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 59
                            Case 30
                                Function_Solar_Tabelle_16 = 38
                            Case 45
                                Function_Solar_Tabelle_16 = 34
                            Case 60
                                Function_Solar_Tabelle_16 = 31
                            Case 90
                                Function_Solar_Tabelle_16 = 24
                        End Select
                    ' Month 12, orientation -45, tilt 60 looks up 90 and returns 0.90, the largest
                    ' cell of this month outside the orientation-0 row.
                    Case -45
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 59
                            Case 30
                                Function_Solar_Tabelle_16 = 79
                            Case 45
                                Function_Solar_Tabelle_16 = 86
                            Case 60
                                Function_Solar_Tabelle_16 = 90
                            Case 90
                                Function_Solar_Tabelle_16 = 79
                        End Select
                    ' Tilts 0 and 30 both hold 59 here, so both return 0.59. Tilt 90 falls to 41.
                    Case -90
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 59
                            Case 30
                                Function_Solar_Tabelle_16 = 59
                            Case 45
                                Function_Solar_Tabelle_16 = 55
                            Case 60
                                Function_Solar_Tabelle_16 = 52
                            Case 90
                                Function_Solar_Tabelle_16 = 41
                        End Select
                    Case -135
                        Select Case Neigung
                            Case 0
                                Function_Solar_Tabelle_16 = 59
                            Case 30
                                Function_Solar_Tabelle_16 = 41
                            Case 45
                                Function_Solar_Tabelle_16 = 38
                            Case 60
                                Function_Solar_Tabelle_16 = 31
                            Case 90
                                Function_Solar_Tabelle_16 = 24
                        End Select
                End Select
        End Select
        ' Converts the stored percentage to a fraction, for example 51 becomes 0.51. The
        ' result is the nearest Single to that fraction, not exactly 0.51. An equality test
        ' against a Double literal such as 0.51 can therefore fail. Unmatched keys pass
        ' through as 0.
        Function_Solar_Tabelle_16 = Function_Solar_Tabelle_16 / 100
    End Function

End Class
