Option Explicit On
Imports DLL_Structure
Partial Public Class Class_18599_7_2025
    Implements TP_System.DefinitionenTP

    ''' <summary>
    ''' Returns the average part-load value for one combination of four codes. All four arrive as
    ''' Single but are matched only against whole numbers. Klimakennwerttabelle picks one of the
    ''' tables 2 to 15, and Teillastregelung picks one of the rows 1 to 7. Kuehlwassereintritt is 0
    ''' or 1, and Kaeltemaschine_Art falls into one of two groups, 1/7/10 or 2/8/11. Any code
    ''' outside these sets, including a fraction such as 2.5, matches no Case and the result is 0.
    ''' So 0 stands for "no value" and is never a real factor; every nonzero result lies between
    ''' 0.48 and 2.04.
    ''' </summary>
    Function Anhang_A_Tabelle_1_bis_7_PLV_av(Klimakennwerttabelle As Single, Teillastregelung As Single, Kuehlwassereintritt As Single, Kaeltemaschine_Art As Single) As Single Implements TP_System.DefinitionenTP.Anhang_A_Tabelle_1_bis_7_PLV_av

        ' Each Case compares the Single code for exact equality with a whole number. A code built
        ' by arithmetic that lands on 1.9999999 instead of 2 misses every Case and silently
        ' returns 0, so callers must pass exact whole numbers. Only this outer Select has a Case
        ' Else. At the three inner levels an unmatched code leaves the return value at its initial
        ' 0, which reaches the same result by a different route. No Case falls through into the
        ' next, so each path assigns the result at most once.
        Select Case Klimakennwerttabelle
            ' Every table has the same layout: 7 rows × 2 inlet codes × 2 machine groups = 28
            ' slots. Six of them always hold 0: rows 1 and 4 with inlet 1, and row 6 with inlet 0.
            ' Tables 2 to 15 therefore hold 14 × 28 = 392 assignments with nothing shared between
            ' them, so a changed value must be entered in each table it applies to.
            Case 2
                ' Teillastregelung is matched as 1 to 7; 0, 8 or a fraction returns 0 here and in
                ' every other table.
                Select Case Teillastregelung
                    ' Trace for (2, 1, 0, 7): the outer Select enters Case 2, this Case 1 takes
                    ' row 1, the inlet Select takes Case 0, and 7 matches the 1/7/10 list, so the
                    ' function returns 0.92. With (2, 1, 0, 3) the path is the same down to the
                    ' innermost Select. There 3 matches no list, so no assignment runs and the
                    ' result stays at the default 0 of the Single return value.
                    Case 1
                        ' In row 1 the result depends on the table alone. With inlet 0 both
                        ' machine groups carry the same value (0.92 here, 0.92 to 0.95 across all
                        ' tables), and with inlet 1 both yield 0.
                        Select Case Kuehlwassereintritt
                            ' Kuehlwassereintritt is a two-way switch, 0 or 1; any other value,
                            ' for example 2, returns 0 for every table and row.
                            Case 0
                                ' Machine types 1, 7 and 10 share one value, and 2, 8 and 11 share
                                ' another. Any other type code, for example 3 or 9, matches
                                ' neither and returns 0. Adding a type means adding it to the
                                ' matching Case in all 196 inner Selects: 14 tables × 7 rows × 2
                                ' inlet codes.
                                Select Case Kaeltemaschine_Art
                                    ' Codes 1, 7 and 10 share one Case in every inner Select of
                                    ' the function, so no table, row or inlet code can give them
                                    ' different factors. Giving one of them its own value means
                                    ' splitting this list in every inner Select where it appears,
                                    ' not only here.
                                    Case 1, 7, 10
                                        ' The literals are Double and are stored into a Single
                                        ' result, so 0.92 comes back as the nearest Single, about
                                        ' 0.9200000167. Compare results with a tolerance, not with
                                        ' =.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                    ' The two type lists have no code in common, so at most one of
                                    ' the two Cases can match. Swapping their order therefore
                                    ' changes no result.
                                    Case 2, 8, 11
                                        ' Both groups get the same literal in row 1. So here the
                                        ' type code only decides between the factor and 0: a
                                        ' listed type gets 0.92, and an unlisted one such as 5
                                        ' gets 0.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                End Select
                            ' Row 1 has no figure for inlet 1. The 0 written here is
                            ' indistinguishable from the "unknown code" result, so a caller cannot
                            ' tell an empty slot from a wrong input.
                            Case 1
                                ' Both branches of this Select yield 0, which is also what an
                                ' unlisted type produces. In row 1 with inlet 1 the type code
                                ' therefore has no effect on the result.
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Assigning 0 here gives the same result as leaving the
                                        ' return value untouched, because nothing earlier on this
                                        ' path writes to it and it starts at 0.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    ' Row 2 with inlet 1 exceeds 1 in every table (1.54 and 1.74 here), so the
                    ' factor is not limited to 0..1 and must not be clamped to it.
                    Case 2
                        ' In every table row 2 has the largest inlet-0 factors of all rows, 1.17
                        ' to 1.36 across the tables. With inlet 0 no other row goes above 1.1, so
                        ' a row-2 inlet-0 entry below that level is out of pattern.
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' With inlet 0 the 1/7/10 value is 0.03 to 0.07 above the
                                        ' 2/8/11 value across the tables. Here the gap is 1.31 −
                                        ' 1.26 = 0.05; table 7 has the widest gap (0.07) and table
                                        ' 10 the narrowest (0.03).
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.31
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.26
                                End Select
                            ' Inlet 1 raises the factor against inlet 0 in this row: 1.31 → 1.54
                            ' for types 1/7/10 and 1.26 → 1.74 for types 2/8/11.
                            Case 1
                                ' In every table the row-2 inlet-1 value for types 1/7/10 lies
                                ' 0.21 to 0.24 above the inlet-0 value of the same group. Here
                                ' 1.54 − 1.31 = 0.23, table 13 has 0.21 and table 12 has 0.24. A
                                ' new entry outside that band breaks the pattern of the other
                                ' tables.
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.54
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.74
                                End Select
                        End Select
                    ' In rows 2, 3 and 5 the order of the machine groups flips with the inlet
                    ' code. With inlet 0, types 1/7/10 are higher (0.82 against 0.79 here). With
                    ' inlet 1, types 2/8/11 are higher (1.09 against 0.96). This holds in every
                    ' table and gives a quick check for a mistyped entry.
                    Case 3
                        ' With inlet 0, row 3 stays below 1 in every table, from 0.72 (table 7) to
                        ' 0.92 (table 10). Rows 1 and 4 are also below 1 with inlet 0, while rows
                        ' 2 and 7 are above 1 in every table.
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Trace for (2, 3, 0, 10): table 2, row 3, inlet 0 and the
                                        ' 1/7/10 list give 0.82. The same codes with type 11 give
                                        ' 0.79, and with inlet 1 they give 0.96.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.82
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.79
                                End Select
                            ' With inlet 1, row 3 is where the factors cross 1. The 1/7/10 value
                            ' stays below 1 in every table except table 10 (1.09). The 2/8/11
                            ' value stays at or above 1 in every table except tables 6 and 7 (0.99
                            ' and 0.98).
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.96
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.09
                                End Select
                        End Select
                    ' Row 4 carries the smallest factors in each table (0.56 here, 0.48 in table
                    ' 7). Like row 1, it has the same value for both machine groups with inlet 0
                    ' and 0 with inlet 1.
                    Case 4
                        ' Trace for (2, 4, 1, 8) and (2, 4, 2, 8): both return 0. The first gets
                        ' it from the explicit assignment under inlet Case 1. The second gets it
                        ' because 2 matches no inlet Case, so the return value is never assigned.
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Although both listed groups share 0.56 in row 4, an
                                        ' unlisted type such as 3 or 9 still returns 0 and not
                                        ' 0.56. The row value only applies once the type is one of
                                        ' the six listed codes.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.56
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.56
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    ' Row 5 with inlet 1 shows the widest gap between the machine groups, here
                    ' 1.19 against 1.79. In this slot the 2/8/11 value is the higher one in every
                    ' table.
                    Case 5
                        ' Trace for (2, 5, 0, 2): row 5, inlet 0 and the 2/8/11 list give 0.97.
                        ' With inlet 0 the 1/7/10 value of row 5 reaches 1 or more only in tables
                        ' 2 (1.01), 10 (1.09), 11 (1), 13 (1.02) and 14 (1). Elsewhere it lies
                        ' between 0.92 and 0.99.
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.01
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.97
                                End Select
                            ' Within row 5 with inlet 1, the 2/8/11 value is roughly 1.39 to 1.57
                            ' times the 1/7/10 value across the tables. Here 1.79 / 1.19 ≈ 1.50;
                            ' table 10 gives 2.04 / 1.3 ≈ 1.57 and table 13 gives 1.66 / 1.19 ≈
                            ' 1.39.
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Against inlet 0, the 1/7/10 value of row 5 rises by 1.19
                                        ' − 1.01 = 0.18 here. That rise is 0.16 to 0.21 across the
                                        ' tables, while the 2/8/11 value jumps much further, here
                                        ' by 1.79 − 0.97 = 0.82.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.19
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.79
                                End Select
                        End Select
                    ' Row 6 mirrors rows 1 and 4. Inlet 0 yields 0 for both groups, and only inlet
                    ' 1 has factors, ranging from 1.12 to 1.51 across the tables.
                    Case 6
                        ' Among the seven rows, inlet 0 returns 0 only in row 6, while inlet 1
                        ' returns 0 in rows 1 and 4. So per table, inlet 0 has factors in six rows
                        ' and inlet 1 in five.
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                            ' For row 6 with inlet 1, the 2/8/11 value exceeds the 1/7/10 value in
                            ' every table. The gap runs from 0.09 (tables 6 and 13) to 0.23 (table
                            ' 10); here it is 1.37 − 1.21 = 0.16.
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.21
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.37
                                End Select
                        End Select
                    ' Row 7 stays in a narrow band across all tables: inlet 0 gives 1.03 to 1.10
                    ' and inlet 1 gives 1.27 to 1.47. Unlike rows 2, 3 and 5, the 2/8/11 value
                    ' here is never below the 1/7/10 value even with inlet 0, so the flip check
                    ' does not apply to this row.
                    Case 7
                        ' With inlet 0 the row-7 gap between the machine groups is 0 to 0.03
                        ' across the tables. Here it is 1.09 − 1.07 = 0.02, second only to table
                        ' 10's 0.03; tables 6 and 7 have no gap at all.
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.07
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.09
                                End Select
                            ' With inlet 1, the row-7 2/8/11 value exceeds the 1/7/10 value by
                            ' 0.03 (table 6) to 0.19 (table 10); here 1.46 − 1.35 = 0.11. The
                            ' 1/7/10 value with inlet 1 also lies 0.22 to 0.29 above its inlet-0
                            ' value; here 1.35 − 1.07 = 0.28.
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.35
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.46
                                End Select
                        End Select
                End Select
            ' Every slot in table 3 is equal to table 2 or lower by at most 0.06; the largest gap
            ' is row 5, inlet 1, types 2/8/11 (1.79 against 1.73). Example: row 3, inlet 0, type
            ' 10 returns 0.8.
            Case 3
                ' Trace for (3, 2, 1, 8): Case 3, row 2, inlet 1 and the 2/8/11 list give 1.71.
                ' With row 3 and the same other codes the result is 1.05. The function reads and
                ' writes no field of the class, so repeated calls with the same four codes return
                ' the same value.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Row 2 here is 0.01 below table 2 for both groups with
                                        ' inlet 0 (1.3/1.25 against 1.31/1.26). With inlet 1 it is
                                        ' 0.01 and 0.03 below (1.53/1.71 against 1.54/1.74). The
                                        ' literal 1.3 gives the same Single as 1.30.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.3
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.25
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.53
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.71
                                End Select
                        End Select
                    ' With inlet 0, types 1/7/10 get 0.8 and 2/8/11 get 0.77; the same pair
                    ' appears in tables 5 and 8.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.8
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.77
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.94
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.05
                                End Select
                        End Select
                    ' Row 4 gives 0.55 here, between table 2's 0.56 and the 0.54 of tables 5, 8,
                    ' 11 and 14. No other table uses 0.55 in this row.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.55
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.55
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    ' Row 5 of table 3 matches table 8 in all four slots: 0.99/0.95 with inlet 0
                    ' and 1.16/1.73 with inlet 1. Table 5 has the same inlet-0 pair but differs
                    ' with inlet 1 (1.17/1.75).
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.99
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.95
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.16
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.73
                                End Select
                        End Select
                    ' Row 6 here (1.19/1.33 with inlet 1) is identical to table 8. Tables 5 and 11
                    ' keep 1.19 for types 1/7/10 but give 1.34 and 1.32 for types 2/8/11.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.19
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.33
                                End Select
                        End Select
                    ' With inlet 0, row 7 gives 1.06/1.07, the same pair as tables 5 and 15. With
                    ' inlet 1 it differs from both: 1.33/1.43 here, against 1.34/1.44 in table 5
                    ' and 1.33/1.41 in table 15.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.06
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.07
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.33
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.43
                                End Select
                        End Select
                End Select
            ' Example for table 4: row 5, inlet 1, type 11 returns 1.66, and row 4 with inlet 0
            ' returns 0.52 for every listed type.
            Case 4
                ' Trace for (4, 3, 0, 2): table 4, row 3, inlet 0 and the 2/8/11 list give 0.75. A
                ' fractional table code such as 4.5 skips every outer Case and ends in Case Else
                ' with 0, even though tables 4 and 5 both exist.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    ' With inlet 0, row 2 gives 1.32/1.26. Tables 8 and 15 share both values, and
                    ' table 11 shares only the 1.32 for types 1/7/10.
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.32
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.26
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.54
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.72
                                End Select
                        End Select
                    ' Row 3 with inlet 0 (0.79/0.75) is identical in tables 4 and 6. With inlet 1
                    ' they part only in the 2/8/11 slot: 0.92/1.03 here against 0.92/0.99 in table
                    ' 6.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.79
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.75
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.03
                                End Select
                        End Select
                    ' 0.52 here is shared with tables 6 and 9 in the same slot. Table 7 goes lower
                    ' (0.48), and table 10 goes higher (0.76).
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.52
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.52
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    ' Row 5 with inlet 0 (0.96/0.92) is the same as in table 9. With inlet 1 this
                    ' table gives 1.12/1.66 and table 9 gives 1.13/1.69.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.96
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.12
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.66
                                End Select
                        End Select
                    ' Row 6 with inlet 1 gives 1.16/1.29. The 1.16 for types 1/7/10 recurs in
                    ' tables 9 and 12, and the 1.29 for types 2/8/11 recurs in table 15.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.16
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.29
                                End Select
                        End Select
                    ' Trace for (4, 7, 1, 10): row 7, inlet 1 and the 1/7/10 list give 1.32. With
                    ' inlet 0 the groups are only 0.01 apart here (1.04 against 1.05).
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.04
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.05
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.32
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.41
                                End Select
                        End Select
                End Select
            ' Table 5 agrees with table 3 in row 1 and in row 3 with inlet 0, but differs
            ' elsewhere by 0.01 or 0.02. A shared block for both tables would change results.
            Case 5
                ' Trace for (5, 7, 1, 10): table 5, row 7, inlet 1 and the 1/7/10 list give 1.34.
                ' With Kuehlwassereintritt 0 the result becomes 1.06. A Single negative zero
                ' compares equal to 0 and takes that same inlet-0 branch.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    ' Row 2 with inlet 0 (1.31/1.25) differs from table 9 (1.31/1.26) only in the
                    ' 2/8/11 slot. With inlet 1 (1.54/1.73) the two tables agree.
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.31
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.25
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.54
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.73
                                End Select
                        End Select
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.8
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.77
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.95
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.06
                                End Select
                        End Select
                    ' Row 4 with inlet 0 gives 0.54, a value shared with tables 8, 11 and 14.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.54
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.54
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.99
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.95
                                End Select
                            ' Row 5, inlet 1, types 2/8/11 returns 1.75 here, against 1.73 in
                            ' table 3 and 1.79 in table 2.
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.17
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.75
                                End Select
                        End Select
                    ' Row 6 with inlet 1 gives 1.19/1.34. No other table uses 1.34 for types
                    ' 2/8/11 in this slot, while 1.19 for types 1/7/10 also appears in tables 3, 8
                    ' and 11.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.19
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.34
                                End Select
                        End Select
                    ' Row 7 of table 5 matches tables 3 and 15 with inlet 0 (1.06/1.07) and table
                    ' 8 with inlet 1 (1.34/1.44), though no single other table matches it in both.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.06
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.07
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.34
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.44
                                End Select
                        End Select
                End Select
            ' Table 6 holds the lowest row-5 inlet-1 value for types 2/8/11 across all tables
            ' (1.55). It is also one of only two tables where row 7 with inlet 0 gives both
            ' machine groups the same value, 1.04.
            Case 6
                ' Trace for (6, 7, 0, 8): table 6, row 7, inlet 0 and the 2/8/11 list give 1.04,
                ' the same value type 1 would get. Type 9 with the same other codes gives 0.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.31
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.26
                                End Select
                            ' 1.65 for types 2/8/11 is the second-lowest row-2 inlet-1 value
                            ' across the tables, after 1.63 in table 13.
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.53
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.65
                                End Select
                        End Select
                    ' With inlet 1, row 3 gives 0.92/0.99. Only here and in table 7 does the
                    ' 2/8/11 value of this slot stay below 1.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.79
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.75
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.99
                                End Select
                        End Select
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.52
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.52
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    ' Row 5 with inlet 0 (0.95/0.91) matches table 12 exactly. With inlet 1 the
                    ' two tables differ strongly in the 2/8/11 slot, 1.55 here against 1.72 there.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.95
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.91
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.11
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.55
                                End Select
                        End Select
                    ' Row 6 with inlet 1 sits at the low end across the tables. Its 1.23 for types
                    ' 2/8/11 is the lowest in that slot, and its 1.14 for types 1/7/10 is second
                    ' lowest after table 7's 1.12.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.14
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.23
                                End Select
                        End Select
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.04
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.04
                                End Select
                            ' Row 7 with inlet 1 has the narrowest gap between the groups of all
                            ' tables, 1.34 − 1.31 = 0.03.
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.31
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.34
                                End Select
                        End Select
                End Select
            ' Table 7 starts row 1 at 0.93 instead of 0.92 and holds the smallest nonzero value of
            ' the whole lookup in row 4.
            Case 7
                ' Trace for (7, 2, 1, 11): table 7, row 2, inlet 1 and the 2/8/11 list give 1.73.
                ' With Teillastregelung 8 the row Select finds no match and the result is 0,
                ' although table 7 itself exists.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.93
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.93
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    ' With inlet 0, row 2 shows the widest gap between the groups of all tables,
                    ' 1.34 − 1.27 = 0.07.
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.34
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.27
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.57
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.73
                                End Select
                        End Select
                    ' Row 3 in table 7 holds the lowest value across the tables in all four slots:
                    ' 0.76/0.72 with inlet 0 and 0.89/0.98 with inlet 1.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.76
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.72
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.89
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.98
                                End Select
                        End Select
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 0.48 is the smallest nonzero factor anywhere in this
                                        ' function; a lower bound check on real results can use
                                        ' it.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.48
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.48
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    ' Row 5 is the lowest across the tables in three slots here: 0.92/0.88 with
                    ' inlet 0 and 1.08 for types 1/7/10 with inlet 1. Only its 2/8/11 inlet-1
                    ' value, 1.58, is above another table (table 6's 1.55).
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.88
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.08
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.58
                                End Select
                        End Select
                    ' Row 6 with inlet 1 gives 1.12 for types 1/7/10, the lowest in that slot
                    ' across the tables. It gives 1.24 for types 2/8/11, just above table 6's
                    ' 1.23.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.12
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.24
                                End Select
                        End Select
                    ' As in table 6, row 7 with inlet 0 gives both machine groups the same value
                    ' here, 1.03.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.03
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.03
                                End Select
                            ' Row 7 with inlet 1 gives 1.31/1.38. The 1.31 for types 1/7/10 is
                            ' shared only with table 6, and 1.38 for types 2/8/11 also appears in
                            ' table 13.
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.31
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.38
                                End Select
                        End Select
                End Select
            ' Table 8 differs from table 5 by at most 0.02 per slot (row 5, inlet 1, types 2/8/11:
            ' 1.73 against 1.75). Example: row 6, inlet 1, type 1 returns 1.19.
            Case 8
                ' Trace for (8, 1, 0, 2): table 8, row 1 and inlet 0 give 0.93 for any listed
                ' type. Row 1 is 0.92 only in tables 2, 3, 4, 5, 6, 9 and 10; tables 7, 8, 11, 12
                ' and 15 have 0.93.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.93
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.93
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.32
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.26
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.55
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.73
                                End Select
                        End Select
                    ' Row 3 of table 8 repeats table 3 in all four slots (0.8/0.77 and 0.94/1.05).
                    ' The two tables still differ in rows 1, 2, 4 and 7, so neither can stand in
                    ' for the other.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.8
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.77
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.94
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.05
                                End Select
                        End Select
                    ' Row 4 with inlet 0 gives 0.54, like table 5, where table 3 gives 0.55.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.54
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.54
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    ' Row 5 matches table 3 in all four slots (0.99/0.95 and 1.16/1.73), and so
                    ' does row 6 (1.19/1.33 with inlet 1).
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.99
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.95
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.16
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.73
                                End Select
                        End Select
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.19
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.33
                                End Select
                        End Select
                    ' With inlet 0, row 7 (1.07/1.08) lies 0.01 above tables 3 and 5 in both
                    ' slots. With inlet 1 (1.34/1.44) it matches table 5.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.07
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.34
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.44
                                End Select
                        End Select
                End Select
            ' Example for table 9: row 3, inlet 1, type 2 returns 1.03, and row 4 with inlet 0
            ' returns 0.52, the same as tables 4 and 6.
            Case 9
                ' Trace for (9, 6, 1, 7): table 9, row 6, inlet 1 and the 1/7/10 list give 1.16,
                ' and with inlet 0 the same codes give 0. A NaN code compares unequal to every
                ' Case value. NaN for the table therefore ends in Case Else, and NaN for any inner
                ' code leaves the default 0.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    ' Row 2 with inlet 0 (1.31/1.26) appears identically in tables 2 and 6. With
                    ' inlet 1 this table gives 1.54/1.73, the same pair as table 5.
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.31
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.26
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.54
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.73
                                End Select
                        End Select
                    ' Row 3 matches table 12 with inlet 0 (0.78/0.75) and table 4 with inlet 1
                    ' (0.92/1.03).
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.78
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.75
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.03
                                End Select
                        End Select
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.52
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.52
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    ' Row 5 with inlet 1 gives 1.13/1.69. The ratio 1.69 / 1.13 ≈ 1.50 sits inside
                    ' the band of about 1.39 to 1.57 that this slot shows across the tables.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.96
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.13
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.69
                                End Select
                        End Select
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.16
                                    Case 2, 8, 11
                                        ' The 1.3 for types 2/8/11 in row 6 equals table 13's
                                        ' value in the same slot. The literal gives the same
                                        ' Single as 1.30.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.3
                                End Select
                        End Select
                    ' With inlet 0, row 7 (1.05/1.06) equals table 12. With inlet 1 this table
                    ' gives 1.33/1.42 and table 12 gives 1.34/1.46.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.05
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.06
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.33
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.42
                                End Select
                        End Select
                End Select
            ' Table 10 deviates most from the other tables. It has the lowest row-2 inlet-0 values
            ' (1.2 and 1.17) and the highest row-3 inlet-0 values (0.92 and 0.9). Its row-4 value
            ' (0.76) and its row-5 and row-6 inlet-1 values are also the highest, so values copied
            ' from a neighbouring table would be wrong here.
            Case 10
                ' Trace for (10, 5, 1, 2): table 10, row 5, inlet 1 and the 2/8/11 list give 2.04.
                ' With type 1 the same path gives 1.3.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    ' With inlet 0 this row is 0.11 to 0.16 below the other tables, where row 2
                    ' starts at 1.24 or more.
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.2
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.17
                                End Select
                            ' With inlet 1, row 2 gives 1.43 for types 1/7/10, the lowest in that
                            ' slot; the other tables lie between 1.51 and 1.59. The 2/8/11 value
                            ' of 1.69 is mid-range, so the gap of 0.26 is the widest row-2 inlet-1
                            ' gap of all tables.
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.43
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.69
                                End Select
                        End Select
                    ' With inlet 1, row 3 here gives 1.09/1.29, the highest values in both slots
                    ' across the tables.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.9
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.09
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.29
                                End Select
                        End Select
                    ' Row 4 gives 0.76, which is 0.16 above the next-highest table, table 13 with
                    ' 0.6.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.76
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.76
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    ' With inlet 0, row 5 gives 1.09/1.06, the highest in both slots. This is also
                    ' the only table where the 2/8/11 value of that slot is above 1.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.09
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.06
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.3
                                    Case 2, 8, 11
                                        ' 2.04 is the largest value anywhere in this function; any
                                        ' range check on the result needs an upper bound of at
                                        ' least this.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 2.04
                                End Select
                        End Select
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                            ' With inlet 1, row 6 gives 1.28/1.51, the highest values in both
                            ' slots across the tables.
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.28
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.51
                                End Select
                        End Select
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.05
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.08
                                End Select
                            ' Row 7, inlet 1, types 1/7/10 returns 1.27 here, the lowest in that
                            ' slot across the tables, while types 2/8/11 get 1.46.
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.27
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.46
                                End Select
                        End Select
                End Select
            ' Example for table 11: row 2, inlet 1, type 7 returns 1.55. Row 5, inlet 0, type 1
            ' returns exactly 1.
            Case 11
                ' Trace for (11, 3, 0, 7): table 11, row 3, inlet 0 and the 1/7/10 list give 0.81.
                ' No other table uses 0.81 in that slot.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.93
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.93
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    ' With inlet 1, row 2 gives 1.55/1.71, the same pair as table 15. With inlet 0
                    ' the two tables differ only in the 2/8/11 slot (1.27 against 1.26).
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.32
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.27
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.55
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.71
                                End Select
                        End Select
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.81
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.78
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.95
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.05
                                End Select
                        End Select
                    ' Row 4 with inlet 0 gives 0.54, as in tables 5, 8 and 14.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.54
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.54
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' The integer literal 1 is stored as the Single 1, the
                                        ' same as 1.0 would be.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.95
                                End Select
                            ' With inlet 1, row 5 gives 1.17/1.7. The 1.17 for types 1/7/10 also
                            ' appears in table 5, and the literal 1.7 gives the same Single as
                            ' 1.70.
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.17
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.7
                                End Select
                        End Select
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.19
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.32
                                End Select
                        End Select
                    ' With inlet 0, row 7 gives 1.07/1.08, the same pair as tables 8 and 13.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.07
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.08
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.35
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.43
                                End Select
                        End Select
                End Select
            ' Table 12 holds the highest row-2 inlet-1 value for types 2/8/11 across the tables
            ' (1.79), matching table 2's row-5 inlet-1 value.
            Case 12
                ' Trace for (12, 4, 0, 1): table 12, row 4, inlet 0 and the 1/7/10 list give 0.51.
                ' The same codes with inlet 1 give 0.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.93
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.93
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.33
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.27
                                End Select
                            ' With inlet 1, row 2 gives 1.57 for types 1/7/10, the same as table
                            ' 7. Its gap to the 2/8/11 value, 1.79 − 1.57 = 0.22, is the second
                            ' widest in that slot after table 10.
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.57
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.79
                                End Select
                        End Select
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.78
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.75
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.05
                                End Select
                        End Select
                    ' Row 4 gives 0.51, the second lowest value in this row across the tables
                    ' after table 7's 0.48.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.51
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.51
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    ' With inlet 0, row 5 (0.95/0.91) matches table 6. With inlet 1 its 1.12 for
                    ' types 1/7/10 matches table 4.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.95
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.91
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.12
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.72
                                End Select
                        End Select
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.16
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.32
                                End Select
                        End Select
                    ' With inlet 1, row 7 gives 1.34/1.46. The 1.46 for types 2/8/11 is shared
                    ' with tables 2 and 10 and exceeded only by table 14's 1.47.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.05
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.06
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.34
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.46
                                End Select
                        End Select
                End Select
            ' Table 13 starts row 1 at 0.94 and has the second-highest row-4 value (0.6, after
            ' table 10). It also has the lowest row-2 inlet-1 value for types 2/8/11 (1.63).
            Case 13
                ' Trace for (13, 3, 1, 11): table 13, row 3, inlet 1 and the 2/8/11 list give
                ' 1.07.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.94
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.94
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.3
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.24
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.51
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.63
                                End Select
                        End Select
                    ' With inlet 0, row 3 gives 0.85/0.82, the second highest values in both slots
                    ' after table 10's 0.92/0.9.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.85
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.82
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.99
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.07
                                End Select
                        End Select
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.6
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.6
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    ' With inlet 0, row 5 gives 1.02/0.98. The 0.98 for types 2/8/11 is the second
                    ' highest in that slot after table 10's 1.06.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.02
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.98
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.19
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.66
                                End Select
                        End Select
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                            ' With inlet 1, row 6 gives 1.21/1.3. Its gap of 0.09 ties with table
                            ' 6 as the narrowest in this slot.
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.21
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.3
                                End Select
                        End Select
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.07
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.08
                                End Select
                            ' With inlet 1, row 7 gives 1.34/1.38. The gap of 0.04 is the second
                            ' narrowest in that slot after table 6's 0.03.
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.34
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.38
                                End Select
                        End Select
                End Select
            ' Table 14 has the highest values in row 1 (0.95), in row 2 with inlet 0 (1.36 and
            ' 1.3), and in row 7 with both inlet codes (1.09/1.1 and 1.38/1.47).
            Case 14
                ' Trace for (14, 2, 0, 11): table 14, row 2, inlet 0 and the 2/8/11 list give 1.3.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.95
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.95
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.36
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.3
                                End Select
                            ' With inlet 1, row 2 gives 1.59 for types 1/7/10, the highest in that
                            ' slot. For types 2/8/11 it gives 1.78, just below table 12's 1.79.
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.59
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.78
                                End Select
                        End Select
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.82
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.78
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.96
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.07
                                End Select
                        End Select
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.54
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.54
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    ' With inlet 0, row 5 gives exactly 1 for types 1/7/10, as table 11 does, and
                    ' 0.96 for types 2/8/11.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.96
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.18
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.74
                                End Select
                        End Select
                    ' With inlet 1, row 6 gives 1.21/1.35. The 1.21 for types 1/7/10 also appears
                    ' in tables 2 and 13.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.21
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.35
                                End Select
                        End Select
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.09
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.1
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.38
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.47
                                End Select
                        End Select
                End Select
            ' Table 15 is the last table code handled; 16 and above fall to Case Else and return
            ' 0. Example: row 5, inlet 1, type 8 returns 1.66.
            Case 15
                ' Trace for (15, 4, 1, 2): table 15 and row 4 lead to inlet Case 1, where the
                ' explicit assignment yields 0 for type 2.
                Select Case Teillastregelung
                    Case 1
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.93
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.93
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    ' With inlet 0, row 2 matches table 4 (1.32/1.26). Across all 28 slots, table
                    ' 15 stays within 0.02 of table 4.
                    Case 2
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.32
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.26
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.55
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.71
                                End Select
                        End Select
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.79
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.76
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.93
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.02
                                End Select
                        End Select
                    ' Row 4 gives 0.53, a value no other table uses in this row.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.53
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.53
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                        End Select
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.97
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.93
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.14
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.66
                                End Select
                        End Select
                    ' With inlet 1, row 6 gives 1.17/1.29. The 1.29 for types 2/8/11 matches table
                    ' 4, and the 1.17 is found in no other table's row 6.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.17
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.29
                                End Select
                        End Select
                    ' With inlet 0, row 7 gives 1.06/1.07, as tables 3 and 5 do. With inlet 1 it
                    ' gives 1.33/1.41, and the 1.41 for types 2/8/11 ties with table 4.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.06
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.07
                                End Select
                            Case 1
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.33
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.41
                                End Select
                        End Select
                End Select
            ' Table codes outside 2 to 15, including 0 and 1, end here. This is the only explicit
            ' 0 for an unknown code; unknown rows, inlet codes and machine types get their 0 from
            ' the unassigned return value instead. Changing the fallback here alone would
            ' therefore make unknown tables return something different from unknown rows or types.
            Case Else
                ' An invalid code is not reported, only mapped to 0. A caller that multiplies by
                ' the result gets 0. A caller that divides by it gets Infinity or NaN under Single
                ' arithmetic rather than an exception.
                Anhang_A_Tabelle_1_bis_7_PLV_av = 0
        End Select

    End Function


End Class
