' Maps four numeric codes to one tabulated Single value through a pure lookup that reads only its
' parameters and no instance state. Anhang_A_Tabelle_1_bis_7_PLV_av descends four nested Select
' Case levels. Klimakennwerttabelle picks one of fourteen blocks (codes 2 to 15), Teillastregelung
' picks one of seven rows (1 to 7), Kuehlwassereintritt picks one of two columns (0 or 1), and
' Kaeltemaschine_Art picks one of two code groups (1, 7, 10 or 2, 8, 11). Any code outside those
' sets ends at 0, through the outer Case Else or the initial Nothing. No setup or call order is
' needed.
Partial Public Class Class_18599_7_2018


    ''' <summary>
    ''' Returns the entry chosen by the four codes as a Single. The value is built by assigning to
    ''' the function name, which Visual Basic treats as the return variable, so whatever it holds
    ''' after the outer End Select is returned. Each Select Case runs only its first matching branch
    ''' and no Case list overlaps another, so a fully matched call performs exactly one leaf
    ''' assignment out of 14 × 7 × 2 × 2 = 392. Traces below are written as (Klimakennwerttabelle,
    ''' Teillastregelung, Kuehlwassereintritt, Kaeltemaschine_Art). "Row" means a Teillastregelung
    ''' case and "column" a Kuehlwassereintritt case.
    ''' </summary>
    Function Anhang_A_Tabelle_1_bis_7_PLV_av(
                                Klimakennwerttabelle As Single,
                                Teillastregelung As Single,
                                Kuehlwassereintritt As Single,
                                Kaeltemaschine_Art As Single) As Single

        ' Nothing assigned to a Single gives 0, so the result starts at 0. Only the outermost
        ' Select Case has a Case Else. When Teillastregelung, Kuehlwassereintritt or
        ' Kaeltemaschine_Art matches none of its cases, no further assignment happens and this 0
        ' is returned. Example: (2, 1, 0, 3) passes the first three levels, finds no case for 3
        ' and returns 0.
        Anhang_A_Tabelle_1_bis_7_PLV_av = Nothing

        ' The codes are Single, yet every Case compares them with whole-number literals by exact
        ' numeric equality. A code of 2 or 2.0 matches Case 2, but 2.5, or a value such as
        ' 6.9999995 left over from floating-point arithmetic, matches nothing. The lookup
        ' therefore succeeds only for exact integral values. The comment beside each Case pairs
        ' the code with a second number (2 with 25, 3 with 26, up to 11 with 34). Only the Case
        ' value takes part in the match.
        Select Case Klimakennwerttabelle
            ' Block for code 2. Trace: (2, 2, 1, 8) goes Case 2, Case 2, Case 1, then Case 2, 8,
            ' 11 and returns 1.74. The highest entry of this block is 1.79 (row 5, column 1, codes
            ' 2, 8, 11). The lowest nonzero entry is 0.56 (row 4, column 0).
            Case 2 '25 Büro, > 2 Mitarbeiter

                ' Row selector. Only 1 through 7 have a Case, so 0, 8 or a negative value skips
                ' the whole block and leaves the initial 0. The same seven rows, in the same order
                ' and with the same inner structure, repeat in each of the 14 blocks. A change to
                ' a row has to be made in every block that should carry it.
                Select Case Teillastregelung
                    ' Row 1, marked S1. In every block this row has the same shape: under column 0
                    ' both Kaeltemaschine_Art groups share one value (0.92 here), and under column
                    ' 1 both groups get 0.
                    Case 1 ' Taktung = S1, 1-stufig

                        ' Column selector. Only 0 and 1 have a Case, matching the two temperature
                        ' pairs named in the comments. Any other value, such as 2 or −1, leaves
                        ' the result at 0. Columns are numbered from 0, while rows start at 1 and
                        ' blocks at 2.
                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                ' Group selector. The six listed codes form two groups of three.
                                ' Codes 3, 4, 5, 6, 9 and 12, and anything below 1 or above 11,
                                ' are not listed and return 0. Every one of the 196 inner Selects
                                ' repeats the same two lists, so a new Kaeltemaschine_Art code
                                ' needs adding in each of them to return a value anywhere.
                                Select Case Kaeltemaschine_Art
                                    ' Codes 1, 7 and 10 always share one result. To give one of
                                    ' them its own value, take it out of this list and add a
                                    ' separate Case in each leaf where it should differ.
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                    ' Codes 2, 8 and 11. In row 1 this group gets the same 0.92 as
                                    ' the first group, so Kaeltemaschine_Art has no effect on the
                                    ' result for this row.
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                End Select

                            ' Column 1 of row 1. Both groups get an explicit 0 here, the same 0 an
                            ' unmatched code produces. The return value alone cannot tell an empty
                            ' cell from an unknown input. Row 1, column 1 is 0 in every block.
                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Explicit 0 for codes 1, 7, 10. It has the same effect as
                                        ' leaving the initial 0 in place.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    ' Row 2, marked S2. Here the groups differ. Under column 0 the first group is
                    ' higher (1.31 against 1.26); under column 1 the second group is higher (1.74
                    ' against 1.54). Column 1 exceeds column 0 for both groups.
                    Case 2 ' Taktung = S2, 2-stufig

                        ' Both columns of row 2 carry values, unlike rows 1, 4 and 6, where one
                        ' column is entirely 0.
                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' (2, 2, 0, 1), (2, 2, 0, 7) and (2, 2, 0, 10) all land
                                        ' here and return 1.31. The value is stored as Single, so
                                        ' callers get the nearest Single to 1.31, not the exact
                                        ' decimal.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.31
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.26
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.54 is reached by (2, 2, 1, 1), (2, 2, 1, 7) and (2, 2,
                                        ' 1, 10). Moving from column 0 to column 1 raises this
                                        ' group's row-2 result by 0.23.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.54
                                    Case 2, 8, 11
                                        ' 1.74 is the largest entry in row 2 of this block.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.74
                                End Select

                        End Select

                    ' Row 3 has no descriptive comment; only its number identifies it. Its values
                    ' lie below row 2: 0.82/0.79 under column 0 and 0.96/1.09 under column 1. As
                    ' in row 2, the first group leads in column 0 and the second group leads in
                    ' column 1.
                    Case 3

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.82
                                    Case 2, 8, 11
                                        ' 0.79 for codes 2, 8, 11, 0.03 below the first group's
                                        ' 0.82 in the same cell.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.79
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.96
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.09
                                End Select

                        End Select

                    ' Row 4 has the same shape as row 1: one shared value for both groups under
                    ' column 0 and 0 for both under column 1.
                    Case 4

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 0.56 here and the same 0.56 in the next Case, so in row
                                        ' 4, column 0 the group makes no difference. It is the
                                        ' lowest nonzero entry of the code-2 block.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.56
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.56
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Row 4, column 1 is 0 for both groups, as in row 1. (2,
                                        ' 4, 1, 8) returns 0.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    ' Row 5 has the widest split between the groups in this block. Under column 1,
                    ' codes 2, 8, 11 get 1.79 and codes 1, 7, 10 get 1.19, a gap of 0.60. Under
                    ' column 0 the two groups are close (1.01 against 0.97).
                    Case 5

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.01 is the only row-5, column-0 value in this block
                                        ' above 1. Trace: (2, 5, 0, 10).
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.01
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.97
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.19
                                    Case 2, 8, 11
                                        ' 1.79 is the highest value in the code-2 block. (2, 5, 1,
                                        ' 11) returns it.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.79
                                End Select

                        End Select

                    ' Row 6 mirrors rows 1 and 4: column 0 holds 0 for both groups and only column
                    ' 1 carries values. Row 6, column 0 is 0 in every block, so (any listed block,
                    ' 6, 0, any listed code) returns 0.
                    Case 6

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Explicit 0 for row 6, column 0, first group. It cannot
                                        ' be told apart from the fallback 0.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.21 for codes 1, 7, 10 in row 6, column 1, the only
                                        ' populated column of row 6. The second group gets 1.37 in
                                        ' the next Case.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.21
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.37
                                End Select

                        End Select

                    ' Row 7. Under column 0 the groups are nearly equal (1.07 and 1.09), with the
                    ' second group slightly higher, unlike rows 2, 3 and 5. Under column 1 the
                    ' second group leads (1.46 against 1.35).
                    Case 7

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.07
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.09
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.35 with column 1 against 1.07 with column 0 for the
                                        ' same codes, so switching Kuehlwassereintritt from 0 to 1
                                        ' raises this result by 0.28.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.35
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.46
                                End Select

                        End Select

                End Select

            ' Block for code 3. The comment marks it as the default, but the code never falls back
            ' to it: an unmatched table code goes to Case Else and returns 0. A caller wanting
            ' these entries must pass 3. Each nonzero entry here is equal to or below the matching
            ' entry of the code-2 block, by at most 0.06 (row 5, column 1, second group: 1.73
            ' against 1.79).
            Case 3 '26 Büro = > 6 Mitarbeiter (default)

                ' Trace: (3, 2, 0, 1) enters here, then goes to Case 2, Case 0 and the first
                ' group, and returns 1.3.
                Select Case Teillastregelung
                    Case 1 ' Taktung = S1, 1-stufig

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                End Select

                            ' Column 1 of row 1 is again an explicit 0 for both groups, so (3, 1,
                            ' 1, 7) returns 0.
                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    Case 2 ' Taktung = S2, 2-stufig

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.3
                                    Case 2, 8, 11
                                        ' 1.25 for codes 2, 8, 11, 0.05 below the first group's
                                        ' 1.3 in the same cell.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.25
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.53
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.71
                                End Select

                        End Select

                    ' Row 3 of block 3: 0.8/0.77 under column 0 and 0.94/1.05 under column 1, each
                    ' 0.02 to 0.04 below block 2.
                    Case 3

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.8
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.77
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.94
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.05
                                End Select

                        End Select

                    Case 4

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Row 4, column 0 is 0.55 here against 0.56 in block 2.
                                        ' Both groups share it, as in every block.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.55
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.55
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    ' Row 5. Under column 1 the groups are 1.16 and 1.73, a gap of 0.57, still the
                    ' widest split in this block.
                    Case 5

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.99
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.95
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.16
                                    Case 2, 8, 11
                                        ' 1.73 is the largest entry of the code-3 block. Trace:
                                        ' (3, 5, 1, 8).
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.73
                                End Select

                        End Select

                    ' Row 6: 0 under column 0 for both groups; values only under column 1 (1.19
                    ' and 1.33).
                    Case 6

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.19 for codes 1, 7, 10, 0.02 below block 2's 1.21 for
                                        ' the same cell.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.19
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.33
                                End Select

                        End Select

                    ' Row 7 of block 3: 1.06/1.07 under column 0 and 1.33/1.43 under column 1.
                    Case 7

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.06
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.07
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.33 against 1.06 for column 0 of the same row and
                                        ' group, a rise of 0.27 from column 0 to column 1.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.33
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.43
                                End Select

                        End Select

                End Select

            ' Block for code 4. Trace: (4, 3, 1, 2) returns 1.03. Compared with block 3, row 2 is
            ' equal or higher, while rows 3 to 7 are lower. For example, row 4, column 0 is 0.52
            ' here against 0.55.
            Case 4 ' 27 Besprechung

                Select Case Teillastregelung
                    ' Row 1 keeps the shared 0.92 under column 0, the same as blocks 2 and 3.
                    Case 1 ' Taktung = S1, 1-stufig

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    Case 2 ' Taktung = S2, 2-stufig

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.32 here is above block 3's 1.3 for the same cell. Row
                                        ' 2, column 1, second group is also higher here (1.72
                                        ' against 1.71).
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.32
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.26
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.54
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.72
                                End Select

                        End Select

                    ' Row 3 of block 4: 0.79/0.75 under column 0 and 0.92/1.03 under column 1.
                    Case 3

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.79
                                    Case 2, 8, 11
                                        ' 0.75, 0.04 below the first group's 0.79, the largest
                                        ' column-0 gap in row 3 of this block.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.75
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.03
                                End Select

                        End Select

                    Case 4

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 0.52 for both groups. Blocks 6 and 9 carry the same
                                        ' row-4 value.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.52
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.52
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    Case 5

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.96
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.12
                                    Case 2, 8, 11
                                        ' 1.66 for row 5, column 1, codes 2, 8, 11. The gap to the
                                        ' first group's 1.12 is 0.54.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.66
                                End Select

                        End Select

                    Case 6

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.16 for codes 1, 7, 10, row 6, column 1. Trace: (4, 6,
                                        ' 1, 10).
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.16
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.29
                                End Select

                        End Select

                    Case 7

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.04 and, in the next Case, 1.05. The groups differ by
                                        ' only 0.01 in row 7, column 0.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.04
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.05
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.32
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.41
                                End Select

                        End Select

                End Select

            ' Block for code 5. Many cells equal block 3 exactly: row 1, row 3 column 0
            ' (0.8/0.77), row 5 column 0 (0.99/0.95), row 6 first group (1.19) and row 7 column 0
            ' (1.06/1.07). The rest differ by 0.01 or 0.02. Trace: (5, 7, 1, 10) returns 1.34.
            Case 5 ' 28 Konferenz

                Select Case Teillastregelung
                    Case 1 ' Taktung = S1, 1-stufig

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    ' Row 2 of block 5: 1.31/1.25 under column 0 and 1.54/1.73 under column 1.
                    Case 2 ' Taktung = S2, 2-stufig

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.31 for codes 1, 7, 10, the same as block 2 and 0.01
                                        ' above block 3.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.31
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.25
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.54
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.73
                                End Select

                        End Select

                    Case 3

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 0.8, identical to block 3's row 3, column 0 for the
                                        ' first group.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.8
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.77
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.95
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.06
                                End Select

                        End Select

                    Case 4

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 0.54 for both groups in row 4, column 0, between block
                                        ' 3's 0.55 and block 4's 0.52.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.54
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.54
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    Case 5

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.99
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.95
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.17
                                    Case 2, 8, 11
                                        ' 1.75 is the largest value in the code-5 block. Trace:
                                        ' (5, 5, 1, 2).
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.75
                                End Select

                        End Select

                    Case 6

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.19 for the first group in row 6, column 1, equal to
                                        ' block 3.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.19
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.34
                                End Select

                        End Select

                    Case 7

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.06
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.07
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.34
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.44
                                End Select

                        End Select

                End Select

            ' Block for code 6. In rows 2, 3, 5, 6 and 7, its column-1 values for codes 2, 8, 11
            ' are the lowest of blocks 2 to 6 (1.65, 0.99, 1.55, 1.23, 1.34). The group split
            ' under column 1 is therefore narrower here.
            Case 6 '29 Speisesaal / Restaurant

                Select Case Teillastregelung
                    Case 1 ' Taktung = S1, 1-stufig

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    Case 2 ' Taktung = S2, 2-stufig

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.31 for the first group in row 2, column 0. Trace: (6,
                                        ' 2, 0, 7).
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.31
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.26
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.53
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.65
                                End Select

                        End Select

                    Case 3

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 0.79 and, below, 0.75, the same pair as block 4's row 3,
                                        ' column 0.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.79
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.75
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.99
                                End Select

                        End Select

                    Case 4

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 0.52 for both groups in row 4, column 0, as in blocks 4
                                        ' and 9.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.52
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.52
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    Case 5

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.95
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.91
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.11
                                    Case 2, 8, 11
                                        ' 1.55 for codes 2, 8, 11 against 1.11 for the first
                                        ' group. Trace: (6, 5, 1, 8).
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.55
                                End Select

                        End Select

                    Case 6

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.14 for the first group in row 6, column 1, below block
                                        ' 5's 1.19.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.14
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.23
                                End Select

                        End Select

                    Case 7

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.04 for both groups in row 7, column 0. In this block,
                                        ' row 7, column 0 behaves like rows 1 and 4, although it
                                        ' still lists the two groups separately.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.04
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.04
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.31
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.34
                                End Select

                        End Select

                End Select

            ' Block for code 7. Row 1, column 0 is 0.93 instead of 0.92, and row 4, column 0 is
            ' 0.48, the smallest nonzero value in the function. Trace: (7, 4, 0, 11) returns 0.48;
            ' (7, 4, 1, 11) returns 0.
            Case 7 '30 Operationssaal

                Select Case Teillastregelung
                    Case 1 ' Taktung = S1, 1-stufig

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.93
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.93
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    Case 2 ' Taktung = S2, 2-stufig

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.34 for the first group in row 2, column 0, 0.07 above
                                        ' the second group's 1.27.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.34
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.27
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.57
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.73
                                End Select

                        End Select

                    Case 3

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.76
                                    Case 2, 8, 11
                                        ' 0.72 for codes 2, 8, 11 in row 3, column 0 is the lowest
                                        ' row-3 entry of any block.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.72
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.89
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.98
                                End Select

                        End Select

                    Case 4

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 0.48 is the lowest nonzero value in the function, shared
                                        ' by both groups in this cell.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.48
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.48
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    Case 5

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.88
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.08
                                    Case 2, 8, 11
                                        ' 1.58 for codes 2, 8, 11 against 1.08 for the first
                                        ' group, a gap of 0.50.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.58
                                End Select

                        End Select

                    Case 6

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.12 is the lowest row-6, column-1 value for codes 1, 7,
                                        ' 10 across all blocks.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.12
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.24
                                End Select

                        End Select

                    Case 7

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.03
                                    Case 2, 8, 11
                                        ' Both groups get 1.03 in row 7, column 0, like block 6's
                                        ' equal 1.04.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.03
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.31
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.38
                                End Select

                        End Select

                End Select

            ' Block for code 8. Rows 3, 5 and 6 equal block 3 cell for cell (0.8/0.77 and
            ' 0.94/1.05; 0.99/0.95 and 1.16/1.73; 1.19/1.33). Rows 1, 2, 4 and 7 differ by 0.01.
            ' Trace: (8, 2, 1, 2) returns 1.73.
            Case 8 '31 Operationsvorbereitung und-nachbereitung

                Select Case Teillastregelung
                    Case 1 ' Taktung = S1, 1-stufig

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.93
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.93
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    Case 2 ' Taktung = S2, 2-stufig

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.32 for the first group, 0.02 above block 3's 1.3 in
                                        ' the same cell.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.32
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.26
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.55
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.73
                                End Select

                        End Select

                    Case 3

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.8
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.77
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.94
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.05
                                End Select

                        End Select

                    Case 4

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 0.54 for both groups in row 4, column 0, the same as
                                        ' block 5.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.54
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.54
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    Case 5

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.99
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.95
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.16
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.73
                                End Select

                        End Select

                    Case 6

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.19
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.33
                                End Select

                        End Select

                    Case 7

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.07 and, in the next Case, 1.08 for row 7, column 0,
                                        ' each 0.01 above block 3.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.07
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.08
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.34
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.44
                                End Select

                        End Select

                End Select

            ' Block for code 9. Its row 2 equals block 5's row 2 except for codes 2, 8, 11 under
            ' column 0 (1.26 against 1.25). Row 4, column 0 is 0.52, the same as blocks 4 and 6.
            Case 9 '32 Aufwachraum

                Select Case Teillastregelung
                    Case 1 ' Taktung = S1, 1-stufig

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    Case 2 ' Taktung = S2, 2-stufig

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.31 for the first group. Trace: (9, 2, 0, 1).
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.31
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.26
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.54
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.73
                                End Select

                        End Select

                    Case 3

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 0.78 and 0.75 for row 3, column 0, the same pair as
                                        ' block 12.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.78
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.75
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.03
                                End Select

                        End Select

                    Case 4

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 0.52 for both groups, so (9, 4, 0, 2) and (9, 4, 0, 10)
                                        ' both return 0.52.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.52
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.52
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    Case 5

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.96
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.13
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.69
                                End Select

                        End Select

                    Case 6

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.16
                                    Case 2, 8, 11
                                        ' 1.3 for codes 2, 8, 11 in row 6, column 1. Trace: (9, 6,
                                        ' 1, 8).
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.3
                                End Select

                        End Select

                    Case 7

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.05
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.06
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.33 for the first group in row 7, column 1, 0.28 above
                                        ' its column-0 value of 1.05.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.33
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.42
                                End Select

                        End Select

                End Select

            ' Block for code 10 departs most from the others. Its row 2 is lower (1.2 for the
            ' first group under column 0, against 1.3 to 1.36 elsewhere). Rows 3, 4 and 5 are
            ' higher; for example, row 4, column 0 is 0.76 against 0.48 to 0.6 in other blocks.
            Case 10 '33 Wachbereich

                Select Case Teillastregelung
                    Case 1 ' Taktung = S1, 1-stufig

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    Case 2 ' Taktung = S2, 2-stufig

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.2 for the first group is the lowest row-2, column-0
                                        ' value of any block.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.2
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.17
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.43
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.69
                                End Select

                        End Select

                    Case 3

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 0.92 and, below, 0.9 for row 3, column 0. Here the
                                        ' groups differ by only 0.02.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.9
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.09
                                    Case 2, 8, 11
                                        ' 1.29 for codes 2, 8, 11 in row 3, column 1 is the
                                        ' highest row-3 value of any block.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.29
                                End Select

                        End Select

                    Case 4

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 0.76 is the highest row-4 value of any block, shared by
                                        ' both groups.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.76
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.76
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    Case 5

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.09 for the first group in row 5, column 0. Trace: (10,
                                        ' 5, 0, 7).
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.09
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.06
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.3
                                    Case 2, 8, 11
                                        ' 2.04 is the only value above 2 in the function and its
                                        ' maximum. Only (10, 5, 1, 2), (10, 5, 1, 8) and (10, 5,
                                        ' 1, 11) reach it.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 2.04
                                End Select

                        End Select

                    Case 6

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.28 for the first group and 1.51 for the second are the
                                        ' highest row-6 values of any block.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.28
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.51
                                End Select

                        End Select

                    Case 7

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.05
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.08
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.27 for the first group in row 7, column 1 lies below
                                        ' this block's row-6 value of 1.28. In every other block,
                                        ' row 7, column 1 exceeds row 6 for this group.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.27
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.46
                                End Select

                        End Select

                End Select

            ' Block for code 11, the last one with a descriptive comment; codes 12 to 15 carry
            ' none. Row 1, column 0 is 0.93 here. Trace: (11, 2, 1, 11) returns 1.71.
            Case 11 '34 Pflegezimmer,Krankenhaus,Normalstation

                Select Case Teillastregelung
                    Case 1 ' Taktung = S1, 1-stufig

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.93
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.93
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    Case 2 ' Taktung = S2, 2-stufig

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.32 for the first group in row 2, column 0, the same as
                                        ' blocks 4, 8 and 15.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.32
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.27
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.55
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.71
                                End Select

                        End Select

                    Case 3

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.81
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.78
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.95
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.05
                                End Select

                        End Select

                    Case 4

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 0.54 for both groups in row 4, column 0, as in blocks 5,
                                        ' 8 and 14.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.54
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.54
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    Case 5

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Written as the integer literal 1, which converts to
                                        ' Single 1. Trace: (11, 5, 0, 1). The second group in the
                                        ' same cell gets 0.95.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.95
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.17
                                    Case 2, 8, 11
                                        ' 1.7 for codes 2, 8, 11 against 1.17 for the first group,
                                        ' a gap of 0.53.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.7
                                End Select

                        End Select

                    Case 6

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.19
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.32
                                End Select

                        End Select

                    Case 7

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.07
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.08
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.35 for the first group in row 7, column 1, the same as
                                        ' block 2.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.35
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.43
                                End Select

                        End Select

                End Select

            ' Block for code 12, with no descriptive comment; only its code selects it. Row 2,
            ' column 1 for codes 2, 8, 11 is 1.79 here, equal to the highest value of block 2. Row
            ' 4, column 0 is 0.51.
            Case 12

                Select Case Teillastregelung
                    Case 1 ' Taktung = S1, 1-stufig

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.93
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.93
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    Case 2 ' Taktung = S2, 2-stufig

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.33
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.27
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.57
                                    Case 2, 8, 11
                                        ' 1.79 for codes 2, 8, 11. Trace: (12, 2, 1, 8).
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.79
                                End Select

                        End Select

                    Case 3

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.78
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.75
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.92
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.05
                                End Select

                        End Select

                    Case 4

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 0.51 for both groups in row 4, column 0. Only block 7's
                                        ' 0.48 is lower.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.51
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.51
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    Case 5

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.95
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.91
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.12
                                    Case 2, 8, 11
                                        ' 1.72 here against the first group's 1.12 gives a 0.60
                                        ' gap, the same gap as block 2's row 5.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.72
                                End Select

                        End Select

                    Case 6

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.16 and, below, 1.32 for row 6, column 1. Trace: (12,
                                        ' 6, 1, 10).
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.16
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.32
                                End Select

                        End Select

                    Case 7

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.05
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.06
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.34
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.46
                                End Select

                        End Select

                End Select

            ' Block for code 13. Row 1, column 0 is 0.94, and row 4, column 0 is 0.6, the
            ' second-highest row-4 value after block 10's 0.76. Trace: (13, 4, 0, 8) returns 0.6.
            Case 13

                Select Case Teillastregelung
                    Case 1 ' Taktung = S1, 1-stufig

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.94
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.94
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    Case 2 ' Taktung = S2, 2-stufig

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.3 for the first group in row 2, column 0, the same as
                                        ' block 3.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.3
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.24
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.51
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.63
                                End Select

                        End Select

                    Case 3

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 0.85 for the first group in row 3, column 0 is the
                                        ' second-highest row-3, column-0 value after block 10's
                                        ' 0.92.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.85
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.82
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.99
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.07
                                End Select

                        End Select

                    Case 4

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 0.6 for both groups, written without a trailing zero.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.6
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.6
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    Case 5

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.02
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.98
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.19 against 1.66 for the second group in row 5, column
                                        ' 1.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.19
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.66
                                End Select

                        End Select

                    Case 6

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.21
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.3
                                End Select

                        End Select

                    Case 7

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.07
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.08
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.34
                                    Case 2, 8, 11
                                        ' 1.38 here leaves a gap of 0.04 to the first group's 1.34
                                        ' in row 7, column 1.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.38
                                End Select

                        End Select

                End Select

            ' Block for code 14. Row 1, column 0 is 0.95, the highest row-1 value. Row 2, column
            ' 0, first group is 1.36, the highest of any block for that cell. Trace: (14, 1, 0,
            ' 10) returns 0.95; (14, 1, 1, 10) returns 0.
            Case 14

                Select Case Teillastregelung
                    Case 1 ' Taktung = S1, 1-stufig

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.95
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.95
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    Case 2 ' Taktung = S2, 2-stufig

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.36 for codes 1, 7, 10 and, below, 1.3 for codes 2, 8,
                                        ' 11.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.36
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.3
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.59
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.78
                                End Select

                        End Select

                    Case 3

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.82
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.78
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.96
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.07
                                End Select

                        End Select

                    Case 4

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 0.54 for both groups, so (14, 4, 0, 7) returns 0.54 and
                                        ' (14, 4, 1, 7) returns 0.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.54
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.54
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    Case 5

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' Integer literal 1, converted to Single 1, for the first
                                        ' group in row 5, column 0; the second group gets 0.96.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.96
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.18
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.74
                                End Select

                        End Select

                    Case 6

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.21 for the first group in row 6, column 1, the same as
                                        ' blocks 2 and 13.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.21
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.35
                                End Select

                        End Select

                    Case 7

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.09
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.1
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.38
                                    Case 2, 8, 11
                                        ' 1.47 is the highest row-7 value of any block. Trace:
                                        ' (14, 7, 1, 11).
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.47
                                End Select

                        End Select

                End Select

            ' Block for code 15, the highest table code with a Case; 16 and above go to Case Else.
            ' Trace: (15, 3, 1, 7) returns 0.93.
            Case 15

                Select Case Teillastregelung
                    Case 1 ' Taktung = S1, 1-stufig

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.93
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.93
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    Case 2 ' Taktung = S2, 2-stufig

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.32 for the first group in row 2, column 0, the same as
                                        ' blocks 4, 8 and 11.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.32
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.26
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.55
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.71
                                End Select

                        End Select

                    Case 3

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.79
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.76
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.93
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.02
                                End Select

                        End Select

                    Case 4

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 0.53 for both groups in row 4, column 0.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.53
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.53
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                        End Select

                    Case 5

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 0.97 and, below, 0.93 for row 5, column 0. Trace: (15,
                                        ' 5, 0, 10).
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.97
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0.93
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.14
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.66
                                End Select

                        End Select

                    Case 6

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 0
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.17 and, below, 1.29 for row 6, column 1. The second
                                        ' group's 1.29 matches block 4.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.17
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.29
                                End Select

                        End Select

                    Case 7

                        Select Case Kuehlwassereintritt
                            Case 0 ' 20 / 25°C (Tropf- und Wascheinrichtungen, Luftkühlung rückgekühlt)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.06
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.07
                                End Select

                            Case 1 ' 14 / 17°C (Zu- und Abluftanlage mit Befeuchtung, Wärmerückgewinnung mit off-coil control, Luft-Luft-Wärmepumpen)
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10
                                        ' 1.33 for the first group in row 7, column 1, the same as
                                        ' blocks 3 and 9.
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.33
                                    Case 2, 8, 11
                                        Anhang_A_Tabelle_1_bis_7_PLV_av = 1.41
                                End Select

                        End Select

                End Select

            ' Catches every Klimakennwerttabelle value other than 2 to 15, including 0, 1, 16,
            ' negative and fractional values. Only this level has a Case Else; the inner levels
            ' rely on the initial 0 instead.
            Case Else
                ' Sets the same 0 the result already holds, which makes the unmatched table code
                ' explicit. A 0 result can come from here, from an inner mismatch, or from the
                ' explicit zero cells of rows 1, 4 and 6.
                Anhang_A_Tabelle_1_bis_7_PLV_av = 0

        End Select
    End Function

End Class
