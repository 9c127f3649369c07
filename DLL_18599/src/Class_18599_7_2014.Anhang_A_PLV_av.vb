Partial Public Class Class_18599_7_2014

    ''' <summary>
    ''' Returns PLV_av for four keys that must be whole numbers. Klimakennwerttabelle runs 2 to 15,
    ''' Teillastregelung 1 to 7, and Kuehlwassereintritt is 0 or 1. Kaeltemaschine_Art must be in
    ''' {1, 7, 10} or {2, 8, 11}. Every other combination returns 0, as do the combinations whose
    ''' tabulated entry is itself 0, so the result alone never shows whether a key was recognised.
    ''' Example: Klimakennwerttabelle 5, Teillastregelung 3, Kuehlwassereintritt 1,
    ''' Kaeltemaschine_Art 8 returns 1.06.
    ''' </summary>
    Public Function Anhang_A_Tabelle_1_bis_7_PLV_av(Klimakennwerttabelle As Single, Teillastregelung As Single, Kuehlwassereintritt As Single, Kaeltemaschine_Art As Single) As Single
        ' retVal starts at 0 and is assigned at most once. None of the inner Select Case blocks
        ' has a Case Else. An unmatched Teillastregelung, Kuehlwassereintritt or
        ' Kaeltemaschine_Art therefore leaves this 0 in place and never reaches the outer Case
        ' Else.
        Dim retVal As Single
        ' The keys are Single, and each Case tests for exact equality. 3.0 matches Case 3, but
        ' 2.9999 or 3.0001 match nothing and give 0. A key computed by arithmetic, rather than set
        ' from a whole number, can miss its row this way. NaN also matches no Case and gives 0.
        ' Whole numbers of this size are held exactly in Single, so passing an Integer always
        ' reaches the intended row.
        Select Case Klimakennwerttabelle
            ' Climate tables 2 to 15 all have the same shape: seven Teillastregelung rows, two
            ' Kuehlwassereintritt states and two Kaeltemaschine_Art groups. That makes 28 values
            ' per table and 392 in all. Klimakennwerttabelle 1, 0, negative values and 16 or more
            ' have no branch and go to Case Else.
            Case 2
                ' A Teillastregelung outside 1 to 7 leaves this block with no assignment. The
                ' result is then 0 for every climate table.
                Select Case Teillastregelung
                    ' For Teillastregelung 1, both groups share one value at Kuehlwassereintritt 0
                    ' in every climate table, ranging from 0.92 to 0.95. Kuehlwassereintritt 1
                    ' always gives 0.
                    Case 1
                        ' Only 0 and 1 are tabulated for Kuehlwassereintritt, here and in every
                        ' other row. Any other value, 2 included, leaves retVal at 0.
                        Select Case Kuehlwassereintritt
                            Case 0
                                ' A Kaeltemaschine_Art outside the two groups, such as 3, 4, 5, 6,
                                ' 9 or 12, gives 0 even when the other three keys match.
                                Select Case Kaeltemaschine_Art
                                    ' Types 1, 7 and 10 always read the first column, and types 2,
                                    ' 8 and 11 the second. The same two Case lists repeat in all
                                    ' 196 innermost blocks (14 tables, 7 rows, 2 inlet states).
                                    ' Moving a type to the other group, or adding a type, means
                                    ' editing every one of them the same way. Any block left
                                    ' unchanged sends that type to 0 for that one combination
                                    ' only, which is hard to notice.
                                    Case 1, 7, 10
                                        ' Both groups carry 0.92 here. For this combination the
                                        ' result does not depend on Kaeltemaschine_Art, as long as
                                        ' the type belongs to one of the two groups.
                                        retVal = 0.92
                                    ' Trace, with keys given in parameter order: 2, 1, 0, 11 pass
                                    ' Case 2, Case 1 and Case 0, and 11 matches this second list,
                                    ' returning 0.92. Keys 2, 1, 0, 7 take the first list instead
                                    ' and return the same 0.92, so swapping groups changes nothing
                                    ' for this cell.
                                    Case 2, 8, 11
                                        retVal = 0.92
                                End Select
                            ' Entering this branch ends in 0 whatever Kaeltemaschine_Art is. Both
                            ' lists assign 0, and an unlisted type keeps the 0 from the
                            ' declaration, so no type can produce a different result here.
                            Case 1
                                ' Kaeltemaschine_Art is tested only after the other three keys
                                ' have matched. So when the climate table, the row or the inlet
                                ' state is unknown, the type is never examined, and the 0 that
                                ' results says nothing about whether the type itself was valid.
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' This 0 is the tabulated entry, not a failed lookup.
                                        ' Teillastregelung 1 with Kuehlwassereintritt 1 gives 0 in
                                        ' every climate table and for both groups. The result
                                        ' equals the 0 that unknown keys produce, so a caller that
                                        ' treats 0 as "no value" also discards this combination.
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    ' For Teillastregelung 2, 3, 5 and 7, both inlet states are tabulated. In
                    ' every climate table the Kuehlwassereintritt 1 value is larger than the
                    ' Kuehlwassereintritt 0 value for the same group. Here the first group rises
                    ' from 1.31 to 1.54 and the second from 1.26 to 1.74.
                    Case 2
                        Select Case Kuehlwassereintritt
                            ' In row 2 both inlet states lead to nonzero values.
                            ' Kuehlwassereintritt therefore chooses between two real factors, 1.31
                            ' or 1.26 against 1.54 or 1.74, rather than between a value and 0 as
                            ' in rows 1, 4 and 6.
                            Case 0
                                ' For Teillastregelung 2, 3 and 5 at Kuehlwassereintritt 0, every
                                ' climate table gives the first group a higher value than the
                                ' second, e.g. 1.31 against 1.26 here. At Kuehlwassereintritt 1
                                ' the second group is higher throughout, e.g. 1.74 against 1.54.
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Moving from Kuehlwassereintritt 0 to 1 raises this
                                        ' first-group value from 1.31 to 1.54, a step of 0.23. The
                                        ' second group rises by 0.48, from 1.26 to 1.74, so the
                                        ' inlet key moves the second group about twice as far in
                                        ' this row.
                                        retVal = 1.31
                                    Case 2, 8, 11
                                        retVal = 1.26
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.54
                                    Case 2, 8, 11
                                        ' Trace: keys 2, 2, 1, 2 go through Case 2, Case 2 and
                                        ' Case 1, then the second list, and return 1.74. Changing
                                        ' only Kaeltemaschine_Art to 1 returns 1.54, a difference
                                        ' of 0.20 from the type group alone.
                                        retVal = 1.74
                                End Select
                        End Select
                    ' At Kuehlwassereintritt 0, Teillastregelung 3 stays below 1 in every table
                    ' (0.72 to 0.92). At Kuehlwassereintritt 1 the second group reaches 1 or more
                    ' in every table except 6 and 7 (0.99 and 0.98). The first group exceeds 1
                    ' only in table 10 (1.09).
                    Case 3
                        ' Trace: keys 2, 3, 0, 10 return 0.82 and keys 2, 3, 0, 11 return 0.79, a
                        ' group difference of 0.03. At Kuehlwassereintritt 1 the order flips and
                        ' the gap widens to 0.13, 0.96 against 1.09.
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.82
                                    Case 2, 8, 11
                                        retVal = 0.79
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.96
                                    Case 2, 8, 11
                                        ' 1.09 is the only value of 1 or more in row 3 of this
                                        ' table. Here Teillastregelung 3 gives a result above 1
                                        ' only for the second group with Kuehlwassereintritt 1,
                                        ' and every other cell of the row stays under 1.
                                        retVal = 1.09
                                End Select
                        End Select
                    ' Teillastregelung 4 follows the pattern of row 1. Both groups share one value
                    ' at Kuehlwassereintritt 0 (0.48 to 0.76 across tables), and
                    ' Kuehlwassereintritt 1 gives 0.
                    Case 4
                        ' Trace: keys 2, 4, 0 with any type from either list return 0.56. That is
                        ' the only nonzero cell of row 4 in this table, and it is the same for
                        ' both groups.
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.56
                                    Case 2, 8, 11
                                        retVal = 0.56
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Teillastregelung 4 with Kuehlwassereintritt 1 is 0 in
                                        ' every climate table and for both groups. It cannot be
                                        ' told apart from an unmatched key by the return value
                                        ' alone.
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    ' Teillastregelung 5 has the widest gap between the groups at
                    ' Kuehlwassereintritt 1. Here it is 1.19 against 1.79, a ratio of about 1.5.
                    ' It peaks at 1.30 against 2.04 in table 10, a ratio of about 1.57.
                    Case 5
                        ' Trace: keys 2, 5, 0, 1 return 1.01 and keys 2, 5, 1, 1 return 1.19. For
                        ' the second group the same change of inlet takes 0.97 to 1.79. In this
                        ' row the inlet key therefore matters far more for the second group than
                        ' for the first.
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.01 sits just above 1, while the second group's 0.97
                                        ' just below sits under it. Code that compares the result
                                        ' with 1 gets different answers for the two groups in this
                                        ' cell.
                                        retVal = 1.01
                                    Case 2, 8, 11
                                        retVal = 0.97
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.19
                                    Case 2, 8, 11
                                        retVal = 1.79
                                End Select
                        End Select
                    ' Teillastregelung 6 has values only at Kuehlwassereintritt 1. The second
                    ' group is always the larger, 1.37 against 1.21 here.
                    Case 6
                        ' Trace: keys 2, 6, 0, 8 pass every test and still return 0, the tabulated
                        ' entry. Keys 2, 6, 1, 8 return 1.37.
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Teillastregelung 6 with Kuehlwassereintritt 0 is 0 in
                                        ' every climate table, the reverse of rows 1 and 4. Only
                                        ' Kuehlwassereintritt 1 gives a nonzero factor for this
                                        ' row.
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' The gap between the groups here is 0.16, 1.21 against
                                        ' 1.37. That is much smaller than the 0.60 gap of row 5 at
                                        ' the same inlet state in this table.
                                        retVal = 1.21
                                    Case 2, 8, 11
                                        retVal = 1.37
                                End Select
                        End Select
                    ' Teillastregelung 7 is the one row where, at Kuehlwassereintritt 0, the
                    ' second group is equal to or above the first in every table (1.09 against
                    ' 1.07 here). The group ordering seen for rows 2, 3 and 5 therefore does not
                    ' hold for every row. At Kuehlwassereintritt 1 the second group is again
                    ' higher (1.46 against 1.35).
                    Case 7
                        ' Trace: keys 2, 7, 0, 1 return 1.07 and keys 2, 7, 0, 2 return 1.09. At
                        ' Kuehlwassereintritt 1 they return 1.35 and 1.46, so the inlet step is
                        ' 0.28 for the first group and 0.37 for the second.
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.07
                                    Case 2, 8, 11
                                        retVal = 1.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.35
                                    Case 2, 8, 11
                                        retVal = 1.46
                                End Select
                        End Select
                End Select
            ' Climate table 3 differs from table 2 by at most 0.06 in any entry. The largest
            ' difference is 1.73 against 1.79, for Teillastregelung 5, Kuehlwassereintritt 1,
            ' second group. The shape is identical, so only the numbers tell the blocks apart.
            Case 3
                ' Rows 3, 5 and 6 of this table hold exactly the same values as rows 3, 5 and 6 of
                ' table 8: 0.80, 0.77, 0.94 and 1.05; then 0.99, 0.95, 1.16 and 1.73; then 0, 0,
                ' 1.19 and 1.33. Rows 1, 2, 4 and 7 differ between the two tables. Each block has
                ' its own literals, so editing a shared value in one table leaves the other
                ' unchanged.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Row 1 of this table is identical to row 1 of table 2. It
                                        ' gives 0.92 at Kuehlwassereintritt 0 and 0 at
                                        ' Kuehlwassereintritt 1 for both groups, so keys 3, 1, 0,
                                        ' 7 and keys 2, 1, 0, 7 return the same result.
                                        retVal = 0.92
                                    Case 2, 8, 11
                                        retVal = 0.92
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: keys 3, 2, 0, 1 return 1.30, which is 0.01 below
                                        ' table 2's 1.31. The second group's 1.25 is likewise 0.01
                                        ' below table 2's 1.26, so the gap between the groups
                                        ' stays at 0.05.
                                        retVal = 1.3
                                    Case 2, 8, 11
                                        retVal = 1.25
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.53
                                    Case 2, 8, 11
                                        ' At Kuehlwassereintritt 1 the groups differ by 0.18 here,
                                        ' 1.53 against 1.71. In table 2 they differ by 0.20 for
                                        ' the same keys.
                                        retVal = 1.71
                                End Select
                        End Select
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.8
                                    Case 2, 8, 11
                                        retVal = 0.77
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.94
                                    Case 2, 8, 11
                                        ' Trace: keys 3, 3, 1, 8 return 1.05, the only value of 1
                                        ' or more in this row. Keys 3, 3, 1, 7 return 0.94.
                                        retVal = 1.05
                                End Select
                        End Select
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 0.55 lies 0.01 below table 2's 0.56 for the same row and
                                        ' inlet state. It is shared by both groups, and
                                        ' Kuehlwassereintritt 1 gives 0.
                                        retVal = 0.55
                                    Case 2, 8, 11
                                        retVal = 0.55
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.99
                                    Case 2, 8, 11
                                        retVal = 0.95
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: keys 3, 5, 1, 10 return 1.16 and keys 3, 5, 1, 11
                                        ' return 1.73. The type group alone changes the result by
                                        ' 0.57 for these keys.
                                        retVal = 1.16
                                    Case 2, 8, 11
                                        retVal = 1.73
                                End Select
                        End Select
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.19
                                    Case 2, 8, 11
                                        retVal = 1.33
                                End Select
                        End Select
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: keys 3, 7, 0, 7 return 1.06 and the second group
                                        ' gets 1.07. At Kuehlwassereintritt 1 these rise to 1.33
                                        ' and 1.43, inlet steps of 0.27 and 0.36.
                                        retVal = 1.06
                                    Case 2, 8, 11
                                        retVal = 1.07
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.33
                                    Case 2, 8, 11
                                        retVal = 1.43
                                End Select
                        End Select
                End Select
            ' Example: Klimakennwerttabelle 4, Teillastregelung 5, Kuehlwassereintritt 0,
            ' Kaeltemaschine_Art 10 returns 0.96. The same keys with Kaeltemaschine_Art 11 return
            ' 0.92.
            Case 4
                ' Only row 1 of this table matches table 3 cell for cell. Each of rows 2 to 7
                ' differs from table 3 in at least one cell, so copying a row block between these
                ' two tables would change results.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.92
                                    Case 2, 8, 11
                                        retVal = 0.92
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: keys 4, 2, 0, 10 return 1.32, and the second
                                        ' group's 1.26 leaves a gap of 0.06 between the groups.
                                        ' Tables 2 and 3 have a gap of 0.05 for these keys.
                                        retVal = 1.32
                                    Case 2, 8, 11
                                        retVal = 1.26
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.54
                                    Case 2, 8, 11
                                        retVal = 1.72
                                End Select
                        End Select
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: keys 4, 3, 0, 1 return 0.79 and keys 4, 3, 0, 2
                                        ' return 0.75. Row 3 stays under 1 in this table except
                                        ' for the second group at Kuehlwassereintritt 1, which
                                        ' gives 1.03.
                                        retVal = 0.79
                                    Case 2, 8, 11
                                        retVal = 0.75
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.92
                                    Case 2, 8, 11
                                        retVal = 1.03
                                End Select
                        End Select
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 0.52 for row 4 also appears in tables 6 and 9. Only
                                        ' table 7, with 0.48, and table 12, with 0.51, are lower
                                        ' for this row.
                                        retVal = 0.52
                                    Case 2, 8, 11
                                        retVal = 0.52
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Inlet step in this row: the first group goes from 0.96
                                        ' to 1.12, a rise of 0.16, and the second from 0.92 to
                                        ' 1.66, a rise of 0.74. For these keys the inlet key moves
                                        ' the second group's result more than four times as far as
                                        ' the first's.
                                        retVal = 0.96
                                    Case 2, 8, 11
                                        retVal = 0.92
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.12
                                    Case 2, 8, 11
                                        retVal = 1.66
                                End Select
                        End Select
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: keys 4, 6, 1, 1 return 1.16 and keys 4, 6, 1, 2
                                        ' return 1.29. With Kuehlwassereintritt 0 both become the
                                        ' tabulated 0.
                                        retVal = 1.16
                                    Case 2, 8, 11
                                        retVal = 1.29
                                End Select
                        End Select
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.04
                                    Case 2, 8, 11
                                        retVal = 1.05
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Row 7 of this table is 0.03 to 0.05 lower than table 2
                                        ' in every cell: 1.04 against 1.07, 1.05 against 1.09,
                                        ' 1.32 against 1.35 and 1.41 against 1.46.
                                        retVal = 1.32
                                    Case 2, 8, 11
                                        retVal = 1.41
                                End Select
                        End Select
                End Select
            ' Example: Klimakennwerttabelle 5, Teillastregelung 3, Kuehlwassereintritt 1 returns
            ' 0.95 for Kaeltemaschine_Art 1, 7 or 10. It returns 1.06 for Kaeltemaschine_Art 2, 8
            ' or 11.
            Case 5
                ' Trace: keys 5, 2, 1, 8 return 1.73 and keys 5, 2, 1, 7 return 1.54. The first
                ' group's 1.54 appears at this position only in tables 2, 4, 5 and 9. The other
                ' tables range from 1.43 to 1.59 here.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.92
                                    Case 2, 8, 11
                                        retVal = 0.92
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.31
                                    Case 2, 8, 11
                                        retVal = 1.25
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.54
                                    Case 2, 8, 11
                                        retVal = 1.73
                                End Select
                        End Select
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Row 3 at Kuehlwassereintritt 0 is 0.80 and 0.77 here,
                                        ' the same pair as in tables 3 and 8. At
                                        ' Kuehlwassereintritt 1 this table gives 0.95 and 1.06,
                                        ' 0.01 above both of those tables.
                                        retVal = 0.8
                                    Case 2, 8, 11
                                        retVal = 0.77
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.95
                                    Case 2, 8, 11
                                        retVal = 1.06
                                End Select
                        End Select
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: keys 5, 4, 0, with a type from either list,
                                        ' return 0.54. The same keys with Kuehlwassereintritt 1
                                        ' return 0. 0.54 is also row 4's value in tables 8, 11 and
                                        ' 14.
                                        retVal = 0.54
                                    Case 2, 8, 11
                                        retVal = 0.54
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.99
                                    Case 2, 8, 11
                                        retVal = 0.95
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.17
                                    Case 2, 8, 11
                                        ' 1.75 is 0.58 above the first group's 1.17 for the same
                                        ' keys. The comparable gap is 0.57 in table 3 and 0.54 in
                                        ' table 4.
                                        retVal = 1.75
                                End Select
                        End Select
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.19
                                    Case 2, 8, 11
                                        ' Trace: keys 5, 6, 1, 11 return 1.34. Keys 5, 6, 1, 10
                                        ' return 1.19, the same first-group value that tables 3, 8
                                        ' and 11 give for this row.
                                        retVal = 1.34
                                End Select
                        End Select
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.06
                                    Case 2, 8, 11
                                        retVal = 1.07
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: keys 5, 7, 1, 1 return 1.34. That is about 1.26
                                        ' times the 1.06 returned for Kuehlwassereintritt 0 with
                                        ' the same other keys.
                                        retVal = 1.34
                                    Case 2, 8, 11
                                        retVal = 1.44
                                End Select
                        End Select
                End Select
            ' Table 6 holds the lowest second-group values at Kuehlwassereintritt 1 for
            ' Teillastregelung 5 (1.55) and 6 (1.23), across all tables. For Teillastregelung 7 at
            ' Kuehlwassereintritt 0, both groups get 1.04.
            Case 6
                ' At Kuehlwassereintritt 1 the groups differ by 0.12 in row 2, 0.07 in row 3, 0.44
                ' in row 5, 0.09 in row 6 and 0.03 in row 7 of this table. No other table has a
                ' smaller gap in any of these rows; only table 13 ties, in rows 2 and 6. The type
                ' group therefore has less effect on the result here than anywhere else.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.92
                                    Case 2, 8, 11
                                        retVal = 0.92
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: keys 6, 2, 0, 1 return 1.31 and keys 6, 2, 1, 1
                                        ' return 1.53, an inlet step of 0.22 for the first group.
                                        ' The second group steps from 1.26 to 1.65, a rise of
                                        ' 0.39.
                                        retVal = 1.31
                                    Case 2, 8, 11
                                        retVal = 1.26
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.53
                                    Case 2, 8, 11
                                        retVal = 1.65
                                End Select
                        End Select
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: keys 6, 3, 0, 10 return 0.79 and keys 6, 3, 1, 10
                                        ' return 0.92, an inlet step of 0.13.
                                        retVal = 0.79
                                    Case 2, 8, 11
                                        retVal = 0.75
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.92
                                    Case 2, 8, 11
                                        retVal = 0.99
                                End Select
                        End Select
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.52
                                    Case 2, 8, 11
                                        retVal = 0.52
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.95
                                    Case 2, 8, 11
                                        ' Trace: keys 6, 5, 0, 2 return 0.91, while keys 6, 5, 1,
                                        ' 2 return 1.55. The second group's result rises by 0.64
                                        ' with the inlet key. That is the smallest such rise for
                                        ' row 5 in any table; table 10 has the largest, 0.98.
                                        retVal = 0.91
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.11
                                    Case 2, 8, 11
                                        retVal = 1.55
                                End Select
                        End Select
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: keys 6, 6, 1, 7 return 1.14 and keys 6, 6, 1, 8
                                        ' return 1.23. Both lie below table 2's 1.21 and 1.37 for
                                        ' the same keys.
                                        retVal = 1.14
                                    Case 2, 8, 11
                                        retVal = 1.23
                                End Select
                        End Select
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' At Kuehlwassereintritt 0 the type group has no effect
                                        ' for keys 6, 7, since both lists return 1.04. At
                                        ' Kuehlwassereintritt 1 it does again, 1.31 against 1.34.
                                        retVal = 1.04
                                    Case 2, 8, 11
                                        retVal = 1.04
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.31
                                    Case 2, 8, 11
                                        retVal = 1.34
                                End Select
                        End Select
                End Select
            ' Table 7 holds the smallest nonzero value in the function: 0.48, for Teillastregelung
            ' 4 at Kuehlwassereintritt 0. It also holds the lowest Teillastregelung 3 value, 0.72,
            ' for the second group at Kuehlwassereintritt 0. For Teillastregelung 7 at
            ' Kuehlwassereintritt 0, both groups get 1.03.
            Case 7
                ' Row 1 here is 0.93 rather than the 0.92 of tables 2 to 6. Keys 7, 1, 0 therefore
                ' return 0.93 for either group.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.93
                                    Case 2, 8, 11
                                        retVal = 0.93
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: keys 7, 2, 0, 1 return 1.34 and keys 7, 2, 0, 2
                                        ' return 1.27. This group gap of 0.07 is the largest for
                                        ' row 2 at Kuehlwassereintritt 0 in any table; table 10
                                        ' has the smallest, 0.03.
                                        retVal = 1.34
                                    Case 2, 8, 11
                                        retVal = 1.27
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.57
                                    Case 2, 8, 11
                                        retVal = 1.73
                                End Select
                        End Select
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.76
                                    Case 2, 8, 11
                                        retVal = 0.72
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: keys 7, 3, 1, 10 return 0.89, the lowest
                                        ' first-group value for row 3 at Kuehlwassereintritt 1 in
                                        ' any table. The second group returns 0.98.
                                        retVal = 0.89
                                    Case 2, 8, 11
                                        retVal = 0.98
                                End Select
                        End Select
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.48
                                    Case 2, 8, 11
                                        retVal = 0.48
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Row 5 at Kuehlwassereintritt 0 is lowest here for both
                                        ' groups, 0.92 and 0.88. At Kuehlwassereintritt 1 the
                                        ' first group's 1.08 is also the lowest across all tables.
                                        retVal = 0.92
                                    Case 2, 8, 11
                                        retVal = 0.88
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.08
                                    Case 2, 8, 11
                                        retVal = 1.58
                                End Select
                        End Select
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: keys 7, 6, 1, 1 return 1.12, the lowest
                                        ' first-group value in row 6 of any table. Keys 7, 6, 1, 2
                                        ' return 1.24.
                                        retVal = 1.12
                                    Case 2, 8, 11
                                        retVal = 1.24
                                End Select
                        End Select
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.03
                                    Case 2, 8, 11
                                        retVal = 1.03
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' At Kuehlwassereintritt 1, row 7 gives 1.31 for the first
                                        ' group, the same as table 6. The second group's 1.38
                                        ' equals table 13's value for these keys.
                                        retVal = 1.31
                                    Case 2, 8, 11
                                        retVal = 1.38
                                End Select
                        End Select
                End Select
            ' Example: Klimakennwerttabelle 8, Teillastregelung 6, Kuehlwassereintritt 1,
            ' Kaeltemaschine_Art 2 returns 1.33. The same keys with Kuehlwassereintritt 0 return
            ' 0, the tabulated entry.
            Case 8
                ' Rows 3, 5 and 6 of this block match table 3 cell for cell, while row 7 here is
                ' 1.07, 1.08, 1.34 and 1.44 against 1.06, 1.07, 1.33 and 1.43 in table 3. Keys
                ' that differ only in a climate table of 3 or 8 can therefore give equal or
                ' slightly different results, depending on the row.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.93
                                    Case 2, 8, 11
                                        retVal = 0.93
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: keys 8, 2, 0, 7 return 1.32 and keys 8, 2, 1, 7
                                        ' return 1.55, a step of 0.23. For the same change of
                                        ' inlet, the second group goes from 1.26 to 1.73.
                                        retVal = 1.32
                                    Case 2, 8, 11
                                        retVal = 1.26
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.55
                                    Case 2, 8, 11
                                        retVal = 1.73
                                End Select
                        End Select
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.8
                                    Case 2, 8, 11
                                        retVal = 0.77
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.94
                                    Case 2, 8, 11
                                        retVal = 1.05
                                End Select
                        End Select
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Row 4 is 0.54 here, 0.01 below table 3's 0.55, even
                                        ' though rows 3, 5 and 6 of the two tables agree.
                                        retVal = 0.54
                                    Case 2, 8, 11
                                        retVal = 0.54
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.99
                                    Case 2, 8, 11
                                        retVal = 0.95
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.16
                                    ' Trace: keys 8, 5, 1, 10 return 1.16 and keys 8, 5, 1, 11
                                    ' return 1.73, as in table 3. Table 5 gives 1.17 and 1.75 for
                                    ' the same row.
                                    Case 2, 8, 11
                                        retVal = 1.73
                                End Select
                        End Select
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.19
                                    Case 2, 8, 11
                                        retVal = 1.33
                                End Select
                        End Select
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Row 7 at Kuehlwassereintritt 0 gives 1.07 and 1.08 here,
                                        ' the same pair as tables 11 and 13. Table 2 gives 1.07
                                        ' and 1.09.
                                        retVal = 1.07
                                    Case 2, 8, 11
                                        retVal = 1.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.34
                                    Case 2, 8, 11
                                        retVal = 1.44
                                End Select
                        End Select
                End Select
            ' Example: Klimakennwerttabelle 9, Teillastregelung 7 returns 1.05 and 1.06 for the
            ' two groups at Kuehlwassereintritt 0. At Kuehlwassereintritt 1 it returns 1.33 and
            ' 1.42.
            Case 9
                ' Row 2 here matches table 2 at Kuehlwassereintritt 0, with 1.31 and 1.26, and
                ' table 5 at Kuehlwassereintritt 1, with 1.54 and 1.73. No single other table
                ' matches the whole row, so neither of those blocks can stand in for this one.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.92
                                    Case 2, 8, 11
                                        retVal = 0.92
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.31
                                    Case 2, 8, 11
                                        retVal = 1.26
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.54
                                    Case 2, 8, 11
                                        retVal = 1.73
                                End Select
                        End Select
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: keys 9, 3, 0, 1 return 0.78 and keys 9, 3, 0, 2
                                        ' return 0.75. Table 12 returns the same two values for
                                        ' these keys, but at Kuehlwassereintritt 1 the second
                                        ' groups differ, 1.03 here against 1.05 there.
                                        retVal = 0.78
                                    Case 2, 8, 11
                                        retVal = 0.75
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.92
                                    Case 2, 8, 11
                                        retVal = 1.03
                                End Select
                        End Select
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.52
                                    Case 2, 8, 11
                                        retVal = 0.52
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: keys 9, 5, 1, 10 return 1.13 and keys 9, 5, 1, 11
                                        ' return 1.69, about 1.5 times as much. At
                                        ' Kuehlwassereintritt 0 the same two keys give 0.96 and
                                        ' 0.92.
                                        retVal = 0.96
                                    Case 2, 8, 11
                                        retVal = 0.92
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.13
                                    Case 2, 8, 11
                                        retVal = 1.69
                                End Select
                        End Select
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Row 6 at Kuehlwassereintritt 1 is 1.16 and 1.30 here.
                                        ' The first group matches tables 4 and 12, but the second
                                        ' group differs from both, which give 1.29 and 1.32.
                                        retVal = 1.16
                                    Case 2, 8, 11
                                        retVal = 1.3
                                End Select
                        End Select
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.05
                                    Case 2, 8, 11
                                        retVal = 1.06
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.33
                                    Case 2, 8, 11
                                        retVal = 1.42
                                End Select
                        End Select
                End Select
            ' Table 10 departs furthest from the others. At Kuehlwassereintritt 0 it has the
            ' lowest Teillastregelung 2 values (1.20 and 1.17) and the highest for 3 (0.92 and
            ' 0.90), 4 (0.76) and 5 (1.09 and 1.06). At Kuehlwassereintritt 1 it has the largest
            ' single value, 2.04. Results for this table can differ noticeably from those of its
            ' neighbours for the same other keys.
            Case 10
                ' Trace: keys 10, 5, 1, 2 pass Case 10, Case 5 and Case 1, then the second list,
                ' and return 2.04. Keys 10, 5, 1, 1 return 1.30, so swapping one type for the
                ' other changes the result by 0.74, the largest group effect in the function.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.92
                                    Case 2, 8, 11
                                        retVal = 0.92
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.20 and 1.17 are the lowest Teillastregelung 2 values
                                        ' at Kuehlwassereintritt 0 in any table. Elsewhere this
                                        ' row lies between 1.30 and 1.36 for the first group.
                                        retVal = 1.2
                                    Case 2, 8, 11
                                        retVal = 1.17
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Row 2 at Kuehlwassereintritt 1 is 1.43 here, against
                                        ' 1.51 to 1.59 in the other tables. The second group's
                                        ' 1.69 still lies inside the others' range of 1.63 to
                                        ' 1.79.
                                        retVal = 1.43
                                    Case 2, 8, 11
                                        retVal = 1.69
                                End Select
                        End Select
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.92
                                    Case 2, 8, 11
                                        retVal = 0.9
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' The second group's 1.29 is the largest row 3 value in
                                        ' any table. It is 0.20 above the first group's 1.09 for
                                        ' the same keys.
                                        retVal = 1.09
                                    Case 2, 8, 11
                                        retVal = 1.29
                                End Select
                        End Select
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 0.76 is the highest Teillastregelung 4 value in any
                                        ' table. The other tables lie between 0.48 and 0.60.
                                        retVal = 0.76
                                    Case 2, 8, 11
                                        retVal = 0.76
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: keys 10, 5, 0, 7 return 1.09 and keys 10, 5, 0, 8
                                        ' return 1.06, both above 1. No other table exceeds 1.02
                                        ' for these keys.
                                        retVal = 1.09
                                    Case 2, 8, 11
                                        retVal = 1.06
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.3
                                    Case 2, 8, 11
                                        ' Results are not bounded by 1. This 2.04 is the largest
                                        ' value the function returns, and every climate table has
                                        ' several entries above 1. Nonzero results run from 0.48
                                        ' up to this value.
                                        retVal = 2.04
                                End Select
                        End Select
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Row 6 at Kuehlwassereintritt 1 is also highest here,
                                        ' 1.28 and 1.51. Elsewhere this row reaches at most 1.21
                                        ' and 1.37.
                                        retVal = 1.28
                                    Case 2, 8, 11
                                        retVal = 1.51
                                End Select
                        End Select
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.05
                                    Case 2, 8, 11
                                        retVal = 1.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' At Kuehlwassereintritt 1, row 7's first-group value of
                                        ' 1.27 is the lowest in any table; elsewhere it runs from
                                        ' 1.31 to 1.38. The second group's 1.46 is shared with
                                        ' tables 2 and 12.
                                        retVal = 1.27
                                    Case 2, 8, 11
                                        retVal = 1.46
                                End Select
                        End Select
                End Select
            ' In table 11, Teillastregelung 5 gives exactly 1 for the first group at
            ' Kuehlwassereintritt 0. Table 14 gives the same.
            Case 11
                ' Row 2 here gives 1.32 and 1.27 at Kuehlwassereintritt 0 and 1.55 and 1.71 at
                ' Kuehlwassereintritt 1. Table 15 matches every cell except the 1.27, which is
                ' 1.26 there.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.93
                                    Case 2, 8, 11
                                        retVal = 0.93
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.32
                                    Case 2, 8, 11
                                        retVal = 1.27
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.55
                                    Case 2, 8, 11
                                        retVal = 1.71
                                End Select
                        End Select
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: keys 11, 3, 0, 10 return 0.81 and keys 11, 3, 1,
                                        ' 10 return 0.95, an inlet step of 0.14. The second group
                                        ' moves from 0.78 to 1.05.
                                        retVal = 0.81
                                    Case 2, 8, 11
                                        retVal = 0.78
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.95
                                    Case 2, 8, 11
                                        retVal = 1.05
                                End Select
                        End Select
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.54
                                    Case 2, 8, 11
                                        retVal = 0.54
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: keys 11, 5, 0, 1 return exactly 1. Unlike the
                                        ' neighbouring 0.95, 1 is held exactly in Single, so
                                        ' widening it to Double gives exactly 1.0 and an equality
                                        ' test against 1 succeeds.
                                        retVal = 1
                                    Case 2, 8, 11
                                        retVal = 0.95
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.17
                                    Case 2, 8, 11
                                        ' Trace: keys 11, 5, 1, 8 return 1.70, which is 0.53 above
                                        ' the 1.17 that keys 11, 5, 1, 7 return.
                                        retVal = 1.7
                                End Select
                        End Select
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Row 6 at Kuehlwassereintritt 1 is 1.19 and 1.32 here.
                                        ' Tables 3 and 8 give 1.19 and 1.33, so they differ from
                                        ' this table only in the second group, by 0.01.
                                        retVal = 1.19
                                    Case 2, 8, 11
                                        retVal = 1.32
                                End Select
                        End Select
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.07
                                    Case 2, 8, 11
                                        retVal = 1.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: keys 11, 7, 1, 7 return 1.35 and keys 11, 7, 1, 8
                                        ' return 1.43. Table 3 gives 1.33 and 1.43 for the same
                                        ' keys.
                                        retVal = 1.35
                                    Case 2, 8, 11
                                        retVal = 1.43
                                End Select
                        End Select
                End Select
            ' Table 12 has the largest Teillastregelung 2 value at Kuehlwassereintritt 1: 1.79,
            ' for the second group. It equals the Teillastregelung 5 value in table 2.
            Case 12
                ' Trace: keys 12, 2, 1, 11 return 1.79 and keys 12, 2, 0, 11 return 1.27, so the
                ' inlet key adds 0.52 here. For the first group it adds 0.24, from 1.33 to 1.57.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.93
                                    Case 2, 8, 11
                                        retVal = 0.93
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.33
                                    Case 2, 8, 11
                                        retVal = 1.27
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.57
                                    Case 2, 8, 11
                                        retVal = 1.79
                                End Select
                        End Select
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.78
                                    Case 2, 8, 11
                                        retVal = 0.75
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.92
                                    Case 2, 8, 11
                                        retVal = 1.05
                                End Select
                        End Select
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.51
                                    Case 2, 8, 11
                                        retVal = 0.51
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Row 5 at Kuehlwassereintritt 0 is 0.95 and 0.91 here,
                                        ' the same pair as table 6. At Kuehlwassereintritt 1 this
                                        ' table gives 1.72 for the second group against table 6's
                                        ' 1.55.
                                        retVal = 0.95
                                    Case 2, 8, 11
                                        retVal = 0.91
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.12
                                    Case 2, 8, 11
                                        retVal = 1.72
                                End Select
                        End Select
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                            ' Row 6 at Kuehlwassereintritt 1 is 1.16 and 1.32. The first group
                            ' matches table 9's 1.16 and the second matches table 11's 1.32, but
                            ' no single table matches both.
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.16
                                    Case 2, 8, 11
                                        retVal = 1.32
                                End Select
                        End Select
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.05
                                    Case 2, 8, 11
                                        retVal = 1.06
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.34
                                    Case 2, 8, 11
                                        ' Row 7's group gap at Kuehlwassereintritt 1 is 0.12 here,
                                        ' 1.34 against 1.46. Among all tables only table 10, at
                                        ' 0.19, has a larger gap for these keys.
                                        retVal = 1.46
                                End Select
                        End Select
                End Select
            ' Table 13 has 0.60 for Teillastregelung 4, exceeded only by table 10. Its
            ' Teillastregelung 1 value is 0.94, exceeded only by table 14.
            Case 13
                ' At Kuehlwassereintritt 1 the groups lie closer together here than in any table
                ' except table 6. The gaps are 0.12 in row 2, 0.08 in row 3, 0.47 in row 5, 0.09
                ' in row 6 and 0.04 in row 7.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.94
                                    Case 2, 8, 11
                                        retVal = 0.94
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: keys 13, 2, 0, 1 return 1.30 and keys 13, 2, 1, 1
                                        ' return 1.51. Apart from table 10's 1.43, 1.51 is the
                                        ' lowest first-group row 2 value at Kuehlwassereintritt 1.
                                        retVal = 1.3
                                    Case 2, 8, 11
                                        retVal = 1.24
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.51
                                    Case 2, 8, 11
                                        retVal = 1.63
                                End Select
                        End Select
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Row 3 at Kuehlwassereintritt 0 is 0.85 and 0.82 here,
                                        ' the highest pair outside table 10. In the other tables
                                        ' the first group reaches at most 0.82 and the second at
                                        ' most 0.79.
                                        retVal = 0.85
                                    Case 2, 8, 11
                                        retVal = 0.82
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.99
                                    Case 2, 8, 11
                                        retVal = 1.07
                                End Select
                        End Select
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.6
                                    Case 2, 8, 11
                                        retVal = 0.6
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.02 is the largest row 5 first-group value at
                                        ' Kuehlwassereintritt 0 outside table 10. Keys 13, 5, 0, 1
                                        ' return 1.02, while keys 13, 5, 0, 2 return 0.98.
                                        retVal = 1.02
                                    Case 2, 8, 11
                                        retVal = 0.98
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.19
                                    Case 2, 8, 11
                                        retVal = 1.66
                                End Select
                        End Select
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.21
                                    Case 2, 8, 11
                                        retVal = 1.3
                                End Select
                        End Select
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.07
                                    Case 2, 8, 11
                                        retVal = 1.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.34
                                    Case 2, 8, 11
                                        retVal = 1.38
                                End Select
                        End Select
                End Select
            ' Table 14 holds the largest values for Teillastregelung 1 (0.95) and for
            ' Teillastregelung 2 at Kuehlwassereintritt 0 (1.36 and 1.30). It also holds the
            ' largest for Teillastregelung 7 at Kuehlwassereintritt 1 (1.38 and 1.47).
            Case 14
                ' Trace: keys 14, 2, 1, 8 return 1.78, 0.01 under table 12's 1.79, the largest
                ' value for that cell. Keys 14, 2, 1, 7 return 1.59, the highest first-group value
                ' in row 2 of any table.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.95
                                    Case 2, 8, 11
                                        retVal = 0.95
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.36
                                    Case 2, 8, 11
                                        retVal = 1.3
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.59
                                    Case 2, 8, 11
                                        retVal = 1.78
                                End Select
                        End Select
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.82
                                    Case 2, 8, 11
                                        retVal = 0.78
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Row 3 here matches table 2 for the first group at both
                                        ' inlet states, 0.82 and 0.96. It does not match for the
                                        ' second group, which gives 0.78 and 1.07 here against
                                        ' 0.79 and 1.09 in table 2.
                                        retVal = 0.96
                                    Case 2, 8, 11
                                        retVal = 1.07
                                End Select
                        End Select
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.54
                                    Case 2, 8, 11
                                        retVal = 0.54
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Row 5 at Kuehlwassereintritt 0 is 1.00 and 0.96 here. It
                                        ' differs from table 11's 1.00 and 0.95 only in the second
                                        ' group.
                                        retVal = 1
                                    Case 2, 8, 11
                                        retVal = 0.96
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.18
                                    Case 2, 8, 11
                                        retVal = 1.74
                                End Select
                        End Select
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Row 6 gives 1.21 and 1.35 at Kuehlwassereintritt 1. The
                                        ' first group ties with tables 2 and 13 for the highest
                                        ' value outside table 10.
                                        retVal = 1.21
                                    Case 2, 8, 11
                                        retVal = 1.35
                                End Select
                        End Select
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Row 7 at Kuehlwassereintritt 0 is 1.09 and 1.10 here,
                                        ' the largest pair in any table, so keys 14, 7, 0, 8
                                        ' return 1.10. The other tables give at most 1.07 for the
                                        ' first group and 1.09 for the second.
                                        retVal = 1.09
                                    Case 2, 8, 11
                                        retVal = 1.1
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.38
                                    Case 2, 8, 11
                                        retVal = 1.47
                                End Select
                        End Select
                End Select
            ' Table 15 is the last branch. A Klimakennwerttabelle of 16 or more goes to Case Else
            ' and returns 0.
            Case 15
                ' Trace: keys 15, 5, 1, 11 return 1.66, the same as tables 4 and 13 for these
                ' keys. Keys 15, 5, 1, 10 return 1.14.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.93
                                    Case 2, 8, 11
                                        retVal = 0.93
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.32
                                    Case 2, 8, 11
                                        retVal = 1.26
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.55
                                    Case 2, 8, 11
                                        retVal = 1.71
                                End Select
                        End Select
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.79
                                    Case 2, 8, 11
                                        retVal = 0.76
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Row 3 at Kuehlwassereintritt 1 gives 0.93 and 1.02 here.
                                        ' 1.02 is the smallest second-group value of 1 or more in
                                        ' this row across the tables.
                                        retVal = 0.93
                                    Case 2, 8, 11
                                        retVal = 1.02
                                End Select
                        End Select
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 0.53 for row 4 lies between table 12's 0.51 and the 0.54
                                        ' shared by tables 5, 8, 11 and 14.
                                        retVal = 0.53
                                    Case 2, 8, 11
                                        retVal = 0.53
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                        End Select
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0.97
                                    Case 2, 8, 11
                                        retVal = 0.93
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.14
                                    Case 2, 8, 11
                                        retVal = 1.66
                                End Select
                        End Select
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 0
                                    Case 2, 8, 11
                                        retVal = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Row 6 at Kuehlwassereintritt 1 is 1.17 and 1.29 here,
                                        ' and the second group equals table 4's 1.29. Keys 15, 6,
                                        ' 0 still return 0 for either group.
                                        retVal = 1.17
                                    Case 2, 8, 11
                                        retVal = 1.29
                                End Select
                        End Select
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        retVal = 1.06
                                    Case 2, 8, 11
                                        retVal = 1.07
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: keys 15, 7, 1, 1 return 1.33, the same as tables
                                        ' 3 and 9. Keys 15, 7, 1, 2 return 1.41, the same as table
                                        ' 4.
                                        retVal = 1.33
                                    Case 2, 8, 11
                                        retVal = 1.41
                                End Select
                        End Select
                End Select

            ' Only a Klimakennwerttabelle outside 2 to 15 reaches this branch. Unmatched inner
            ' keys return the 0 from the declaration instead. Both paths give 0, so making unknown
            ' input return anything else means changing both the declaration and this branch.
            Case Else
                ' Trace: keys 1, 1, 0, 1 fail every numbered Case at the top level and arrive
                ' here. The inner keys are never examined, so a valid Teillastregelung,
                ' Kuehlwassereintritt and type cannot produce a value without a matching climate
                ' table.
                retVal = 0

        End Select

        ' Assigning to the function name sets the return value, and nothing after this line
        ' changes it. The result is the nearest Single to each two-decimal literal. Widened to
        ' Double, 0.92 therefore comes back close to, but not exactly, 0.92, so exact comparisons
        ' against decimal constants can fail.
        Anhang_A_Tabelle_1_bis_7_PLV_av = retVal

    End Function


End Class
