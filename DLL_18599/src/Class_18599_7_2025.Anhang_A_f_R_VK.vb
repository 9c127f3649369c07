Imports DLL_Structure
Partial Public Class Class_18599_7_2025

    ''' <summary>
    ''' Returns the partial-load correction factor f_R_VK for one combination of climate table,
    ''' part-load control, cooling water inlet condition and chiller type. All four arguments are
    ''' Single but are used as integer codes. Select Case matches them by exact numeric equality, so
    ''' a value such as 2.5 or 1.9999999 matches no case and the result is 0. The covered codes are
    ''' climate tables 2 to 15, part-load control 1 to 7, inlet condition 0 or 1, and chiller types
    ''' 1, 7 and 10 (first group) and 2, 8 and 11 (second group). Any other code at any level
    ''' returns 0. Several covered combinations are also listed as 0, so the result alone does not
    ''' show whether a combination was covered. Example: table 3, control 2, inlet 1, type 8 gives
    ''' 0.73, and the same call with type 9 gives 0.
    ''' </summary>
    Function Anhang_A_Tabelle_1_bis_7_f_R_VK(
            Klimakennwerttabelle As Single,
                               Teillastregelung As Single,
                               Kuehlwassereintritt As Single,
                               Kaeltemaschine_Art As Single
                               ) As Single
        ' This has no initializer, so it starts at the Single default of 0. Only the outermost
        ' Select Case has a Case Else. When an inner Select Case finds no match, this 0 stays in
        ' place. That is how unknown control codes, inlet codes other than 0 and 1, and chiller
        ' types outside the two groups all end up returning 0. A different starting value here
        ' would change the result for all of those inputs, not only for an unknown climate table.
        Dim f_R_VK As Single
        ' The outer dispatch compares the Single argument with each integer Case by equality. A
        ' caller passing 2.0F therefore reaches table 2. NaN compares unequal to every Case, so it
        ' lands in Case Else and returns 0. Each of the fourteen numbered Cases holds its own
        ' nested block for control codes 1 to 7. A lookup passes through four Select Case levels
        ' at most before Return, and no path loops or calls out.
        Select Case Klimakennwerttabelle
            ' Climate table 2: with inlet condition 1, the second group stays between 0.63 and
            ' 0.65 across control codes 2, 3, 5, 6 and 7. The first group stays between 0.37 and
            ' 0.40.
            Case 2
                ' Control codes 1 to 7 are covered, and each has its own branch, even where two
                ' codes share values. A code of 0, 8 or any non-integral value returns 0.
                Select Case Teillastregelung
                    ' Control code 1 has a nonzero factor only with inlet condition 0. With inlet
                    ' condition 1, every climate table lists 0 for both chiller groups. Control
                    ' code 4 follows the same pattern in every table.
                    Case 1
                        ' The inlet condition must be exactly 0 or 1. Any other value, including
                        ' 0.5, 2 or a negative number, falls through this Select Case and leaves
                        ' the result at 0.
                        Select Case Kuehlwassereintritt
                            ' Under IEEE rules negative zero compares equal to 0, so an inlet
                            ' value of -0 also takes this branch. Trace: table 2, control 1, inlet
                            ' 0, type 10 reaches the first group below and returns 0.12. Type 11
                            ' takes the second group and returns 0.09.
                            Case 0
                                ' Chiller types are handled in two groups, and each group shares
                                ' one value. The first group is 1, 7 and 10; the second is 2, 8
                                ' and 11. Any other type, such as 3, 5 or 9, matches neither Case
                                ' and keeps the starting value of 0. This two-group Select Case
                                ' appears 196 times (14 climate tables × 7 control codes × 2 inlet
                                ' conditions). A type added to only some of them will return 0 in
                                ' the blocks that were missed.
                                Select Case Kaeltemaschine_Art
                                    ' A Case list such as 1, 7, 10 succeeds when the argument
                                    ' equals any one of the listed values. The order within the
                                    ' list does not affect the result. Type 7 and type 10 get
                                    ' exactly the same factor as type 1 wherever this pattern
                                    ' appears.
                                    Case 1, 7, 10
                                        ' In table 2 the first group at inlet 0 is 0.12 for
                                        ' control codes 1, 2, 5 and 7. Only codes 3 and 4 rise to
                                        ' 0.13. The literal is a Double and becomes a Single when
                                        ' assigned to f_R_VK.
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        ' The second group here is 0.09, which is 0.03 below the
                                        ' first group. Control codes 2 and 7 of this table use
                                        ' 0.08 instead, so within table 2 the second group at
                                        ' inlet 0 is not one fixed value.
                                        f_R_VK = 0.09
                                End Select
                            ' These explicit zeros give the same result as an uncovered code, such
                            ' as inlet condition 2 or chiller type 9. A caller that treats 0 as
                            ' "not applicable" handles both cases the same way.
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    ' With inlet condition 1, the second chiller group gets a higher factor than
                    ' the first (0.63 vs 0.37 here). With inlet condition 0 it gets a lower one
                    ' (0.08 vs 0.12). This reversal holds in every climate table, so two swapped
                    ' groups in any block show up as an inverted ratio.
                    Case 2
                        ' Control code 2 has a factor at both inlet conditions. In every table its
                        ' inlet 1 values are the smallest, or tied for the smallest, among control
                        ' codes 2, 3, 5, 6 and 7, and this holds for both chiller groups.
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' At inlet 0, control codes 2 and 7 carry the same pair in
                                        ' every table, here 0.12 and 0.08. Their inlet 1 pairs
                                        ' differ in places, such as 0.63 against 0.64 for the
                                        ' second group of table 2.
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 2, control 2, inlet 1, type 7 returns 0.37.
                                        ' With inlet 0 the same type returns 0.12, so the inlet
                                        ' condition roughly triples the first-group factor here
                                        ' (0.37 / 0.12 ≈ 3.1).
                                        f_R_VK = 0.37
                                    Case 2, 8, 11
                                        ' The second group rises from 0.08 at inlet 0 to 0.63
                                        ' here, close to eight times as much (0.63 / 0.08 ≈ 7.9).
                                        ' That is a far larger step than the first group's rise
                                        ' from 0.12 to 0.37.
                                        f_R_VK = 0.63
                                End Select
                        End Select
                    ' Among the control codes that have an inlet 1 factor (2, 3, 5, 6 and 7), code
                    ' 3 gives the largest value or ties for it in every table. Here that is 0.40
                    ' and 0.65, against 0.37 to 0.38 and 0.63 to 0.64 for the others.
                    Case 3
                        ' At inlet 1, control code 3 is 0.02 or 0.03 above control code 2 in the
                        ' first group in every table. Here it is 0.40 against 0.37, a difference
                        ' of 0.03.
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' At inlet 0, control code 3 gives the first group 0.13,
                                        ' the same as control code 4 of this table. Those two
                                        ' codes hold the largest inlet 0 first-group value in
                                        ' table 2, and every other code gives 0.12.
                                        f_R_VK = 0.13
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 2, control 3, inlet 1, type 1 returns 0.40.
                                        ' The same call with control code 4 returns 0, because
                                        ' code 4 has no inlet 1 factor.
                                        f_R_VK = 0.4
                                    Case 2, 8, 11
                                        ' The second group's 0.65 is 0.25 above the first group's
                                        ' 0.40 in this branch. Across table 2 at inlet 1 the gap
                                        ' between the groups runs from 0.25 (code 3) to 0.27 (code
                                        ' 7, 0.64 − 0.37).
                                        f_R_VK = 0.65
                                End Select
                        End Select
                    ' As with control code 1, inlet condition 1 gives 0 here for both groups. This
                    ' control code often has the largest inlet 0 value of its table or ties for
                    ' it, here 0.13 and 0.09.
                    Case 4
                        ' In every table, control code 4 gives the first group its largest inlet 0
                        ' value or ties for it. Here that value is 0.13, tied with control code 3.
                        ' At inlet 1 both groups are 0 for this code.
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 2, control 4, inlet 0, type 2 skips the
                                        ' first Case, matches the second and returns 0.09. Type 1
                                        ' matches the first Case and returns 0.13.
                                        f_R_VK = 0.13
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    ' At inlet 0, control code 5 matches control code 1 in table 2 with 0.12 and
                    ' 0.09. The two codes differ at inlet 1, where code 1 has no factor and code 5
                    ' gives 0.38 and 0.64.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 2, control 5, inlet 1, type 10 returns
                                        ' 0.38. That lies between control code 2 (0.37) and
                                        ' control code 3 (0.40) for the same call.
                                        f_R_VK = 0.38
                                    Case 2, 8, 11
                                        ' The 0.64 here equals control codes 6 and 7 of table 2.
                                        ' In the second group at inlet 1, only control code 2
                                        ' (0.63) and control code 3 (0.65) differ from it.
                                        f_R_VK = 0.64
                                End Select
                        End Select
                    ' Control code 6 is the reverse of codes 1 and 4. Inlet condition 0 is listed
                    ' as 0 for both groups in every table, and only inlet condition 1 carries a
                    ' factor.
                    Case 6
                        ' A caller that supplies control code 6 with inlet 0 gets 0 in every
                        ' table. For that pair the 0 comes from explicit assignments, not from a
                        ' code that matched no Case.
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                            ' At inlet condition 1, control code 6 repeats the values of control
                            ' code 5 in many tables, but not in all of them. Table 6 has 0.46 for
                            ' code 5 and 0.45 for code 6, and tables 10 and 13 differ in the
                            ' second group. The two codes therefore cannot be merged into one
                            ' Case.
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 2, control 6, inlet 1, type 1 returns 0.38
                                        ' from this branch. Type 8 returns 0.64.
                                        f_R_VK = 0.38
                                    Case 2, 8, 11
                                        f_R_VK = 0.64
                                End Select
                        End Select
                    ' Control code 7 stays within 0.01 of control code 5 in each table (here 0.37
                    ' vs 0.38 for the first group, and 0.64 for both in the second). Because the
                    ' codes still differ in places, they keep separate branches.
                    Case 7
                        ' Control code 7 has a factor at both inlet conditions, like codes 2, 3
                        ' and 5. Codes 1, 4 and 6 are the ones with one inlet condition set to 0.
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' The inlet 0 pair 0.12 and 0.08 here is exactly the pair
                                        ' given for control code 2 in table 2.
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.37
                                    Case 2, 8, 11
                                        ' Trace: table 2, control 7, inlet 1, type 11 returns
                                        ' 0.64. Control code 2 with the same arguments returns
                                        ' 0.63, so codes 2 and 7 cannot share one Case in this
                                        ' table.
                                        f_R_VK = 0.64
                                End Select
                        End Select
                End Select
            ' Climate table 3: with inlet condition 1, the first group runs from 0.41 to 0.44 and
            ' the second from 0.73 to 0.76. With inlet condition 0, the second group is 0.09 for
            ' every control code, while the first group varies from 0.12 to 0.14.
            Case 3
                ' At inlet 1, table 3's first-group values are 0.04 above table 2's for every
                ' control code that has them: 0.41, 0.44, 0.42, 0.42 and 0.41 against 0.37, 0.40,
                ' 0.38, 0.38 and 0.37.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Table 3, control 1, inlet 0 gives the first group 0.13.
                                        ' That is one step above control codes 2, 5 and 7 (0.12)
                                        ' and one step below control code 4 (0.14).
                                        f_R_VK = 0.13
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            ' Trace: table 3, control 1, inlet 1, type 8 enters this branch and
                            ' returns 0. With inlet 0 the same type returns 0.09.
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    ' Control code 2 gives table 3's smallest inlet 1 pair, 0.41 and 0.73. Control
                    ' code 7 ties it in the first group at 0.41 but gives the second group 0.75.
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 3, control 2, inlet 1, type 1 returns 0.41
                                        ' and type 2 returns 0.73. The second group is about 1.78
                                        ' times the first (0.73 / 0.41).
                                        f_R_VK = 0.41
                                    Case 2, 8, 11
                                        f_R_VK = 0.73
                                End Select
                        End Select
                    ' Control code 3 gives 0.44 and 0.76 at inlet 1 in table 3. The second group's
                    ' 0.76 also appears for control code 3 in tables 4 and 8.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.13
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.44
                                    Case 2, 8, 11
                                        f_R_VK = 0.76
                                End Select
                        End Select
                    ' Control code 4 gives the first group 0.14 at inlet 0, the largest inlet 0
                    ' value in table 3. The second group stays at 0.09.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.14
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    ' In table 3, control codes 5, 6 and 7 share the second-group value 0.75 at
                    ' inlet 1. Their first-group values are 0.42, 0.42 and 0.41.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 3, control 5, inlet 1, type 10 returns
                                        ' 0.42. Control code 6 returns the same value for the same
                                        ' type.
                                        f_R_VK = 0.42
                                    Case 2, 8, 11
                                        f_R_VK = 0.75
                                End Select
                        End Select
                    ' In table 3, control code 6 carries exactly the inlet 1 pair of control code
                    ' 5, 0.42 and 0.75. The two codes differ only at inlet 0, where code 6 is 0
                    ' and code 5 gives 0.12 and 0.09.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.42
                                    Case 2, 8, 11
                                        f_R_VK = 0.75
                                End Select
                        End Select
                    ' In table 3, control code 7 differs from control code 5 in one entry only:
                    ' the first group at inlet 1, 0.41 against 0.42. Every other entry of the two
                    ' codes matches.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.41
                                    Case 2, 8, 11
                                        f_R_VK = 0.75
                                End Select
                        End Select
                End Select
            ' Climate table 4: this table has the widest gap between the groups at inlet condition
            ' 1. For control code 2 it is 0.74 against 0.34, a ratio of about 2.18. Elsewhere the
            ' second group is roughly 1.6 to 2.0 times the first.
            Case 4
                ' At inlet 0, table 4's second group is 0.09 for every control code with a factor.
                ' Its first group moves only between 0.11 and 0.12.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 4, control 1, inlet 0, type 7 returns 0.11.
                                        ' In table 3 the same call returns 0.13.
                                        f_R_VK = 0.11
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.11
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 4, control 2, inlet 1, type 10 returns 0.34
                                        ' and type 11 returns 0.74. The gap of 0.40 between the
                                        ' groups is shared by control codes 5, 6 and 7. Control
                                        ' code 3 has a gap of 0.39 (0.76 − 0.37).
                                        f_R_VK = 0.34
                                    Case 2, 8, 11
                                        f_R_VK = 0.74
                                End Select
                        End Select
                    ' Control code 3 in table 4 gives 0.37 and 0.76 at inlet 1. The second group
                    ' matches table 3, but the first group is 0.07 lower (0.44 − 0.37).
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.37
                                    Case 2, 8, 11
                                        f_R_VK = 0.76
                                End Select
                        End Select
                    ' At inlet 0, control code 4 ties control code 3 in table 4 with 0.12 and
                    ' 0.09. In this table the two codes differ only at inlet 1.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    ' At inlet 1, control codes 5, 6 and 7 of table 4 share one pair, 0.35 and
                    ' 0.75. Only control code 3 rises above it.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.11
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.35
                                    Case 2, 8, 11
                                        f_R_VK = 0.75
                                End Select
                        End Select
                    ' Trace: table 4, control 6, inlet 0, type 1 returns 0 from the explicit
                    ' assignment. With inlet 1 the same type returns 0.35.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.35
                                    Case 2, 8, 11
                                        f_R_VK = 0.75
                                End Select
                        End Select
                    ' In table 4 every entry of control code 7 equals the matching entry of
                    ' control code 5: 0.11 and 0.09 at inlet 0, 0.35 and 0.75 at inlet 1. A change
                    ' to one of them breaks that equality.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.11
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 4, control 7, inlet 1, type 1 returns 0.35
                                        ' and type 2 returns 0.75.
                                        f_R_VK = 0.35
                                    Case 2, 8, 11
                                        f_R_VK = 0.75
                                End Select
                        End Select
                End Select
            ' Climate table 5: with inlet condition 0, the second group is 0.08 for every control
            ' code that has a factor. With inlet condition 1, the groups run from 0.35 to 0.38 and
            ' from 0.70 to 0.72.
            Case 5
                ' At inlet 1, table 5's second group is exactly 0.04 below table 4 for every
                ' control code (0.70, 0.72, 0.71, 0.71, 0.71). Its first group is 0.01 above table
                ' 4 for each code.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 5, control 1, inlet 0, type 1 returns 0.11
                                        ' and type 2 returns 0.08, a gap of 0.03.
                                        f_R_VK = 0.11
                                    Case 2, 8, 11
                                        f_R_VK = 0.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.11
                                    Case 2, 8, 11
                                        f_R_VK = 0.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 5, control 2, inlet 1, type 7 returns 0.35
                                        ' and type 8 returns 0.70, exactly twice as much. The
                                        ' literal 0.7 in this branch is that 0.70.
                                        f_R_VK = 0.35
                                    Case 2, 8, 11
                                        f_R_VK = 0.7
                                End Select
                        End Select
                    ' In table 5, control code 3 gives the first group its highest value at both
                    ' inlet conditions: 0.12 at inlet 0 (tied with code 4) and 0.38 at inlet 1.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.38
                                    Case 2, 8, 11
                                        f_R_VK = 0.72
                                End Select
                        End Select
                    ' Trace: table 5, control 4, inlet 1, type 10 returns 0. The same call with
                    ' inlet 0 returns 0.12.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    ' In table 5, control codes 5 and 7 match at every entry: 0.11 and 0.08 at
                    ' inlet 0, 0.36 and 0.71 at inlet 1.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.11
                                    Case 2, 8, 11
                                        f_R_VK = 0.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.36
                                    Case 2, 8, 11
                                        f_R_VK = 0.71
                                End Select
                        End Select
                    ' At inlet 1, control code 6 of table 5 carries 0.36 and 0.71, the same pair
                    ' as control codes 5 and 7.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.36
                                    Case 2, 8, 11
                                        f_R_VK = 0.71
                                End Select
                        End Select
                    ' Trace: table 5, control 7, inlet 1, type 11 returns 0.71. With inlet 2 it
                    ' returns 0, because no inner Case matches and f_R_VK keeps its starting
                    ' value.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.11
                                    Case 2, 8, 11
                                        f_R_VK = 0.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.36
                                    Case 2, 8, 11
                                        f_R_VK = 0.71
                                End Select
                        End Select
                End Select
            ' Climate table 6: this table has the highest second-group factors at inlet condition
            ' 1, 0.88 to 0.89, and first-group factors from 0.44 to 0.47. Its inlet 0 second-group
            ' values of 0.10 and 0.11 are among the closest to the first group, for example 0.11
            ' against 0.12 for control code 3.
            Case 6
                ' Only tables 6 and 13 keep every inlet 1 first-group value at 0.44 or more. Here
                ' the values are 0.44, 0.47, 0.46, 0.45 and 0.46 for control codes 2, 3, 5, 6 and
                ' 7.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 6, control 1, inlet 0, type 1 returns 0.12
                                        ' and type 2 returns 0.10. The literal 0.1 in this branch
                                        ' is that 0.10.
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.1
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    ' At inlet 0, control code 2 of table 6 gives the first group 0.11, lower than
                    ' control code 1 (0.12). Together with control code 7 it forms the low end of
                    ' the inlet 0 first group in this table.
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.11
                                    Case 2, 8, 11
                                        f_R_VK = 0.1
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 6, control 2, inlet 1, type 10 returns 0.44
                                        ' and type 11 returns 0.88, exactly twice the first group.
                                        f_R_VK = 0.44
                                    Case 2, 8, 11
                                        f_R_VK = 0.88
                                End Select
                        End Select
                    ' At inlet 0, control code 3 of table 6 raises the second group to 0.11.
                    ' Control code 4 is the only other entry in this table above 0.10.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.11
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.47
                                    Case 2, 8, 11
                                        f_R_VK = 0.89
                                End Select
                        End Select
                    ' Control code 4 gives table 6's largest inlet 0 first-group value, 0.13, with
                    ' the second group at 0.11.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.13
                                    Case 2, 8, 11
                                        f_R_VK = 0.11
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    ' At inlet 1, control code 5 of table 6 reaches the second-group value 0.89,
                    ' shared with control codes 3, 6 and 7. Only control code 2 is lower, at 0.88.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.1
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.46
                                    Case 2, 8, 11
                                        f_R_VK = 0.89
                                End Select
                        End Select
                    ' Trace: table 6, control 6, inlet 0, type 2 returns 0. Type 2 gets 0.10 when
                    ' the call uses control code 5 with inlet 0.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.45
                                    Case 2, 8, 11
                                        f_R_VK = 0.89
                                End Select
                        End Select
                    ' Control code 7 of table 6 matches control code 5 at inlet 1 with 0.46 and
                    ' 0.89. At inlet 0 it does not: code 7 gives the first group 0.11, against
                    ' 0.12 for code 5.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.11
                                    Case 2, 8, 11
                                        f_R_VK = 0.1
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.46
                                    Case 2, 8, 11
                                        f_R_VK = 0.89
                                End Select
                        End Select
                End Select
            ' Climate table 7: with inlet condition 0, the first group gets only 0.09 to 0.10, the
            ' lowest first-group values at that inlet condition. With inlet condition 1, the
            ' groups run from 0.36 to 0.38 and from 0.70 to 0.72.
            Case 7
                ' At inlet 1, table 7 is close to table 5. Its first group is 0.01 higher for
                ' codes 2, 5, 6 and 7 and equal for code 3. Its second group matches table 5
                ' except for code 7 (0.72 against 0.71).
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 7, control 1, inlet 0, type 10 returns 0.09
                                        ' and type 11 returns 0.08. The gap between the groups is
                                        ' only 0.01.
                                        f_R_VK = 0.09
                                    Case 2, 8, 11
                                        f_R_VK = 0.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    ' At inlet 1, control code 2 of table 7 gives 0.36 and 0.70. The second group
                    ' is about 1.94 times the first (0.70 / 0.36).
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.09
                                    Case 2, 8, 11
                                        f_R_VK = 0.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.36
                                    Case 2, 8, 11
                                        f_R_VK = 0.7
                                End Select
                        End Select
                    ' At inlet 0, control code 3 lifts the first group of table 7 to 0.10. Control
                    ' code 4 matches it, and control codes 1, 2, 5 and 7 stay at 0.09.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.1
                                    Case 2, 8, 11
                                        f_R_VK = 0.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.38
                                    Case 2, 8, 11
                                        f_R_VK = 0.72
                                End Select
                        End Select
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 7, control 4, inlet 0, type 7 returns 0.10
                                        ' from the literal 0.1 here. Type 8 returns 0.08.
                                        f_R_VK = 0.1
                                    Case 2, 8, 11
                                        f_R_VK = 0.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    ' At inlet 1, control codes 5 and 6 of table 7 share the pair 0.37 and 0.71.
                    ' Control code 7 keeps 0.37 but raises the second group to 0.72.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.09
                                    Case 2, 8, 11
                                        f_R_VK = 0.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.37
                                    Case 2, 8, 11
                                        f_R_VK = 0.71
                                End Select
                        End Select
                    ' Trace: table 7, control 6, inlet 1, type 1 returns 0.37. With inlet 0 the
                    ' same call returns 0.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.37
                                    Case 2, 8, 11
                                        f_R_VK = 0.71
                                End Select
                        End Select
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.09
                                    Case 2, 8, 11
                                        f_R_VK = 0.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.37
                                    Case 2, 8, 11
                                        ' Trace: table 7, control 7, inlet 1, type 8 returns 0.72.
                                        ' That equals control code 3 in this table but not control
                                        ' codes 5 or 6, which give 0.71.
                                        f_R_VK = 0.72
                                End Select
                        End Select
                End Select
            ' Climate table 8: with inlet condition 1, the second group uses the same band as
            ' table 3, 0.73 to 0.76. The first group is slightly lower than in table 3, at 0.39 to
            ' 0.42. The inlet 0 values are close to table 3 but not identical, so the two blocks
            ' cannot be shared.
            Case 8
                ' At inlet 1, table 8's second group equals table 3's for every control code:
                ' 0.73, 0.76, 0.75, 0.75 and 0.75. The first group is 0.01 or 0.02 lower than in
                ' table 3.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 8, control 1, inlet 0, type 1 returns 0.12,
                                        ' which is 0.01 below the same call for table 3. Control
                                        ' codes 1 and 4 are the only inlet 0 entries where tables
                                        ' 3 and 8 differ.
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 8, control 2, inlet 1, type 7 returns 0.39
                                        ' and type 8 returns 0.73.
                                        f_R_VK = 0.39
                                    Case 2, 8, 11
                                        f_R_VK = 0.73
                                End Select
                        End Select
                    ' Control code 3 gives table 8's largest inlet 1 pair, 0.42 and 0.76. At inlet
                    ' 0 it ties control code 4 with 0.13 and 0.09.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.13
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.42
                                    Case 2, 8, 11
                                        f_R_VK = 0.76
                                End Select
                        End Select
                    ' Trace: table 8, control 4, inlet 0, type 10 returns 0.13. The same call for
                    ' table 3 returns 0.14.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.13
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    ' At inlet 1, control codes 5 and 6 of table 8 share 0.41 and 0.75. Control
                    ' code 7 keeps 0.75 for the second group but lowers the first group to 0.40.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.41
                                    Case 2, 8, 11
                                        f_R_VK = 0.75
                                End Select
                        End Select
                    ' Trace: table 8, control 6, inlet 1, type 2 returns 0.75. With inlet 0 it
                    ' returns 0.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.41
                                    Case 2, 8, 11
                                        f_R_VK = 0.75
                                End Select
                        End Select
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 8, control 7, inlet 1, type 1 returns 0.40
                                        ' from the literal 0.4. Control code 2 with the same
                                        ' arguments returns 0.39.
                                        f_R_VK = 0.4
                                    Case 2, 8, 11
                                        f_R_VK = 0.75
                                End Select
                        End Select
                End Select
            ' Climate table 9: with inlet condition 1, the groups run from 0.37 to 0.40 and from
            ' 0.70 to 0.73. With inlet condition 0, the second group is 0.09 throughout.
            Case 9
                ' At inlet 0, table 9's first group matches table 5 for every control code, while
                ' its second group is 0.09 against 0.08. At inlet 1 its first group is 0.02 above
                ' table 5. Its second group equals table 5 for code 2 and is 0.01 higher for codes
                ' 3, 5, 6 and 7.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 9, control 1, inlet 0, type 7 returns 0.11.
                                        ' Table 9's inlet 0 entries equal table 4's for every
                                        ' control code, so the two tables differ only at inlet 1.
                                        f_R_VK = 0.11
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.11
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 9, control 2, inlet 1, type 10 returns 0.37
                                        ' and type 11 returns 0.70.
                                        f_R_VK = 0.37
                                    Case 2, 8, 11
                                        f_R_VK = 0.7
                                End Select
                        End Select
                    ' At inlet 0, control code 3 raises table 9's first group to 0.12, tied with
                    ' control code 4. At inlet 1 it gives 0.40 and 0.73.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.4
                                    Case 2, 8, 11
                                        f_R_VK = 0.73
                                End Select
                        End Select
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    ' At inlet 1, control codes 5, 6 and 7 of table 9 all give 0.38 and 0.72.
                    ' Codes 5 and 7 also match at inlet 0 with 0.11 and 0.09, so here those two
                    ' return the same value for every inlet and type.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.11
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.38
                                    Case 2, 8, 11
                                        f_R_VK = 0.72
                                End Select
                        End Select
                    ' Trace: table 9, control 6, inlet 0, type 1 returns 0. With inlet 1 it
                    ' returns 0.38.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.38
                                    Case 2, 8, 11
                                        f_R_VK = 0.72
                                End Select
                        End Select
                    ' Trace: table 9, control 7, inlet 0, type 2 returns 0.09. With inlet 1 it
                    ' returns 0.72.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.11
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.38
                                    Case 2, 8, 11
                                        f_R_VK = 0.72
                                End Select
                        End Select
                End Select
            ' Climate table 10: this is the one table where the two groups are nearly equal at
            ' inlet condition 1, for example 0.40 against 0.43 for control code 2. In all other
            ' tables the second group is roughly 1.6 to 2.2 times the first. With inlet condition
            ' 0, the first group is high here (0.15 to 0.16) and the second group is low (0.08).
            Case 10
                ' For every control code with a factor, table 10's second group is 0.08 at inlet 0
                ' and 0.43 or 0.44 at inlet 1. In this table that group's factor barely changes
                ' with the control code.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 10, control 1, inlet 0, type 1 returns 0.16
                                        ' and type 2 returns 0.08. The first group is twice the
                                        ' second here, as it is for control codes 3 and 4. Codes
                                        ' 2, 5 and 7 give 0.15 against 0.08.
                                        f_R_VK = 0.16
                                    Case 2, 8, 11
                                        f_R_VK = 0.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.15
                                    Case 2, 8, 11
                                        f_R_VK = 0.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 10, control 2, inlet 1, type 10 returns
                                        ' 0.40 and type 11 returns 0.43.
                                        f_R_VK = 0.4
                                    Case 2, 8, 11
                                        f_R_VK = 0.43
                                End Select
                        End Select
                    ' At inlet 1, control code 3 gives 0.42 and 0.44 in table 10. Only control
                    ' code 6 shares the second group's 0.44 in this table.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.16
                                    Case 2, 8, 11
                                        f_R_VK = 0.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.42
                                    Case 2, 8, 11
                                        f_R_VK = 0.44
                                End Select
                        End Select
                    ' At inlet 0 in table 10, control codes 1, 3 and 4 share 0.16 for the first
                    ' group, while codes 2, 5 and 7 share 0.15.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.16
                                    Case 2, 8, 11
                                        f_R_VK = 0.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    ' At inlet 1, control code 5 of table 10 gives 0.41 and 0.43. Control code 6
                    ' keeps 0.41 but gives the second group 0.44.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.15
                                    Case 2, 8, 11
                                        f_R_VK = 0.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.41
                                    Case 2, 8, 11
                                        f_R_VK = 0.43
                                End Select
                        End Select
                    ' Trace: table 10, control 6, inlet 1, type 8 returns 0.44. With inlet 0 it
                    ' returns 0.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.41
                                    Case 2, 8, 11
                                        f_R_VK = 0.44
                                End Select
                        End Select
                    ' Control code 7 of table 10 matches control code 2 at every entry: 0.15 and
                    ' 0.08 at inlet 0, 0.40 and 0.43 at inlet 1.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.15
                                    Case 2, 8, 11
                                        f_R_VK = 0.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.4
                                    Case 2, 8, 11
                                        f_R_VK = 0.43
                                End Select
                        End Select
                End Select
            ' Climate table 11: with inlet condition 1, the second group runs from 0.81 to 0.83
            ' and the first from 0.40 to 0.43. These values are close to table 15 but differ by
            ' 0.01 to 0.02 in most entries.
            Case 11
                ' At inlet 0, table 11 splits into two sets. Control codes 1, 3 and 4 use a second
                ' group of 0.10. Codes 2, 5 and 7 use 0.09, with a first group of 0.12.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 11, control 1, inlet 0, type 1 returns
                                        ' 0.13, while table 15 returns 0.12 for the same call.
                                        ' Control code 1 is the only code whose inlet 0 pair
                                        ' differs between tables 11 and 15.
                                        f_R_VK = 0.13
                                    Case 2, 8, 11
                                        f_R_VK = 0.1
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 11, control 2, inlet 1, type 7 returns 0.40
                                        ' and type 8 returns 0.81, slightly more than twice as
                                        ' much (0.81 / 0.40 = 2.025).
                                        f_R_VK = 0.4
                                    Case 2, 8, 11
                                        f_R_VK = 0.81
                                End Select
                        End Select
                    ' At inlet 1, control code 3 gives 0.43 and 0.83 in table 11. Table 15 gives
                    ' 0.45 and 0.85 for the same code, 0.02 higher in both groups.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.13
                                    Case 2, 8, 11
                                        f_R_VK = 0.1
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.43
                                    Case 2, 8, 11
                                        f_R_VK = 0.83
                                End Select
                        End Select
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 11, control 4, inlet 0, type 1 returns
                                        ' 0.14, the largest inlet 0 value in this table. Type 11
                                        ' returns 0.10.
                                        f_R_VK = 0.14
                                    Case 2, 8, 11
                                        f_R_VK = 0.1
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    ' At inlet 1, control codes 5 and 6 of table 11 share 0.42 and 0.82. Control
                    ' code 7 keeps 0.82 and lowers the first group to 0.41.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.42
                                    Case 2, 8, 11
                                        f_R_VK = 0.82
                                End Select
                        End Select
                    ' Trace: table 11, control 6, inlet 1, type 2 returns 0.82. With inlet 0 it
                    ' returns 0.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.42
                                    Case 2, 8, 11
                                        f_R_VK = 0.82
                                End Select
                        End Select
                    ' At inlet 0, control code 7 of table 11 matches control code 5 with 0.12 and
                    ' 0.09. The two codes differ only in the first group at inlet 1.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.41
                                    Case 2, 8, 11
                                        f_R_VK = 0.82
                                End Select
                        End Select
                End Select
            ' Climate table 12: this table has the smallest inlet 0 factors. The first group gets
            ' 0.10 to 0.11 and the second 0.07 to 0.08. With inlet condition 1, the groups run
            ' from 0.32 to 0.35 and from 0.63 to 0.66.
            Case 12
                ' Table 12 holds the lowest inlet 1 first-group value of all tables, 0.32 for
                ' control code 2. Its inlet 0 second group is 0.07 for every code except control
                ' code 4, which gives 0.08.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 12, control 1, inlet 0, type 1 returns 0.10
                                        ' and type 2 returns 0.07. The literal 0.1 is that 0.10.
                                        f_R_VK = 0.1
                                    Case 2, 8, 11
                                        f_R_VK = 0.07
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.1
                                    Case 2, 8, 11
                                        f_R_VK = 0.07
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 12, control 2, inlet 1, type 10 returns
                                        ' 0.32 and type 11 returns 0.63. The 0.63 is the same
                                        ' value as control code 2 of table 2.
                                        f_R_VK = 0.32
                                    Case 2, 8, 11
                                        f_R_VK = 0.63
                                End Select
                        End Select
                    ' Control code 3 of table 12 keeps the inlet 0 pair of codes 1 and 2, 0.10 and
                    ' 0.07. At inlet 1 it gives 0.35 and 0.66.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.1
                                    Case 2, 8, 11
                                        f_R_VK = 0.07
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.35
                                    Case 2, 8, 11
                                        f_R_VK = 0.66
                                End Select
                        End Select
                    ' Control code 4 is the only code in table 12 whose inlet 0 pair is not 0.10
                    ' and 0.07. It gives 0.11 and 0.08.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.11
                                    Case 2, 8, 11
                                        f_R_VK = 0.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    ' At inlet 1, control codes 5 and 6 of table 12 share 0.34 and 0.65. At inlet
                    ' 0, code 5 gives 0.10 and 0.07 and code 6 gives 0.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.1
                                    Case 2, 8, 11
                                        f_R_VK = 0.07
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.34
                                    Case 2, 8, 11
                                        f_R_VK = 0.65
                                End Select
                        End Select
                    ' Trace: table 12, control 6, inlet 0, type 10 returns 0. With inlet 1 it
                    ' returns 0.34.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.34
                                    Case 2, 8, 11
                                        f_R_VK = 0.65
                                End Select
                        End Select
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.1
                                    Case 2, 8, 11
                                        f_R_VK = 0.07
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 12, control 7, inlet 1, type 1 returns 0.33
                                        ' and type 2 returns 0.66. The second group equals control
                                        ' code 3 here, while the first group is 0.02 lower.
                                        f_R_VK = 0.33
                                    Case 2, 8, 11
                                        f_R_VK = 0.66
                                End Select
                        End Select
                End Select
            ' Climate table 13: this table has the largest inlet 0 factors for both groups. The
            ' first group gets 0.15 to 0.17 and the second 0.13 to 0.14, so the gap between them
            ' is only 0.02 to 0.03. With inlet condition 1, the groups run from 0.47 to 0.49 and
            ' from 0.85 to 0.86.
            Case 13
                ' At inlet 1, table 13's second group is 0.85 or 0.86 for every control code with
                ' a factor. Its first group runs from 0.47 to 0.49 across codes 2, 3, 5, 6 and 7.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 13, control 1, inlet 0, type 7 returns 0.16
                                        ' and type 8 returns 0.13.
                                        f_R_VK = 0.16
                                    Case 2, 8, 11
                                        f_R_VK = 0.13
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.15
                                    Case 2, 8, 11
                                        f_R_VK = 0.13
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 13, control 2, inlet 1, type 7 returns 0.47
                                        ' and type 8 returns 0.85. The second group is about 1.81
                                        ' times the first.
                                        f_R_VK = 0.47
                                    Case 2, 8, 11
                                        f_R_VK = 0.85
                                End Select
                        End Select
                    ' Control code 3 gives 0.49 and 0.86 at inlet 1. The 0.49 is the highest
                    ' first-group value that any branch of this function returns.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.16
                                    Case 2, 8, 11
                                        f_R_VK = 0.13
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.49
                                    Case 2, 8, 11
                                        f_R_VK = 0.86
                                End Select
                        End Select
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 13, control 4, inlet 0, type 1 returns 0.17
                                        ' and type 2 returns 0.14. The 0.14 is 0.01 above the 0.13
                                        ' that every other inlet 0 entry of this table gives the
                                        ' second group.
                                        f_R_VK = 0.17
                                    Case 2, 8, 11
                                        f_R_VK = 0.14
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    ' At inlet 1, control code 5 of table 13 gives 0.48 and 0.86. Control code 6
                    ' keeps 0.48 but gives 0.85. Control code 7 repeats 0.48 and 0.86.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.15
                                    Case 2, 8, 11
                                        f_R_VK = 0.13
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.48
                                    Case 2, 8, 11
                                        f_R_VK = 0.86
                                End Select
                        End Select
                    ' Trace: table 13, control 6, inlet 1, type 11 returns 0.85. With inlet 0 it
                    ' returns 0.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.48
                                    Case 2, 8, 11
                                        f_R_VK = 0.85
                                End Select
                        End Select
                    ' Control code 7 of table 13 matches control code 5 at every entry: 0.15 and
                    ' 0.13 at inlet 0, 0.48 and 0.86 at inlet 1.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.15
                                    Case 2, 8, 11
                                        f_R_VK = 0.13
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.48
                                    Case 2, 8, 11
                                        f_R_VK = 0.86
                                End Select
                        End Select
                End Select
            ' Climate table 14: with inlet condition 1, the groups run from 0.34 to 0.37 and from
            ' 0.68 to 0.70. With inlet condition 0, the second group is 0.09 for every control
            ' code that has a factor.
            Case 14
                ' At inlet 0, table 14 differs from table 4 only for control codes 2, 3 and 7,
                ' where its first group is 0.01 lower. Both tables use a second group of 0.09 at
                ' that inlet condition.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 14, control 1, inlet 0, type 10 returns
                                        ' 0.11 and type 11 returns 0.09.
                                        f_R_VK = 0.11
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.1
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 14, control 2, inlet 1, type 7 returns 0.34
                                        ' and type 8 returns 0.68, exactly twice as much. The 0.34
                                        ' equals control code 2 of table 4.
                                        f_R_VK = 0.34
                                    Case 2, 8, 11
                                        f_R_VK = 0.68
                                End Select
                        End Select
                    ' At inlet 1, control code 3 gives 0.37 and 0.70 in table 14. The literal 0.7
                    ' is that 0.70.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.11
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.37
                                    Case 2, 8, 11
                                        f_R_VK = 0.7
                                End Select
                        End Select
                    ' Control code 4 gives table 14's largest inlet 0 first-group value, 0.12.
                    ' Codes 1, 3 and 5 give 0.11, and codes 2 and 7 give 0.10.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    ' At inlet 1, control codes 5 and 6 of table 14 share 0.35 and 0.69. Control
                    ' code 7 keeps 0.35 and raises the second group to 0.70.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.11
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.35
                                    Case 2, 8, 11
                                        f_R_VK = 0.69
                                End Select
                        End Select
                    ' Trace: table 14, control 6, inlet 1, type 1 returns 0.35. With inlet 0 it
                    ' returns 0.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.35
                                    Case 2, 8, 11
                                        f_R_VK = 0.69
                                End Select
                        End Select
                    ' Control code 7 of table 14 matches control code 2 at inlet 0 with 0.10 and
                    ' 0.09. It does not match at inlet 1, where code 2 gives 0.34 and 0.68 and
                    ' code 7 gives 0.35 and 0.70.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.1
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.35
                                    Case 2, 8, 11
                                        f_R_VK = 0.7
                                End Select
                        End Select
                End Select
            ' Climate table 15: with inlet condition 1, the groups run from 0.42 to 0.45 and from
            ' 0.83 to 0.85. With inlet condition 0, the first group varies from 0.12 to 0.14,
            ' while the second is 0.09 or 0.10.
            Case 15
                ' At inlet 1, table 15 is 0.02 above table 11 in both groups for control codes 2
                ' and 3. For codes 5, 6 and 7 its first group is 0.01 or 0.02 higher and its
                ' second group is 0.03 higher.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 15, control 1, inlet 0, type 10 returns
                                        ' 0.12 and type 11 returns 0.09.
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace: table 15, control 2, inlet 1, type 1 returns 0.42
                                        ' and type 2 returns 0.83.
                                        f_R_VK = 0.42
                                    Case 2, 8, 11
                                        f_R_VK = 0.83
                                End Select
                        End Select
                    ' At inlet 1, control code 3 gives 0.45 and 0.85, the first-group maximum of
                    ' table 15. At inlet 0 it gives 0.13 and 0.10.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.13
                                    Case 2, 8, 11
                                        f_R_VK = 0.1
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.45
                                    Case 2, 8, 11
                                        f_R_VK = 0.85
                                End Select
                        End Select
                    ' Control code 4 gives 0.14 and 0.10 at inlet 0, the largest inlet 0 pair in
                    ' table 15.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.14
                                    Case 2, 8, 11
                                        f_R_VK = 0.1
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                        End Select
                    ' At inlet 1, control codes 5, 6 and 7 of table 15 share 0.43 and 0.85. Codes
                    ' 5 and 7 also share 0.12 and 0.09 at inlet 0, so those two return the same
                    ' value for every inlet and type.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.43
                                    Case 2, 8, 11
                                        f_R_VK = 0.85
                                End Select
                        End Select
                    ' Trace: table 15, control 6, inlet 0, type 2 returns 0. With inlet 1 it
                    ' returns 0.85.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0
                                    Case 2, 8, 11
                                        f_R_VK = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.43
                                    Case 2, 8, 11
                                        f_R_VK = 0.85
                                End Select
                        End Select
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.12
                                    Case 2, 8, 11
                                        f_R_VK = 0.09
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        f_R_VK = 0.43
                                    Case 2, 8, 11
                                        ' Trace: table 15, control 7, inlet 1, type 8 returns
                                        ' 0.85. For that type, control codes 3, 5 and 6 of this
                                        ' table return the same value.
                                        f_R_VK = 0.85
                                End Select
                        End Select
                End Select
            ' This catches every climate table code other than 2 to 15, including 1, 0, negative
            ' and non-integral values. The assignment only restates the starting value of f_R_VK.
            ' The inner levels have no Case Else and rely on that starting value instead.
            Case Else
                ' Setting the value here only repeats the starting value. Removing the line would
                ' not change any result, as long as f_R_VK keeps its starting value of 0.
                f_R_VK = 0
        End Select
        ' The result is a Single, so a table entry like 0.12 comes back as the nearest Single
        ' value rather than exactly 0.12. A caller that widens it to Double and tests it for
        ' equality against a Double literal such as 0.12 will not get a match.
        Return f_R_VK
    End Function

End Class
