Option Explicit On
Imports System.Math

Partial Public Class Class_18599_8_2025

    ''' <summary>
    ''' Tabelle für verschattungsfaktor Jannuar bis dezember
    ''' </summary>
    ''' <param name="Monat">Jannuar = 1 bis dezember = 12</param>
    ''' <param name="Orientierung">0, -45, -90, -135, 45, 90, 135, 180 grad</param>
    ''' <param name="Neigung">0, 30, 45, 60 ,90 grad</param>
    Function Function_Solar_Tabelle_16(ByVal Monat As Integer, ByVal Orientierung As Integer, ByVal Neigung As Integer) As Single
        ' value starts at 0 and changes only when month, orientation and tilt all match a Case.
        ' Any combination not listed returns 0. The smallest table entry is 18, so a result of 0
        ' always means "no entry", never a real factor.
        Dim value As Single = 0
        ' Monat must be exactly 1 to 12. A value of 0, 13 or a negative month matches no Case and
        ' gives 0.
        Select Case Monat
            ' January. The horizontal entry is 51. At orientation 0 the steep tilts gain most: 60°
            ' gives 107 and 90° gives 104, both above the 45° reference of 100.
            Case 1
                ' Orientierung is matched exactly against the eight listed values. A value such as
                ' 10, 225, 270, 360 or -180 returns 0, so angles have to be rounded to 45° steps
                ' and brought into the range -135 to 180 before the call.
                Select Case Orientierung
                    ' Orientation 0 at tilt 45 is 100 in every month. All other entries therefore
                    ' read as percentages of that surface's value in the same month.
                    Case 0
                        ' Neigung is matched exactly as well. There is no interpolation, so 20° or
                        ' 75° returns 0 rather than a value between the neighbouring rows.
                        Select Case Neigung
                            ' Within one month the tilt 0 entry is the same for all eight
                            ' orientations (51 in January). A change to one of them has to go to
                            ' all eight, or a horizontal surface would give a different result
                            ' depending on the orientation passed.
                            Case 0
                                ' A call with (1, 0, 0) matches Monat 1, then Orientierung 0, then
                                ' Neigung 0. It sets value to 51, skips every other Case, reaches
                                ' the division at the end and returns 0.51.
                                value = 51
                            ' The function reads and writes no field of the class and keeps
                            ' nothing between calls. Calls can therefore come in any order, and
                            ' the same three arguments always give the same result.
                            Case 30
                                value = 88
                            ' A Single holds 1 exactly, so 100 / 100 returns exactly 1 for this
                            ' cell. Entries such as 107 give rounded results.
                            Case 45
                                value = 100
                            Case 60
                                ' Entries can exceed 100, so the result can be above 1: January,
                                ' orientation 0, tilt 60 gives 107, which returns 1.07.
                                value = 107
                            ' January is the only month where the orientation 0 entry at tilt 90
                            ' is above 100. December ties at 100, and in the other ten months this
                            ' entry runs from 55 in June to 89 in October and November.
                            Case 90
                                value = 104
                        End Select
                    ' The negative orientations are not mirrors of the positive ones. In January
                    ' at tilt 30, -45 gives 81 while 45 gives 70, so the sign of Orientierung
                    ' changes the result.
                    Case -45
                        ' This row rises from 81 at tilt 30 to 95 at tilt 60 and falls back to 88
                        ' at tilt 90. The result is therefore not monotonic in Neigung, and an
                        ' unlisted tilt cannot be bounded by its neighbours.
                        Select Case Neigung
                            Case 0
                                value = 51

                            Case 30
                                ' At tilt 30 the -45 entry is never below the 45 entry in any
                                ' month. The January gap of 81 against 70 is the widest, and
                                ' December has both at 79.
                                value = 81
                            Case 45
                                value = 89
                            Case 60
                                value = 95
                            Case 90
                                ' For a vertical surface in January, (1, -45, 90) returns 0.88
                                ' against 0.70 for (1, 45, 90), so flipping the sign of
                                ' Orientierung moves the result by 18 points.
                                value = 88
                        End Select
                    ' The -90 row keeps 54 at both tilt 30 and tilt 45 and drops to 44 only when
                    ' vertical. The +90 row in the same month falls at each step: 44, 42, 39, 30.
                    Case -90
                        Select Case Neigung
                            Case 0
                                value = 51
                            Case 30
                                value = 54
                            Case 45
                                value = 54
                            Case 60
                                value = 53
                            Case 90
                                ' Example: (1, -90, 90) returns 0.44 while (1, 90, 90) returns
                                ' 0.30, so this mirrored pair differ by about a third of the
                                ' larger value.
                                value = 44
                        End Select
                    ' Every tilted entry in this row (30, 26, 25, 19) is below the horizontal 51.
                    ' In January a tilted surface at -135 therefore always returns less than a
                    ' flat one.
                    Case -135
                        Select Case Neigung
                            Case 0
                                value = 51
                            Case 30
                                value = 30
                            Case 45
                                value = 26
                            Case 60
                                value = 25
                            Case 90
                                value = 19
                        End Select
                    ' Only +180 is listed. A caller passing -180 for the same direction gets 0
                    ' from this table.
                    Case 180
                        ' In every month the 180 row falls strictly from tilt 0 to tilt 90; here
                        ' the entries are 51, 28, 26, 23, 18. A tilted surface at 180 therefore
                        ' always returns less than the horizontal entry of the same month.
                        Select Case Neigung
                            Case 0
                                value = 51
                            Case 30
                                value = 28
                            Case 45
                                value = 26
                            Case 60
                                value = 23
                            Case 90
                                ' This is the smallest entry in the whole table: 18, which returns
                                ' 0.18.
                                value = 18
                        End Select
                    ' The Case blocks do not overlap, so their order does not matter. If a Case
                    ' value were repeated, only its first block would ever be reached, because
                    ' Select Case takes the first match.
                    Case 45
                        ' The January 45 row peaks at tilt 60 with 77 and comes back to 70 at tilt
                        ' 90, the same as its tilt 30 entry. A call with (1, 45, 60) returns 0.77.
                        Select Case Neigung
                            Case 0
                                value = 51
                            Case 30
                                value = 70
                            Case 45
                                value = 75
                            Case 60
                                value = 77
                            Case 90
                                value = 70
                        End Select
                    ' Here every tilted entry is below the horizontal 51, and each steeper tilt
                    ' gives less, from 44 down to 30.
                    Case 90
                        Select Case Neigung
                            Case 0
                                value = 51
                            Case 30
                                value = 44
                            Case 45
                                value = 42
                            Case 60
                                value = 39
                            Case 90
                                value = 30
                        End Select
                    ' The 135 row matches the 180 row at tilts 0 to 60 (51, 28, 26, 23) and
                    ' differs only when vertical, 19 against 18. The two blocks are separate, so
                    ' changing one leaves the other as it is.
                    Case 135
                        Select Case Neigung
                            Case 0
                                value = 51
                            Case 30
                                value = 28
                            Case 45
                                value = 26
                            Case 60
                                value = 23
                            Case 90
                                ' Both (1, 135, 90) and (1, -135, 90) return 0.19, while (1, 180,
                                ' 90) returns 0.18.
                                value = 19
                        End Select
                End Select
            ' February. The horizontal entry is 79. Orientation 0 peaks at tilt 45 (100), with 30
            ' and 60 both at 98 and 90 down to 84.
            Case 2
                ' Every month block lists the same eight orientations in the same order, each with
                ' the same five tilts. Exactly 480 combinations therefore set value, and all other
                ' inputs fall through to 0. A new orientation or tilt has to be added to all
                ' twelve months before it works for every month.
                Select Case Orientierung
                    Case 0
                        Select Case Neigung
                            Case 0
                                ' February's horizontal entry of 79 equals September's, so (2, 0,
                                ' 0) and (9, 0, 0) both return 0.79.
                                value = 79
                            Case 30
                                value = 98
                            Case 45
                                value = 100
                            Case 60
                                value = 98
                            Case 90
                                ' The February vertical entry of 84 lies 16 points under the
                                ' reference, so (2, 0, 90) returns 0.84.
                                value = 84
                        End Select
                    ' February -45 peaks at tilt 45 with 95, then gives 91 at 60 and 75 at 90.
                    ' None of its entries reaches 100.
                    Case -45
                        Select Case Neigung
                            Case 0
                                value = 79

                            Case 30
                                value = 93
                            Case 45
                                value = 95
                            Case 60
                                value = 91
                            Case 90
                                value = 75
                        End Select
                    ' At -90 the February entries fall at each step (77, 73, 68, 52), all below
                    ' the horizontal 79. A call with (2, -90, 30) returns 0.77, a little less than
                    ' a flat surface's 0.79.
                    Case -90
                        Select Case Neigung
                            Case 0
                                value = 79
                            Case 30
                                value = 77
                            Case 45
                                value = 73
                            Case 60
                                value = 68
                            Case 90
                                value = 52
                        End Select
                    ' February -135 (61, 52, 46, 34) sits 1 to 4 points above the 135 row (57, 50,
                    ' 45, 32) at each tilt. This is another case where the sign of Orientierung
                    ' changes the result.
                    Case -135
                        Select Case Neigung
                            Case 0
                                value = 79
                            Case 30
                                value = 61
                            Case 45
                                value = 52
                            Case 60
                                value = 46
                            Case 90
                                value = 34
                        End Select
                    ' A call with (2, 180, 45) returns 0.46, less than half of the reference cell,
                    ' and the vertical entry 32 returns 0.32.
                    Case 180
                        Select Case Neigung
                            Case 0
                                value = 79
                            Case 30
                                value = 52
                            Case 45
                                value = 46
                            Case 60
                                value = 43
                            Case 90
                                value = 32
                        End Select
                    ' At +45 February peaks at tilt 30 with 88 and drops to 86 at tilt 45. The -45
                    ' row peaks at tilt 45 instead, so the best tilt differs between the two signs
                    ' in the same month.
                    Case 45
                        Select Case Neigung
                            Case 0
                                value = 79
                            Case 30
                                value = 88
                            Case 45
                                value = 86
                            Case 60
                                value = 82
                            Case 90
                                value = 64
                        End Select
                    ' February +90 falls from 71 at tilt 30 to 43 when vertical. Each entry is 6
                    ' to 9 points under the -90 entry at the same tilt.
                    Case 90
                        Select Case Neigung
                            Case 0
                                value = 79
                            Case 30
                                value = 71
                            Case 45
                                value = 64
                            Case 60
                                value = 59
                            Case 90
                                value = 43
                        End Select
                    ' February 135 (57, 50, 45, 32) equals the 180 row when vertical (32) and sits
                    ' 2 to 5 points above it at the other tilts.
                    Case 135
                        Select Case Neigung
                            Case 0
                                value = 79
                            Case 30
                                value = 57
                            Case 45
                                value = 50
                            Case 60
                                value = 45
                            Case 90
                                value = 32
                        End Select
                End Select
            ' March. The horizontal entry is 78. Orientation 0 is symmetric around 45: 98 at both
            ' 30 and 60, 100 at 45, and 79 at 90.
            Case 3
                ' March keeps the February layout with a horizontal entry of 78, one point lower,
                ' so (3, 0, 0) returns 0.78 and (2, 0, 0) returns 0.79.
                Select Case Orientierung
                    Case 0
                        Select Case Neigung
                            Case 0
                                value = 78
                            Case 30
                                value = 98
                            Case 45
                                value = 100
                            Case 60
                                value = 98
                            Case 90
                                ' Example: (3, 0, 90) returns 0.79 while (3, 0, 0) returns 0.78.
                                ' In March the vertical and horizontal surfaces at orientation 0
                                ' are within one point of each other.
                                value = 79
                        End Select
                    ' March -45 peaks at tilt 45 with 94, the same shape as February, and never
                    ' reaches the reference 100.
                    Case -45
                        Select Case Neigung
                            Case 0
                                value = 78
                            Case 30
                                value = 92
                            Case 45
                                value = 94
                            Case 60
                                value = 90
                            Case 90
                                value = 73
                        End Select
                    ' At -90, tilt 30 gives 77 against the horizontal 78. From there each steeper
                    ' tilt loses 4 to 14 points, down to 55 when vertical.
                    Case -90
                        Select Case Neigung
                            Case 0
                                value = 78
                            Case 30
                                value = 77
                            Case 45
                                value = 73
                            Case 60
                                value = 69
                            Case 90
                                value = 55
                        End Select
                    ' March -135 (57, 49, 44, 33) runs 2 points above 135 (55, 47, 40, 31) at
                    ' tilts 30, 45 and 90, and 4 points above at tilt 60.
                    Case -135
                        Select Case Neigung
                            Case 0
                                value = 78
                            Case 30
                                value = 57
                            Case 45
                                value = 49
                            Case 60
                                value = 44
                            Case 90
                                value = 33
                        End Select
                    ' In March the 180 entry at tilt 45 is 35, well under February's 46, so (3,
                    ' 180, 45) returns 0.35 while (2, 180, 45) returns 0.46.
                    Case 180
                        Select Case Neigung
                            Case 0
                                value = 78
                            Case 30
                                value = 45
                            Case 45
                                value = 35
                            Case 60
                                value = 31
                            Case 90
                                value = 25
                        End Select
                    ' March +45 has 89 at both tilt 30 and tilt 45, so a surface rounded to either
                    ' row before the call gets the same 0.89.
                    Case 45
                        Select Case Neigung
                            Case 0
                                value = 78
                            Case 30
                                value = 89
                            Case 45
                                value = 89
                            Case 60
                                value = 85
                            Case 90
                                value = 67
                        End Select
                    ' March +90 (73, 68, 63, 48) trails -90 (77, 73, 69, 55) by 4 to 7 points, and
                    ' the gap grows with each steeper tilt.
                    Case 90
                        Select Case Neigung
                            Case 0
                                value = 78
                            Case 30
                                value = 73
                            Case 45
                                value = 68
                            Case 60
                                value = 63
                            Case 90
                                value = 48
                        End Select
                    ' A call with (3, 135, 60) returns 0.40 and (3, -135, 60) returns 0.44, so
                    ' mirrored inputs still differ here.
                    Case 135
                        Select Case Neigung
                            Case 0
                                value = 78
                            Case 30
                                value = 55
                            Case 45
                                value = 47
                            Case 60
                                value = 40
                            Case 90
                                value = 31
                        End Select
                End Select
            ' April. The horizontal entry is 88. Tilt 30 at orientation 0 gives 101, slightly
            ' above the 45° reference, so the best tilt shifts flatter from here on.
            Case 4
                ' At orientation 0 the tilt 30 entry is above the tilt 45 reference in each month
                ' from April to August (101, 106, 108, 107, 103). It drops below the reference
                ' again in September with 98.
                Select Case Orientierung
                    Case 0
                        Select Case Neigung
                            Case 0
                                value = 88
                            Case 30
                                value = 101
                            Case 45
                                value = 100
                            Case 60
                                value = 94
                            Case 90
                                ' The April vertical entry at orientation 0 is 69, lower than the
                                ' -45 vertical entry of 73, so (4, 0, 90) returns 0.69 and (4,
                                ' -45, 90) returns 0.73.
                                value = 69
                        End Select
                    ' April -45 reaches 100 at tilt 30, the same number as the reference cell, and
                    ' 99 at tilt 45, so (4, -45, 30) returns exactly 1.
                    Case -45
                        Select Case Neigung
                            Case 0
                                value = 88
                            Case 30
                                value = 100
                            Case 45
                                value = 99
                            Case 60
                                value = 94
                            Case 90
                                value = 73
                        End Select
                    ' At -90 the tilt 30 entry equals the horizontal 88, so (4, -90, 30) and (4,
                    ' -90, 0) both return 0.88.
                    Case -90
                        Select Case Neigung
                            Case 0
                                value = 88
                            Case 30
                                value = 88
                            Case 45
                                value = 85
                            Case 60
                                value = 79
                            Case 90
                                value = 63
                        End Select
                    ' April -135 falls from 71 at tilt 30 to 41 when vertical. Each entry is 17 to
                    ' 26 points below the matching -90 entry.
                    Case -135
                        Select Case Neigung
                            Case 0
                                value = 88
                            Case 30
                                value = 71
                            Case 45
                                value = 61
                            Case 60
                                value = 53
                            Case 90
                                value = 41
                        End Select
                    ' The April 180 row drops most between tilt 30 and tilt 45, from 60 to 42. It
                    ' then loses only 9 and 6 more points, down to 27.
                    Case 180
                        Select Case Neigung
                            Case 0
                                value = 88
                            Case 30
                                value = 60
                            Case 45
                                value = 42
                            Case 60
                                value = 33
                            Case 90
                                value = 27
                        End Select
                    ' April +45 (94, 91, 85, 64) stays 6 to 9 points below -45 (100, 99, 94, 73)
                    ' at every tilt.
                    Case 45
                        Select Case Neigung
                            Case 0
                                value = 88
                            Case 30
                                value = 94
                            Case 45
                                value = 91
                            Case 60
                                value = 85
                            Case 90
                                value = 64
                        End Select
                    ' A call with (4, 90, 45) returns 0.74, while (4, -90, 45) returns 0.85.
                    Case 90
                        Select Case Neigung
                            Case 0
                                value = 88
                            Case 30
                                value = 80
                            Case 45
                                value = 74
                            Case 60
                                value = 68
                            Case 90
                                value = 53
                        End Select
                    ' At each tilt, April 135 (65, 54, 47, 36) lies between the 180 row (60, 42,
                    ' 33, 27) and the -135 row (71, 61, 53, 41).
                    Case 135
                        Select Case Neigung
                            Case 0
                                value = 88
                            Case 30
                                value = 65
                            Case 45
                                value = 54
                            Case 60
                                value = 47
                            Case 90
                                value = 36
                        End Select
                End Select
            ' May. The horizontal entry is 101, above the reference. Tilt 30 at orientation 0
            ' gives 106, while 90 drops to 61.
            Case 5
                ' In May the horizontal entry of 101 is above the tilt 45 entry of every
                ' orientation, the highest of which is 100 at orientations 0 and -45. A flat
                ' surface therefore returns more than any surface at 45°.
                Select Case Orientierung
                    Case 0
                        Select Case Neigung
                            Case 0
                                value = 101
                            Case 30
                                ' Example: (5, 0, 30) returns 1.06, (5, 0, 0) returns 1.01 and (5,
                                ' 0, 45) returns 1. In May the order at orientation 0 is therefore
                                ' tilt 30, then flat, then tilt 45.
                                value = 106
                            Case 45
                                value = 100
                            Case 60
                                value = 90
                            Case 90
                                value = 61
                        End Select
                    ' May -45 has 100 at tilt 45, like orientation 0, and 104 at tilt 30. Together
                    ' with the horizontal 101, three results in this block are at or above 1.
                    Case -45
                        Select Case Neigung
                            Case 0
                                value = 101
                            Case 30
                                value = 104
                            Case 45
                                value = 100
                            Case 60
                                value = 91
                            Case 90
                                value = 66
                        End Select
                    ' The May -90 row (97, 91, 83, 63) stays under the horizontal 101 at every
                    ' tilt. Its vertical 63 is above orientation 0's vertical 61.
                    Case -90
                        Select Case Neigung
                            Case 0
                                value = 101
                            Case 30
                                value = 97
                            Case 45
                                value = 91
                            Case 60
                                value = 83
                            Case 90
                                value = 63
                        End Select
                    ' May -135 drops 16 points from horizontal to tilt 30 (101 to 85) and ends at
                    ' 48 when vertical.
                    Case -135
                        Select Case Neigung
                            Case 0
                                value = 101
                            Case 30
                                value = 85
                            Case 45
                                value = 73
                            Case 60
                                value = 64
                            Case 90
                                value = 48
                        End Select
                    ' The May 180 row loses 16 to 22 points per step up to tilt 60 (101, 79, 62,
                    ' 46), then 12 more to 34 when vertical.
                    Case 180
                        Select Case Neigung
                            Case 0
                                value = 101
                            Case 30
                                value = 79
                            Case 45
                                value = 62
                            Case 60
                                value = 46
                            Case 90
                                value = 34
                        End Select
                    ' May +45 reaches 102 at tilt 30 and drops to 63 when vertical, so (5, 45, 30)
                    ' returns 1.02 and (5, 45, 90) returns 0.63.
                    Case 45
                        Select Case Neigung
                            Case 0
                                value = 101
                            Case 30
                                value = 102
                            Case 45
                                value = 96
                            Case 60
                                value = 87
                            Case 90
                                value = 63
                        End Select
                    ' A call with (5, 90, 90) returns 0.58, against 0.63 for (5, -90, 90).
                    Case 90
                        Select Case Neigung
                            Case 0
                                value = 101
                            Case 30
                                value = 93
                            Case 45
                                value = 86
                            Case 60
                                value = 78
                            Case 90
                                value = 58
                        End Select
                    ' May 135 (82, 69, 60, 44) runs 3 to 4 points under -135 (85, 73, 64, 48) at
                    ' every tilt.
                    Case 135
                        Select Case Neigung
                            Case 0
                                value = 101
                            Case 30
                                value = 82
                            Case 45
                                value = 69
                            Case 60
                                value = 60
                            Case 90
                                value = 44
                        End Select
                End Select
            ' June. The horizontal and the 30° entries at orientation 0 are both 108. The vertical
            ' entry is 55, about half of them, which returns 0.55.
            Case 6
                ' June sets 108 for all eight horizontal entries. This is the highest horizontal
                ' value in the table, and July shares it.
                Select Case Orientierung
                    Case 0
                        Select Case Neigung
                            Case 0
                                value = 108
                            Case 30
                                value = 108
                            Case 45
                                value = 100
                            Case 60
                                value = 88
                            Case 90
                                ' In June the vertical entry at orientation 0 (55) is below the
                                ' vertical entries at -45 (65), -90 (67), 45 (60) and 90 (61).
                                ' Orientation 0 is therefore not the highest vertical surface in
                                ' this month.
                                value = 55
                        End Select
                    ' June -45 keeps 108 at tilt 30 and has 102 at tilt 45, above the reference
                    ' cell, so (6, -45, 45) returns 1.02.
                    Case -45
                        Select Case Neigung
                            Case 0
                                value = 108
                            Case 30
                                value = 108
                            Case 45
                                value = 102
                            Case 60
                                value = 92
                            Case 90
                                value = 65
                        End Select
                    ' June -90 starts at 103 for tilt 30 and ends at 67 when vertical, the highest
                    ' vertical entry of June.
                    Case -90
                        Select Case Neigung
                            Case 0
                                value = 108
                            Case 30
                                value = 103
                            Case 45
                                value = 97
                            Case 60
                                value = 88
                            Case 90
                                value = 67
                        End Select
                    ' June -135 (93, 81, 70, 52) is 4 to 6 points over 135 (89, 75, 64, 48) at
                    ' each tilt.
                    Case -135
                        Select Case Neigung
                            Case 0
                                value = 108
                            Case 30
                                value = 93
                            Case 45
                                value = 81
                            Case 60
                                value = 70
                            Case 90
                                value = 52
                        End Select
                    ' A call with (6, 180, 90) returns 0.37, the lowest vertical result of June,
                    ' against 0.55 for (6, 0, 90).
                    Case 180
                        Select Case Neigung
                            Case 0
                                value = 108
                            Case 30
                                value = 88
                            Case 45
                                value = 72
                            Case 60
                                value = 53
                            Case 90
                                value = 37
                        End Select
                    ' June +45 reaches 104 at tilt 30, so (6, 45, 30) returns 1.04, while -45 at
                    ' the same tilt gives 1.08.
                    Case 45
                        Select Case Neigung
                            Case 0
                                value = 108
                            Case 30
                                value = 104
                            Case 45
                                value = 97
                            Case 60
                                value = 87
                            Case 90
                                value = 60
                        End Select
                    ' June +90 (98, 90, 81, 61) is 5 to 7 points under -90 (103, 97, 88, 67) at
                    ' each tilt.
                    Case 90
                        Select Case Neigung
                            Case 0
                                value = 108
                            Case 30
                                value = 98
                            Case 45
                                value = 90
                            Case 60
                                value = 81
                            Case 90
                                value = 61
                        End Select
                    ' At tilt 30, June 135 gives 89, one point above 180's 88. The gap grows to 11
                    ' at tilts 60 and 90 (64 against 53, 48 against 37).
                    Case 135
                        Select Case Neigung
                            Case 0
                                value = 108
                            Case 30
                                value = 89
                            Case 45
                                value = 75
                            Case 60
                                value = 64
                            Case 90
                                value = 48
                        End Select
                End Select
            ' July. At -45 with tilt 30 the entry is 109, the largest in the table, which returns
            ' 1.09. It is higher than orientation 0 at the same tilt (107).
            Case 7
                ' July keeps June's horizontal 108 and differs from June at each tilt of
                ' orientation 0 by at most 3 points. The largest difference is the vertical entry,
                ' 58 against 55.
                Select Case Orientierung
                    Case 0
                        Select Case Neigung
                            Case 0
                                value = 108
                            Case 30
                                value = 107
                            Case 45
                                value = 100
                            Case 60
                                value = 89
                            Case 90
                                value = 58
                        End Select
                    ' July -45 also has 104 at tilt 45, above the reference, so (7, -45, 45)
                    ' returns 1.04.
                    Case -45
                        Select Case Neigung
                            Case 0
                                value = 108
                            Case 30
                                value = 109
                            Case 45
                                value = 104
                            Case 60
                                value = 94
                            Case 90
                                value = 68
                        End Select
                    ' July -90 has exactly 100 at tilt 45, so (7, -90, 45) returns 1, just like
                    ' the reference cell (7, 0, 45).
                    Case -90
                        Select Case Neigung
                            Case 0
                                value = 108
                            Case 30
                                value = 106
                            Case 45
                                value = 100
                            Case 60
                                value = 92
                            Case 90
                                ' A call with (7, -90, 90) returns 0.71, 13 points above (7, 0,
                                ' 90) at 0.58.
                                value = 71
                        End Select
                    ' July -135 (96, 86, 76, 58) has a vertical entry equal to orientation 0's 58.
                    Case -135
                        Select Case Neigung
                            Case 0
                                value = 108
                            Case 30
                                value = 96
                            Case 45
                                value = 86
                            Case 60
                                value = 76
                            Case 90
                                value = 58
                        End Select
                    ' The July 180 row (90, 75, 58, 42) is the highest 180 row of the year at
                    ' every tilt.
                    Case 180
                        Select Case Neigung
                            Case 0
                                value = 108
                            Case 30
                                value = 90
                            Case 45
                                value = 75
                            Case 60
                                value = 58
                            Case 90
                                value = 42
                        End Select
                    ' July +45 matches June +45 at tilts 30, 45 and 60 (104, 97, 87) and is 2
                    ' points higher when vertical, 62 against 60.
                    Case 45
                        Select Case Neigung
                            Case 0
                                value = 108
                            Case 30
                                value = 104
                            Case 45
                                value = 97
                            Case 60
                                value = 87
                            Case 90
                                value = 62
                        End Select
                    ' July +90 (97, 90, 81, 60) is within one point of June +90 (98, 90, 81, 61)
                    ' at each tilt.
                    Case 90
                        Select Case Neigung
                            Case 0
                                value = 108
                            Case 30
                                value = 97
                            Case 45
                                value = 90
                            Case 60
                                value = 81
                            Case 90
                                value = 60
                        End Select
                    ' A call with (7, 135, 90) returns 0.49, while (7, -135, 90) returns 0.58.
                    Case 135
                        Select Case Neigung
                            Case 0
                                value = 108
                            Case 30
                                value = 89
                            Case 45
                                value = 77
                            Case 60
                                value = 66
                            Case 90
                                value = 49
                        End Select
                End Select
            ' August. The horizontal entry is 93. Orientation 0 peaks at tilt 30 with 103, and the
            ' vertical entry is 66.
            Case 8
                ' August steps down to a horizontal 93. Example: (8, 0, 0) returns 0.93 and (8, 0,
                ' 30) returns 1.03.
                Select Case Orientierung
                    Case 0
                        Select Case Neigung
                            Case 0
                                value = 93
                            Case 30
                                value = 103
                            Case 45
                                value = 100
                            Case 60
                                value = 92
                            Case 90
                                value = 66
                        End Select
                    ' August -45 gives 101 at tilt 30. Apart from orientation 0 at tilt 30, it is
                    ' the only entry above 100 in this month.
                    Case -45
                        Select Case Neigung
                            Case 0
                                value = 93
                            Case 30
                                value = 101
                            Case 45
                                value = 97
                            Case 60
                                value = 91
                            Case 90
                                value = 67
                        End Select
                    ' August -90 falls 90, 84, 78, losing 6 points per step, then drops 18 to 60
                    ' when vertical.
                    Case -90
                        Select Case Neigung
                            Case 0
                                value = 93
                            Case 30
                                value = 90
                            Case 45
                                value = 84
                            Case 60
                                value = 78
                            Case 90
                                value = 60
                        End Select
                    ' August -135 (75, 64, 55, 42) is 3 to 4 points above 135 (72, 60, 51, 38) at
                    ' each tilt.
                    Case -135
                        Select Case Neigung
                            Case 0
                                value = 93
                            Case 30
                                value = 75
                            Case 45
                                value = 64
                            Case 60
                                value = 55
                            Case 90
                                value = 42
                        End Select
                    ' A call with (8, 180, 60) returns 0.37, less than half of the horizontal
                    ' 0.93.
                    Case 180
                        Select Case Neigung
                            Case 0
                                value = 93
                            Case 30
                                value = 67
                            Case 45
                                value = 49
                            Case 60
                                value = 37
                            Case 90
                                value = 30
                        End Select
                    ' August +45 (97, 94, 87, 64) is 3 to 4 points under -45 (101, 97, 91, 67) at
                    ' each tilt.
                    Case 45
                        Select Case Neigung
                            Case 0
                                value = 93
                            Case 30
                                value = 97
                            Case 45
                                value = 94
                            Case 60
                                value = 87
                            Case 90
                                value = 64
                        End Select
                    ' August +90 runs 85, 79, 72, 54, which is 5 to 6 points under -90 (90, 84,
                    ' 78, 60) at each tilt.
                    Case 90
                        Select Case Neigung
                            Case 0
                                value = 93
                            Case 30
                                value = 85
                            Case 45
                                value = 79
                            Case 60
                                value = 72
                            Case 90
                                value = 54
                        End Select
                    ' August 135 at tilt 90 is 38, 8 points above 180's 30.
                    Case 135
                        Select Case Neigung
                            Case 0
                                value = 93
                            Case 30
                                value = 72
                            Case 45
                                value = 60
                            Case 60
                                value = 51
                            Case 90
                                value = 38
                        End Select
                End Select
            ' September. The horizontal entry is 79. Orientation 0 gives 98 at 30 and 97 at 60,
            ' nearly symmetric around the 45° reference.
            Case 9
                ' The September orientation 0 row (79, 98, 100, 97, 77) matches February's at
                ' tilts 0 to 45. It differs only at tilt 60 (97 against 98) and when vertical (77
                ' against 84).
                Select Case Orientierung
                    Case 0
                        Select Case Neigung
                            Case 0
                                value = 79
                            Case 30
                                value = 98
                            Case 45
                                value = 100
                            Case 60
                                value = 97
                            Case 90
                                value = 77
                        End Select
                    ' September -45 peaks at tilt 45 with 93, with the tilt 30 and tilt 60 entries
                    ' (92, 88) on either side.
                    Case -45
                        Select Case Neigung
                            Case 0
                                value = 79
                            Case 30
                                value = 92
                            Case 45
                                value = 93
                            Case 60
                                value = 88
                            Case 90
                                value = 69
                        End Select
                    ' A call with (9, -90, 30) returns 0.76 and (9, 90, 30) returns 0.75. In
                    ' September the two signs of 90 differ by 1 to 3 points.
                    Case -90
                        Select Case Neigung
                            Case 0
                                value = 79
                            Case 30
                                value = 76
                            Case 45
                                value = 72
                            Case 60
                                value = 66
                            Case 90
                                value = 52
                        End Select
                    ' September -135 (58, 49, 43, 33) and 135 (57, 48, 41, 32) differ by at most 2
                    ' points at each tilt.
                    Case -135
                        Select Case Neigung
                            Case 0
                                value = 79
                            Case 30
                                value = 58
                            Case 45
                                value = 49
                            Case 60
                                value = 43
                            Case 90
                                value = 33
                        End Select
                    ' The September 180 row (48, 35, 31, 26) is close to March's (45, 35, 31, 25)
                    ' and equal to it at tilts 45 and 60.
                    Case 180
                        Select Case Neigung
                            Case 0
                                value = 79
                            Case 30
                                value = 48
                            Case 45
                                value = 35
                            Case 60
                                value = 31
                            Case 90
                                value = 26
                        End Select
                    ' September +45 has 91 at both tilt 30 and tilt 45, just as March +45 has 89
                    ' at both.
                    Case 45
                        Select Case Neigung
                            Case 0
                                value = 79
                            Case 30
                                value = 91
                            Case 45
                                value = 91
                            Case 60
                                value = 86
                            Case 90
                                value = 68
                        End Select
                    ' September +90 ends at 49 when vertical, so (9, 90, 90) returns 0.49.
                    Case 90
                        Select Case Neigung
                            Case 0
                                value = 79
                            Case 30
                                value = 75
                            Case 45
                                value = 70
                            Case 60
                                value = 64
                            Case 90
                                value = 49
                        End Select
                    ' A call with (9, 135, 45) returns 0.48, 13 points above (9, 180, 45) at 0.35.
                    Case 135
                        Select Case Neigung
                            Case 0
                                value = 79
                            Case 30
                                value = 57
                            Case 45
                                value = 48
                            Case 60
                                value = 41
                            Case 90
                                value = 32
                        End Select
                End Select
            ' October. The horizontal entry is 65. Orientation 0 peaks above the reference at tilt
            ' 60 with 102, and the vertical entry is 89.
            Case 10
                ' A call with (10, 0, 0) returns 0.65 and (10, 0, 90) returns 0.89. In October the
                ' vertical surface at orientation 0 therefore returns 24 points more than a flat
                ' one.
                Select Case Orientierung
                    Case 0
                        Select Case Neigung
                            Case 0
                                value = 65
                            Case 30
                                value = 92
                            Case 45
                                value = 100
                            Case 60
                                value = 102
                            Case 90
                                value = 89
                        End Select
                    ' October -45 has 90 at both tilt 45 and tilt 60, so both return 0.90.
                    Case -45
                        Select Case Neigung
                            Case 0
                                value = 65
                            Case 30
                                value = 86
                            Case 45
                                value = 90
                            Case 60
                                value = 90
                            Case 90
                                value = 76
                        End Select
                    ' At -90 the tilt 30 entry equals the horizontal 65, as it does in April and
                    ' December.
                    Case -90
                        Select Case Neigung
                            Case 0
                                value = 65
                            Case 30
                                value = 65
                            Case 45
                                value = 62
                            Case 60
                                value = 59
                            Case 90
                                value = 46
                        End Select
                    ' October -135 (42, 35, 30, 24) is close to 135 (39, 34, 29, 24): equal when
                    ' vertical and 1 to 3 points apart at the other tilts.
                    Case -135
                        Select Case Neigung
                            Case 0
                                value = 65
                            Case 30
                                value = 42
                            Case 45
                                value = 35
                            Case 60
                                value = 30
                            Case 90
                                value = 24
                        End Select
                    ' The October 180 row falls from 65 flat to 30 at tilt 30, losing more than
                    ' half, then only to 21 when vertical.
                    Case 180
                        Select Case Neigung
                            Case 0
                                value = 65
                            Case 30
                                value = 30
                            Case 45
                                value = 28
                            Case 60
                                value = 25
                            Case 90
                                value = 21
                        End Select
                    ' October +45 peaks at tilt 45 with 83 and keeps 82 at tilt 60.
                    Case 45
                        Select Case Neigung
                            Case 0
                                value = 65
                            Case 30
                                value = 81
                            Case 45
                                value = 83
                            Case 60
                                value = 82
                            Case 90
                                value = 67
                        End Select
                    ' A call with (10, 90, 90) returns 0.39, against 0.46 for (10, -90, 90).
                    Case 90
                        Select Case Neigung
                            Case 0
                                value = 65
                            Case 30
                                value = 59
                            Case 45
                                value = 55
                            Case 60
                                value = 50
                            Case 90
                                value = 39
                        End Select
                    ' October 135 (39, 34, 29, 24) is 3 to 9 points above 180 (30, 28, 25, 21),
                    ' and the gap shrinks as tilt grows.
                    Case 135
                        Select Case Neigung
                            Case 0
                                value = 65
                            Case 30
                                value = 39
                            Case 45
                                value = 34
                            Case 60
                                value = 29
                            Case 90
                                value = 24
                        End Select
                End Select
            ' November. The horizontal entry is 70. Orientation 0 gives 100 at both 45 and 60.
            Case 11
                ' The November vertical entry at orientation 0 is 89, the same as October's, so
                ' (11, 0, 90) and (10, 0, 90) both return 0.89.
                Select Case Orientierung
                    Case 0
                        Select Case Neigung
                            Case 0
                                value = 70
                            Case 30
                                value = 93
                            Case 45
                                value = 100
                            Case 60
                                value = 100
                            Case 90
                                value = 89
                        End Select
                    ' November -45 is symmetric around tilt 45: 86 at tilt 30 and at tilt 60, 89
                    ' at tilt 45.
                    Case -45
                        Select Case Neigung
                            Case 0
                                value = 70
                            Case 30
                                value = 86
                            Case 45
                                value = 89
                            Case 60
                                value = 86
                            Case 90
                                value = 73
                        End Select
                    ' November -90 (68, 64, 59, 45) stays 2 to 3 points over +90 (66, 61, 57, 43)
                    ' at each tilt.
                    Case -90
                        Select Case Neigung
                            Case 0
                                value = 70
                            Case 30
                                value = 68
                            Case 45
                                value = 64
                            Case 60
                                value = 59
                            Case 90
                                value = 45
                        End Select
                    ' The November -135 row (50, 45, 41, 30) is identical to the 135 row further
                    ' down, so both signs return the same value at each listed tilt. The blocks
                    ' are separate, so an edit to one must be repeated in the other to keep them
                    ' equal.
                    Case -135
                        Select Case Neigung
                            Case 0
                                value = 70
                            Case 30
                                value = 50
                            Case 45
                                value = 45
                            Case 60
                                value = 41
                            Case 90
                                value = 30
                        End Select
                    ' November 180 (48, 43, 39, 30) is 2 points below -135 at tilts 30, 45 and 60
                    ' and equal to it when vertical.
                    Case 180
                        Select Case Neigung
                            Case 0
                                value = 70
                            Case 30
                                value = 48
                            Case 45
                                value = 43
                            Case 60
                                value = 39
                            Case 90
                                value = 30
                        End Select
                    ' November +45 is symmetric around tilt 45 (84, 86, 84), like -45. Its
                    ' vertical 70 equals the horizontal 70.
                    Case 45
                        Select Case Neigung
                            Case 0
                                value = 70
                            Case 30
                                value = 84
                            Case 45
                                value = 86
                            Case 60
                                value = 84
                            Case 90
                                value = 70
                        End Select
                    ' A call with (11, 90, 60) returns 0.57.
                    Case 90
                        Select Case Neigung
                            Case 0
                                value = 70
                            Case 30
                                value = 66
                            Case 45
                                value = 61
                            Case 60
                                value = 57
                            Case 90
                                value = 43
                        End Select
                    ' Example: (11, 135, 90) and (11, -135, 90) both return 0.30.
                    Case 135
                        Select Case Neigung
                            Case 0
                                value = 70
                            Case 30
                                value = 50
                            Case 45
                                value = 45
                            Case 60
                                value = 41
                            Case 90
                                value = 30
                        End Select
                End Select
            ' December. The horizontal entry is 59. At orientation 0 the vertical entry reaches
            ' 100 and tilt 60 reaches 107.
            Case 12
                ' A call with (12, 0, 90) returns exactly 1, the same as the reference cell, and
                ' (12, 0, 0) returns 0.59.
                Select Case Orientierung
                    Case 0
                        Select Case Neigung
                            Case 0
                                value = 59
                            Case 30
                                value = 90
                            Case 45
                                value = 100
                            Case 60
                                value = 107
                            Case 90
                                value = 100
                        End Select
                    ' December -45 rises to 90 at tilt 60 and returns to 79 when vertical, equal
                    ' to its tilt 30 entry.
                    Case -45
                        Select Case Neigung
                            Case 0
                                value = 59
                            Case 30
                                value = 79
                            Case 45
                                value = 86
                            Case 60
                                value = 90
                            Case 90
                                value = 79
                        End Select
                    ' At -90 the tilt 30 entry equals the horizontal 59, so (12, -90, 30) returns
                    ' 0.59, as (12, -90, 0) does.
                    Case -90
                        Select Case Neigung
                            Case 0
                                value = 59
                            Case 30
                                value = 59
                            Case 45
                                value = 55
                            Case 60
                                value = 52
                            Case 90
                                value = 41
                        End Select
                    ' The December -135 row (41, 38, 31, 24) is identical to the 135 row at the
                    ' end of this block. A change to one has to be copied to the other to keep the
                    ' pair equal.
                    Case -135
                        Select Case Neigung
                            Case 0
                                value = 59
                            Case 30
                                value = 41
                            Case 45
                                value = 38
                            Case 60
                                value = 31
                            Case 90
                                value = 24
                        End Select
                    ' December 180 (38, 34, 31, 24) matches -135 and 135 at tilts 60 and 90, and
                    ' is 3 and 4 points lower at tilts 30 and 45.
                    Case 180
                        Select Case Neigung
                            Case 0
                                value = 59
                            Case 30
                                value = 38
                            Case 45
                                value = 34
                            Case 60
                                value = 31
                            Case 90
                                value = 24
                        End Select
                    ' December +45 peaks at tilt 60 with 86, 4 points under -45 at the same tilt
                    ' (90).
                    Case 45
                        Select Case Neigung
                            Case 0
                                value = 59
                            Case 30
                                value = 79
                            Case 45
                                value = 83
                            Case 60
                                value = 86
                            Case 90
                                value = 76
                        End Select
                    ' December +90 has 55 at both tilt 30 and tilt 45, then 48 and 38. A call with
                    ' (12, 90, 45) returns 0.55, as (12, -90, 45) does.
                    Case 90
                        Select Case Neigung
                            Case 0
                                value = 59
                            Case 30
                                value = 55
                            Case 45
                                value = 55
                            Case 60
                                value = 48
                            Case 90
                                value = 38
                        End Select
                    ' After this last block every path reaches the single division at the end. A
                    ' call with (12, 135, 90) returns 0.24, the same as (12, -135, 90) and (12,
                    ' 180, 90).
                    Case 135
                        Select Case Neigung
                            Case 0
                                value = 59
                            Case 30
                                value = 41
                            Case 45
                                value = 38
                            Case 60
                                value = 31
                            Case 90
                                value = 24
                        End Select
                End Select
        End Select
        ' Table entries are whole percent, and dividing by 100 gives the fraction. Because value
        ' is a Single, / divides in floating point: 107 gives 1.07, 18 gives 0.18, and an
        ' unmatched 0 stays 0. Listed combinations return 0.18 to 1.09. A Single cannot hold
        ' values like 1.07 exactly, so comparing the result with a decimal literal needs a
        ' tolerance.
        Return value / 100

    End Function

End Class
