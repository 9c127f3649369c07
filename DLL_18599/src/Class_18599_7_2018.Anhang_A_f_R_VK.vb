' Looks up one fixed Single coefficient from four numeric codes through a single method,
' Anhang_A_Tabelle_1_bis_7_f_R_VK, which holds fourteen hard-coded tables as nested Select Case
' blocks. Control descends in a fixed order: first Klimakennwerttabelle (2 to 15) picks a block,
' then Teillastregelung (1 to 7) picks a row, then Kuehlwassereintritt (0 or 1) picks a column,
' and Kaeltemaschine_Art, folded into the groups 1, 7, 10 and 2, 8, 11, picks the literal that is
' returned. No field of the partial class is read or written, so calls need no particular order
' and share no state with other members. Any key outside these sets ends in 0, which is also the
' value several table cells hold explicitly.
Partial Public Class Class_18599_7_2018

#Region "Anhang_A_Tabelle_1_bis_7_f_R_VK"

    ''' <summary>
    ''' All four keys arrive as Single, but each is only ever compared with whole-number Case
    ''' labels, and Select Case compares numerically, so 3.0 selects block 3 while 3.5, or a
    ''' computed value such as 0.9999999, matches nothing. The result is found purely by descent
    ''' through the four levels, with no arithmetic and no interpolation between rows or columns.
    ''' Only the outermost Select Case has a Case Else; when an inner level finds no arm, control
    ''' leaves it without any Return, reaches the end of the function, and Visual Basic returns the
    ''' default Single, which is 0.
    ''' </summary>
    Public Function Anhang_A_Tabelle_1_bis_7_f_R_VK(Klimakennwerttabelle As Single, Teillastregelung As Single, Kuehlwassereintritt As Single,
    Kaeltemaschine_Art As Single) As Single

        ' Picks one of fourteen blocks, each with the same shape: seven Teillastregelung rows
        ' times two Kuehlwassereintritt columns times two machine groups, which gives 28 literals
        ' per block and 392 in all. A Klimakennwerttabelle of 1, 0, a negative number or anything
        ' above 15 has no block and goes straight to Case Else. The caller therefore has to pass
        ' the block number itself, since a zero-based index would shift every lookup by one block
        ' and send the top entry to 0.
        Select Case Klimakennwerttabelle

            ' Block 2 has water-cooled 25 °C entries between 0.63 and 0.65, which is low next to
            ' most other blocks. Worked example: Klimakennwerttabelle = 2, Teillastregelung = 3,
            ' Kuehlwassereintritt = 1 and Kaeltemaschine_Art = 7 pass through the Stufe 1 bis 4
            ' row, the 25 °C column and the air-cooled group, and the function returns 0.4.
            Case 2
                ' Only rows 1 to 7 have arms here. A Teillastregelung of 0, 8 or a fractional
                ' value skips every Case, so no Return runs, control passes the end of the outer
                ' Select Case, and the function yields its default 0 without going through Case
                ' Else. The same holds in every later block, because each one lists exactly the
                ' rows 1 to 7 and nothing more.
                Select Case Teillastregelung
                    ' Row 1 ('Stufe 1 bis 2') has nonzero values only in its 15 °C column; the 25
                    ' °C column is 0 for both machine groups, and every block repeats that
                    ' pattern. With Kuehlwassereintritt = 0 and Kaeltemaschine_Art = 10, this row
                    ' returns 0.12.
                    Case 1 'Stufe 1 bis 2
                        ' Kuehlwassereintritt is a column index and not a temperature: 0 selects
                        ' the column commented 15 °C and 1 selects the one commented 25 °C.
                        ' Passing 15 or 25 directly matches neither arm, and the lookup ends in 0,
                        ' which cannot be told apart from a genuine zero cell.
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                ' Kaeltemaschine_Art is folded into two groups: codes 1, 7 and 10
                                ' share the air-cooled literal, and codes 2, 8 and 11 share the
                                ' water-cooled one. Codes 0, 3 to 6, 9 and 12 upward have no arm
                                ' in any block, so such a code always gets 0 from this function,
                                ' whatever the other keys are.
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Kaeltemaschine_Art = 7 lands here exactly as 1 or 10
                                        ' would, because all three codes sit in one Case list. The
                                        ' literal 0.12 is a Double constant converted to the
                                        ' Single return type, so the caller receives the nearest
                                        ' Single, and comparing that result for equality with a
                                        ' Double 0.12 will not succeed.
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        ' The water-cooled value at 15 °C is 0.09 here, against
                                        ' 0.12 air-cooled. In every nonzero 15 °C pair of this
                                        ' block, the water-cooled literal is the lower one; in the
                                        ' 25 °C column the order reverses.
                                        Return 0.09
                                End Select
                            ' Both groups return 0 for row 1 at 25 °C. An unknown key also
                            ' produces 0, so a caller cannot tell this listed zero from an
                            ' out-of-range input by looking at the result alone.
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    ' Row 2 ('Stufe 1 bis 3') shows how much the column choice matters.
                    ' Kuehlwassereintritt = 0 with Kaeltemaschine_Art = 11 returns 0.08, while
                    ' Kuehlwassereintritt = 1 with the same machine returns 0.63, almost eight
                    ' times as much.
                    Case 2 'Stufe 1 bis 3
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.08
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' The air-cooled group gives 0.37 at 25 °C and the
                                        ' water-cooled group gives 0.63. In this block, the
                                        ' water-cooled 25 °C values stay between 0.63 and 0.65
                                        ' across every row that carries a value.
                                        Return 0.37
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.63
                                End Select
                        End Select
                    ' Row 3 ('Stufe 1 bis 4') holds the largest 25 °C values of block 2, 0.4
                    ' air-cooled and 0.65 water-cooled. Its 15 °C pair, 0.13 and 0.09, is the same
                    ' as the one in row 4.
                    Case 3 'Stufe 1 bis 4
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.13
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.4
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.65
                                End Select
                        End Select
                    ' Row 4 ('Stufe 1 bis 5') repeats the shape of row 1: a nonzero 15 °C pair and
                    ' an all-zero 25 °C column. As a result, Teillastregelung = 4 with
                    ' Kuehlwassereintritt = 1 returns 0 for every listed machine code in every
                    ' block.
                    Case 4 'Stufe 1 bis 5
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.13
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    ' In row 5 ('Stufe 1 bis 6') the 25 °C pair, 0.38 and 0.64, is identical to
                    ' the one in row 6. Switching Teillastregelung between 5 and 6 therefore
                    ' changes the result only in the 15 °C column.
                    Case 5 'Stufe 1 bis 6
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.38
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.64
                                End Select
                        End Select
                    ' Row 6 ('Stufe 1 bis 7') mirrors rows 1 and 4: in every block its 15 °C
                    ' column is 0 for both groups, while its 25 °C column carries values. For
                    ' example, Kuehlwassereintritt = 0 with Kaeltemaschine_Art = 2 returns 0 here.
                    Case 6 'Stufe 1 bis 7
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' The 0 for air-cooled machines at 15 °C in row 6 is an
                                        ' explicit table entry. It is not a fall-through, although
                                        ' callers receive the same value either way.
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Row 6 at 25 °C returns 0.38 for Kaeltemaschine_Art 1, 7
                                        ' or 10, the same literal as row 5 directly above.
                                        Return 0.38
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.64
                                End Select
                        End Select
                    ' Row 7 ('Stufe 1 bis 8') is the last row any block lists, so Teillastregelung
                    ' values of 8 and above fall through to the default 0. In block 2 its
                    ' water-cooled 25 °C value, 0.64, equals rows 5 and 6, but the air-cooled
                    ' value drops to 0.37.
                    Case 7 'Stufe 1 bis 8
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Row 7 at 15 °C gives 0.12 air-cooled and 0.08
                                        ' water-cooled, the same pair as row 2 of this block.
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.08
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.37
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.64
                                End Select
                        End Select
                End Select

            ' Worked example for block 3: Klimakennwerttabelle = 3, Teillastregelung = 3,
            ' Kuehlwassereintritt = 1 and Kaeltemaschine_Art = 8 take the Stufe 1 bis 4 row, the
            ' 25 °C column and the water-cooled group, and return 0.76, the largest value in this
            ' block. The water-cooled 15 °C literal is 0.09 in every nonzero row here.
            Case 3
                Select Case Teillastregelung
                    Case 1 'Stufe 1 bis 2
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' In block 3, row 1 at 15 °C gives 0.13 air-cooled, one
                                        ' hundredth above the 0.12 in the same cell of block 2.
                                        ' The water-cooled value, 0.09, is unchanged.
                                        Return 0.13
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    ' Row 2 of block 3 has the same structure as in block 2, but its 25 °C column
                    ' is 0.41 and 0.73 instead of 0.37 and 0.63.
                    Case 2 'Stufe 1 bis 3
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' At 25 °C, row 2 gives 0.41 air-cooled against 0.73
                                        ' water-cooled. Both are below row 3's 0.44 and 0.76, the
                                        ' same ordering as in block 2.
                                        Return 0.41
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.73
                                End Select
                        End Select
                    ' Row 3 of block 3, traced for air-cooled: Kuehlwassereintritt = 0 with
                    ' Kaeltemaschine_Art = 1 returns 0.13, and Kuehlwassereintritt = 1 with the
                    ' same code returns 0.44.
                    Case 3 'Stufe 1 bis 4
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.13
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.44
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.76
                                End Select
                        End Select
                    Case 4 'Stufe 1 bis 5
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' The air-cooled 15 °C value in row 4 is 0.14, the highest
                                        ' 15 °C entry in block 3, even though this row's 25 °C
                                        ' column is 0.
                                        Return 0.14
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    ' In block 3, rows 5 and 6 share the same 25 °C pair, 0.42 and 0.75. Row 7
                    ' keeps 0.75 for water-cooled machines but lowers the air-cooled value to
                    ' 0.41.
                    Case 5 'Stufe 1 bis 6
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Worked example: Klimakennwerttabelle = 3,
                                        ' Teillastregelung = 5, Kuehlwassereintritt = 1,
                                        ' Kaeltemaschine_Art = 10 returns 0.42.
                                        Return 0.42
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.75
                                End Select
                        End Select
                    Case 6 'Stufe 1 bis 7
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' The explicit zero for row 6 at 15 °C appears in block 3
                                        ' as it does in every block. Setting Teillastregelung = 6
                                        ' and Kuehlwassereintritt = 0 gives 0 regardless of the
                                        ' machine code.
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.42
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.75
                                End Select
                        End Select
                    Case 7 'Stufe 1 bis 8
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Row 7 at 25 °C gives 0.41 air-cooled, the value of row 2
                                        ' rather than of rows 5 and 6, so neighbouring rows cannot
                                        ' be assumed to be copies.
                                        Return 0.41
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.75
                                End Select
                        End Select
                End Select

            ' In block 4, air-cooled 25 °C values of 0.34 to 0.37 are paired with water-cooled
            ' values of 0.74 to 0.76, so the water-cooled result is a little over double. Worked
            ' example: Klimakennwerttabelle = 4, Teillastregelung = 2, Kuehlwassereintritt = 1,
            ' Kaeltemaschine_Art = 1 returns 0.34.
            Case 4
                Select Case Teillastregelung
                    Case 1 'Stufe 1 bis 2
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Rows 1 and 2 of block 4 share the 15 °C pair 0.11 and
                                        ' 0.09. The air-cooled 15 °C value rises to 0.12 only in
                                        ' rows 3 and 4.
                                        Return 0.11
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    Case 2 'Stufe 1 bis 3
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.11
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.34
                                    Case 2, 8, 11 'Wassergekühlt
                                        ' With Kaeltemaschine_Art = 2, 8 or 11, row 2 at 25 °C
                                        ' gives 0.74 in block 4. That is 0.11 more than the 0.63
                                        ' in the same cell of block 2, so the choice of block
                                        ' matters more than the row here.
                                        Return 0.74
                                End Select
                        End Select
                    Case 3 'Stufe 1 bis 4
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Row 3 again holds the block's largest 25 °C pair, 0.37
                                        ' and 0.76, consistent with blocks 2 and 3.
                                        Return 0.37
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.76
                                End Select
                        End Select
                    Case 4 'Stufe 1 bis 5
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    ' In block 4, rows 5, 6 and 7 all return 0.35 air-cooled and 0.75 water-cooled
                    ' at 25 °C. Any Teillastregelung from 5 to 7 therefore gives the same result
                    ' in that column.
                    Case 5 'Stufe 1 bis 6
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Row 5 at 15 °C: Kaeltemaschine_Art = 7 returns 0.11 and
                                        ' Kaeltemaschine_Art = 8 returns 0.09.
                                        Return 0.11
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.35
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.75
                                End Select
                        End Select
                    Case 6 'Stufe 1 bis 7
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.35
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.75
                                End Select
                        End Select
                    Case 7 'Stufe 1 bis 8
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Row 7 at 15 °C gives 0.11 and 0.09, matching rows 1, 2
                                        ' and 5 of block 4.
                                        Return 0.11
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.35
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.75
                                End Select
                        End Select
                End Select

            ' In block 5 the water-cooled 15 °C literal is 0.08 in every nonzero row, and
            ' water-cooled 25 °C runs from 0.7 to 0.72. Worked example: Klimakennwerttabelle = 5,
            ' Teillastregelung = 5, Kuehlwassereintritt = 1, Kaeltemaschine_Art = 11 returns 0.71.
            Case 5
                Select Case Teillastregelung
                    Case 1 'Stufe 1 bis 2
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Row 1 of block 5 at 15 °C gives 0.11 air-cooled and 0.08
                                        ' water-cooled. Block 5 is one of the blocks whose
                                        ' water-cooled 15 °C entries sit at 0.08 rather than 0.09.
                                        Return 0.11
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.08
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    ' Row 2 at 25 °C is 0.35 and 0.7, the smallest nonzero 25 °C pair of block 5.
                    Case 2 'Stufe 1 bis 3
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.11
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.08
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.35
                                    Case 2, 8, 11 'Wassergekühlt
                                        ' 0.7 is written with one decimal; once converted to
                                        ' Single it is the same value as 0.70. Any future edit
                                        ' should keep the literal as a plain decimal, so that the
                                        ' conversion to the Single return type stays implicit and
                                        ' alike for every arm.
                                        Return 0.7
                                End Select
                        End Select
                    Case 3 'Stufe 1 bis 4
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.08
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Row 3 tops block 5 at 25 °C, with 0.38 air-cooled and
                                        ' 0.72 water-cooled, against 0.35 and 0.7 for row 2.
                                        Return 0.38
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.72
                                End Select
                        End Select
                    Case 4 'Stufe 1 bis 5
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.08
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    ' In block 5, rows 5, 6 and 7 give an identical 25 °C pair, 0.36 and 0.71, so
                    ' changing Teillastregelung among these three rows matters only at 15 °C.
                    Case 5 'Stufe 1 bis 6
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.11
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.08
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Worked example: Klimakennwerttabelle = 5,
                                        ' Teillastregelung = 5, Kuehlwassereintritt = 1,
                                        ' Kaeltemaschine_Art = 1 returns 0.36.
                                        Return 0.36
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.71
                                End Select
                        End Select
                    Case 6 'Stufe 1 bis 7
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.36
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.71
                                End Select
                        End Select
                    Case 7 'Stufe 1 bis 8
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Row 7 at 15 °C gives 0.11 and 0.08, the same pair as
                                        ' rows 1, 2 and 5.
                                        Return 0.11
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.08
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.36
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.71
                                End Select
                        End Select
                End Select

            ' Block 6 holds the largest literal in the whole function: the water-cooled 25 °C
            ' value reaches 0.89 in rows 3, 5, 6 and 7, and is 0.88 in row 2. Its water-cooled 15
            ' °C entries, 0.1 to 0.11, are also close to the air-cooled 0.11 to 0.13.
            Case 6
                Select Case Teillastregelung
                    Case 1 'Stufe 1 bis 2
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        ' Row 1 at 15 °C gives 0.12 air-cooled and 0.1
                                        ' water-cooled. The water-cooled value is higher than its
                                        ' counterpart in blocks 2 to 5.
                                        Return 0.1
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    Case 2 'Stufe 1 bis 3
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.11
                                    Case 2, 8, 11 'Wassergekühlt
                                        ' Worked example: Klimakennwerttabelle = 6,
                                        ' Teillastregelung = 2, Kuehlwassereintritt = 0,
                                        ' Kaeltemaschine_Art = 2 returns 0.1, only 0.01 below the
                                        ' air-cooled 0.11 of the same row.
                                        Return 0.1
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.44
                                    Case 2, 8, 11 'Wassergekühlt
                                        ' 0.88 is the only 25 °C water-cooled value in block 6
                                        ' that is not 0.89. Any Teillastregelung other than 2 that
                                        ' carries a 25 °C value returns 0.89 here.
                                        Return 0.88
                                End Select
                        End Select
                    Case 3 'Stufe 1 bis 4
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        ' Row 3 at 15 °C gives 0.12 and 0.11. Together with row 2,
                                        ' it is one of the two 15 °C pairs in this block that
                                        ' differ by only 0.01.
                                        Return 0.11
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' 0.47 is the largest air-cooled 25 °C value in block 6,
                                        ' and it sits in row 3 as in the earlier blocks.
                                        Return 0.47
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.89
                                End Select
                        End Select
                    Case 4 'Stufe 1 bis 5
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Row 4 at 15 °C: Kaeltemaschine_Art = 10 returns 0.13,
                                        ' the largest air-cooled 15 °C literal in block 6.
                                        Return 0.13
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.11
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    Case 5 'Stufe 1 bis 6
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.1
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Worked example: Klimakennwerttabelle = 6,
                                        ' Teillastregelung = 5, Kuehlwassereintritt = 1,
                                        ' Kaeltemaschine_Art = 7 returns 0.46.
                                        Return 0.46
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.89
                                End Select
                        End Select
                    Case 6 'Stufe 1 bis 7
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Row 6 gives 0.45 air-cooled at 25 °C while rows 5 and 7
                                        ' give 0.46. The water-cooled value stays at 0.89 in all
                                        ' three rows.
                                        Return 0.45
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.89
                                End Select
                        End Select
                    Case 7 'Stufe 1 bis 8
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.11
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.1
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.46
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.89
                                End Select
                        End Select
                End Select

            ' Block 7 has the lowest air-cooled 15 °C values in the function, 0.09 to 0.1, and a
            ' water-cooled 15 °C value of 0.08 in every nonzero row. Worked example:
            ' Klimakennwerttabelle = 7, Teillastregelung = 1, Kuehlwassereintritt = 0,
            ' Kaeltemaschine_Art = 10 returns 0.09.
            Case 7
                Select Case Teillastregelung
                    Case 1 'Stufe 1 bis 2
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.09
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.08
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    Case 2 'Stufe 1 bis 3
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.09
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.08
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Row 2 at 25 °C gives 0.36 and 0.7, the smallest nonzero
                                        ' 25 °C pair in block 7.
                                        Return 0.36
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.7
                                End Select
                        End Select
                    Case 3 'Stufe 1 bis 4
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' The air-cooled 15 °C value reaches 0.1 only in rows 3
                                        ' and 4 of block 7. Rows 1, 2, 5 and 7 stay at 0.09.
                                        Return 0.1
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.08
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.38
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.72
                                End Select
                        End Select
                    Case 4 'Stufe 1 bis 5
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.1
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.08
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    Case 5 'Stufe 1 bis 6
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.09
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.08
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' In block 7, rows 5 and 6 share the 25 °C pair 0.37 and
                                        ' 0.71.
                                        Return 0.37
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.71
                                End Select
                        End Select
                    Case 6 'Stufe 1 bis 7
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.37
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.71
                                End Select
                        End Select
                    Case 7 'Stufe 1 bis 8
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.09
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.08
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.37
                                    Case 2, 8, 11 'Wassergekühlt
                                        ' Row 7 at 25 °C gives 0.37 and 0.72. The water-cooled
                                        ' 0.72 equals row 3 rather than the 0.71 of rows 5 and 6,
                                        ' so the last row is not a copy of its predecessor.
                                        Return 0.72
                                End Select
                        End Select
                End Select

            ' Every water-cooled literal in block 8 matches block 3 cell for cell, but the
            ' air-cooled values differ. Both blocks hold separate literals, so an edit to one
            ' block never carries over to the other. Worked example: Klimakennwerttabelle = 8,
            ' Teillastregelung = 3, Kuehlwassereintritt = 1, Kaeltemaschine_Art = 1 returns 0.42.
            Case 8
                Select Case Teillastregelung
                    Case 1 'Stufe 1 bis 2
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Row 1 at 15 °C gives 0.12 and 0.09, whereas block 3 has
                                        ' 0.13 air-cooled in the same cell.
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    Case 2 'Stufe 1 bis 3
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' At 25 °C, row 2 gives 0.39 air-cooled in block 8,
                                        ' against 0.41 in block 3, while the water-cooled 0.73 is
                                        ' identical in both blocks.
                                        Return 0.39
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.73
                                End Select
                        End Select
                    Case 3 'Stufe 1 bis 4
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.13
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Row 3 is again the block maximum at 25 °C, with 0.42 and
                                        ' 0.76.
                                        Return 0.42
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.76
                                End Select
                        End Select
                    Case 4 'Stufe 1 bis 5
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.13
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    Case 5 'Stufe 1 bis 6
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' In block 8, rows 5 and 6 give 0.41 and 0.75 at 25 °C.
                                        Return 0.41
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.75
                                End Select
                        End Select
                    Case 6 'Stufe 1 bis 7
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.41
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.75
                                End Select
                        End Select
                    Case 7 'Stufe 1 bis 8
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Row 7 gives 0.4 air-cooled at 25 °C, one hundredth below
                                        ' rows 5 and 6, while the water-cooled value stays at
                                        ' 0.75.
                                        Return 0.4
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.75
                                End Select
                        End Select
                End Select

            ' In block 9 the water-cooled 15 °C value is 0.09 in every nonzero row, and
            ' water-cooled 25 °C ranges from 0.7 to 0.73. Worked example: Klimakennwerttabelle =
            ' 9, Teillastregelung = 2, Kuehlwassereintritt = 1, Kaeltemaschine_Art = 8 returns
            ' 0.7.
            Case 9
                Select Case Teillastregelung
                    Case 1 'Stufe 1 bis 2
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Row 1 at 15 °C gives 0.11 and 0.09. Rows 2, 5 and 7
                                        ' repeat this pair, and rows 3 and 4 raise the air-cooled
                                        ' value to 0.12.
                                        Return 0.11
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    Case 2 'Stufe 1 bis 3
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.11
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.37
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.7
                                End Select
                        End Select
                    Case 3 'Stufe 1 bis 4
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Row 3 gives 0.4 and 0.73 at 25 °C, the largest pair in
                                        ' block 9.
                                        Return 0.4
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.73
                                End Select
                        End Select
                    Case 4 'Stufe 1 bis 5
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    Case 5 'Stufe 1 bis 6
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.11
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' In block 9, rows 5, 6 and 7 all return 0.38 and 0.72 at
                                        ' 25 °C.
                                        Return 0.38
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.72
                                End Select
                        End Select
                    Case 6 'Stufe 1 bis 7
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.38
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.72
                                End Select
                        End Select
                    Case 7 'Stufe 1 bis 8
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.11
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.38
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.72
                                End Select
                        End Select
                End Select

            ' In block 10 the two groups nearly meet at 25 °C: water-cooled gives 0.43 to 0.44
            ' against air-cooled 0.4 to 0.42, whereas the other blocks put water-cooled far above.
            ' At 15 °C its air-cooled values, 0.15 and 0.16, are exceeded only in block 13, and
            ' water-cooled stays at 0.08.
            Case 10
                Select Case Teillastregelung
                    Case 1 'Stufe 1 bis 2
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Worked example: Klimakennwerttabelle = 10,
                                        ' Teillastregelung = 1, Kuehlwassereintritt = 0,
                                        ' Kaeltemaschine_Art = 1 returns 0.16, twice the
                                        ' water-cooled 0.08 of the same row.
                                        Return 0.16
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.08
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    Case 2 'Stufe 1 bis 3
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.15
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.08
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.4
                                    Case 2, 8, 11 'Wassergekühlt
                                        ' Worked example: Klimakennwerttabelle = 10,
                                        ' Teillastregelung = 2, Kuehlwassereintritt = 1,
                                        ' Kaeltemaschine_Art = 2 returns 0.43. That is only 0.03
                                        ' above the air-cooled 0.4 in the same cell, and well
                                        ' below the 0.7 that the same keys give in block 9.
                                        Return 0.43
                                End Select
                        End Select
                    Case 3 'Stufe 1 bis 4
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.16
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.08
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.42
                                    Case 2, 8, 11 'Wassergekühlt
                                        ' Row 3 at 25 °C gives 0.42 and 0.44, the largest pair of
                                        ' block 10.
                                        Return 0.44
                                End Select
                        End Select
                    Case 4 'Stufe 1 bis 5
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.16
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.08
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    Case 5 'Stufe 1 bis 6
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.15
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.08
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.41
                                    Case 2, 8, 11 'Wassergekühlt
                                        ' Row 5 gives 0.43 for the water-cooled group at 25 °C.
                                        ' Row 6 gives 0.44 and row 7 gives 0.43 again.
                                        Return 0.43
                                End Select
                        End Select
                    Case 6 'Stufe 1 bis 7
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.41
                                    Case 2, 8, 11 'Wassergekühlt
                                        ' Row 6 differs from row 5 in both 25 °C literals, 0.41
                                        ' versus 0.41 air-cooled is equal but 0.44 versus 0.43
                                        ' water-cooled is not, so neither row can be derived from
                                        ' the other.
                                        Return 0.44
                                End Select
                        End Select
                    Case 7 'Stufe 1 bis 8
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.15
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.08
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.4
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.43
                                End Select
                        End Select
                End Select

            ' Block 11 has water-cooled 25 °C values between 0.81 and 0.83, and air-cooled values
            ' between 0.4 and 0.43. Worked example: Klimakennwerttabelle = 11, Teillastregelung =
            ' 4, Kuehlwassereintritt = 0, Kaeltemaschine_Art = 10 returns 0.14.
            Case 11
                Select Case Teillastregelung
                    Case 1 'Stufe 1 bis 2
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.13
                                    Case 2, 8, 11 'Wassergekühlt
                                        ' In block 11 the water-cooled 15 °C value is 0.1 in rows
                                        ' 1, 3 and 4 and 0.09 in rows 2, 5 and 7.
                                        Return 0.1
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    Case 2 'Stufe 1 bis 3
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.4
                                    Case 2, 8, 11 'Wassergekühlt
                                        ' Row 2 at 25 °C gives 0.4 and 0.81, the smallest nonzero
                                        ' 25 °C pair of block 11.
                                        Return 0.81
                                End Select
                        End Select
                    Case 3 'Stufe 1 bis 4
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.13
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.1
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.43
                                    Case 2, 8, 11 'Wassergekühlt
                                        ' Row 3 gives 0.43 and 0.83 at 25 °C, again the block
                                        ' maximum.
                                        Return 0.83
                                End Select
                        End Select
                    Case 4 'Stufe 1 bis 5
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.14
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.1
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    Case 5 'Stufe 1 bis 6
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.42
                                    Case 2, 8, 11 'Wassergekühlt
                                        ' In block 11, rows 5 and 6 share 0.42 and 0.82 at 25 °C.
                                        ' Row 7 lowers only the air-cooled value, to 0.41.
                                        Return 0.82
                                End Select
                        End Select
                    Case 6 'Stufe 1 bis 7
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.42
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.82
                                End Select
                        End Select
                    Case 7 'Stufe 1 bis 8
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.41
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.82
                                End Select
                        End Select
                End Select

            ' Block 12 holds the smallest nonzero literal of the function, 0.07, for water-cooled
            ' machines at 15 °C in rows 1, 2, 3, 5 and 7; row 4 alone gives 0.08. Worked example:
            ' Klimakennwerttabelle = 12, Teillastregelung = 5, Kuehlwassereintritt = 1,
            ' Kaeltemaschine_Art = 8 returns 0.65.
            Case 12
                Select Case Teillastregelung
                    Case 1 'Stufe 1 bis 2
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.1
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.07
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    Case 2 'Stufe 1 bis 3
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.1
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.07
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Row 2 at 25 °C gives 0.32 air-cooled, the lowest
                                        ' air-cooled 25 °C literal in any block.
                                        Return 0.32
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.63
                                End Select
                        End Select
                    Case 3 'Stufe 1 bis 4
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.1
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.07
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.35
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.66
                                End Select
                        End Select
                    Case 4 'Stufe 1 bis 5
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Row 4 at 15 °C gives 0.11 and 0.08, the only row of
                                        ' block 12 that departs from 0.1 and 0.07.
                                        Return 0.11
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.08
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    Case 5 'Stufe 1 bis 6
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.1
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.07
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' In block 12, rows 5 and 6 give 0.34 and 0.65 at 25 °C.
                                        Return 0.34
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.65
                                End Select
                        End Select
                    Case 6 'Stufe 1 bis 7
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.34
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.65
                                End Select
                        End Select
                    Case 7 'Stufe 1 bis 8
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.1
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.07
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Row 7 at 25 °C drops the air-cooled value to 0.33 but
                                        ' raises the water-cooled value to 0.66. Compared with
                                        ' rows 5 and 6 (0.34 and 0.65), the two groups move in
                                        ' opposite directions.
                                        Return 0.33
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.66
                                End Select
                        End Select
                End Select

            ' Block 13 has the highest 15 °C values in the function: air-cooled 0.15 to 0.17 and
            ' water-cooled 0.13 to 0.14. Worked example: Klimakennwerttabelle = 13,
            ' Teillastregelung = 4, Kuehlwassereintritt = 0, Kaeltemaschine_Art = 1 returns 0.17,
            ' the largest 15 °C literal in any block.
            Case 13
                Select Case Teillastregelung
                    Case 1 'Stufe 1 bis 2
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.16
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.13
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    Case 2 'Stufe 1 bis 3
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.15
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.13
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Row 2 at 25 °C gives 0.47 and 0.85 in block 13. Its
                                        ' air-cooled 25 °C entries, 0.47 to 0.49, are the highest
                                        ' of any block.
                                        Return 0.47
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.85
                                End Select
                        End Select
                    Case 3 'Stufe 1 bis 4
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.16
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.13
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Row 3 gives 0.49 air-cooled at 25 °C, the largest
                                        ' air-cooled literal in the function.
                                        Return 0.49
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.86
                                End Select
                        End Select
                    Case 4 'Stufe 1 bis 5
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.17
                                    Case 2, 8, 11 'Wassergekühlt
                                        ' The water-cooled 15 °C value rises to 0.14 only in row
                                        ' 4. Every other nonzero row of block 13 gives 0.13.
                                        Return 0.14
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    Case 5 'Stufe 1 bis 6
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.15
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.13
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.48
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.86
                                End Select
                        End Select
                    Case 6 'Stufe 1 bis 7
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.48
                                    Case 2, 8, 11 'Wassergekühlt
                                        ' Row 6 gives 0.85 water-cooled at 25 °C while rows 5 and
                                        ' 7 give 0.86. All three rows share 0.48 air-cooled.
                                        Return 0.85
                                End Select
                        End Select
                    Case 7 'Stufe 1 bis 8
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.15
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.13
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.48
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.86
                                End Select
                        End Select
                End Select

            ' Block 14 has a water-cooled 15 °C value of 0.09 in every nonzero row, and
            ' water-cooled 25 °C values from 0.68 to 0.7. Worked example: Klimakennwerttabelle =
            ' 14, Teillastregelung = 3, Kuehlwassereintritt = 1, Kaeltemaschine_Art = 11 returns
            ' 0.7.
            Case 14
                Select Case Teillastregelung
                    Case 1 'Stufe 1 bis 2
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.11
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    Case 2 'Stufe 1 bis 3
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Row 2 gives 0.1 air-cooled at 15 °C, one hundredth below
                                        ' row 1's 0.11.
                                        Return 0.1
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.34
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.68
                                End Select
                        End Select
                    Case 3 'Stufe 1 bis 4
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.11
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.37
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.7
                                End Select
                        End Select
                    Case 4 'Stufe 1 bis 5
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Row 4 at 15 °C gives 0.12 air-cooled, the largest 15 °C
                                        ' value in block 14.
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    Case 5 'Stufe 1 bis 6
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.11
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' In block 14, rows 5 and 6 give 0.35 and 0.69 at 25 °C.
                                        ' Row 7 keeps 0.35 but raises the water-cooled value to
                                        ' 0.7.
                                        Return 0.35
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.69
                                End Select
                        End Select
                    Case 6 'Stufe 1 bis 7
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.35
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.69
                                End Select
                        End Select
                    Case 7 'Stufe 1 bis 8
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.1
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.35
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.7
                                End Select
                        End Select
                End Select

            ' Block 15 is the last one listed; Klimakennwerttabelle = 16 or above skips to Case
            ' Else. Its water-cooled 25 °C value is 0.85 in rows 3, 5, 6 and 7 and 0.83 in row 2.
            ' Worked example: Klimakennwerttabelle = 15, Teillastregelung = 7, Kuehlwassereintritt
            ' = 1, Kaeltemaschine_Art = 7 returns 0.43.
            Case 15
                Select Case Teillastregelung
                    Case 1 'Stufe 1 bis 2
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    Case 2 'Stufe 1 bis 3
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.42
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.83
                                End Select
                        End Select
                    Case 3 'Stufe 1 bis 4
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.13
                                    Case 2, 8, 11 'Wassergekühlt
                                        ' Row 3 at 15 °C gives 0.13 and 0.1. Only rows 3 and 4
                                        ' lift the water-cooled value above 0.09 in block 15.
                                        Return 0.1
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.45
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.85
                                End Select
                        End Select
                    Case 4 'Stufe 1 bis 5
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' Row 4 gives 0.14 air-cooled at 15 °C, the block's
                                        ' highest 15 °C literal, while its 25 °C column is 0.
                                        Return 0.14
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.1
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                        End Select
                    Case 5 'Stufe 1 bis 6
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        ' In block 15, rows 5, 6 and 7 all return 0.43 and 0.85 at
                                        ' 25 °C.
                                        Return 0.43
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.85
                                End Select
                        End Select
                    Case 6 'Stufe 1 bis 7
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.43
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.85
                                End Select
                        End Select
                    Case 7 'Stufe 1 bis 8
                        Select Case Kuehlwassereintritt
                            Case 0 '15 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.12
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.09
                                End Select
                            Case 1 '25 °C
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luftgekühlt
                                        Return 0.43
                                    Case 2, 8, 11 'Wassergekühlt
                                        Return 0.85
                                End Select
                        End Select
                End Select

            ' Catches only Klimakennwerttabelle values that have no block, such as 1 or 16.
            ' Unmatched keys at deeper levels never reach this arm.
            Case Else
                ' This explicit 0 equals what unmatched inner keys produce by falling off the end
                ' of the function. Every invalid combination therefore returns 0, at whatever
                ' level the match fails. Adding a machine code means editing all 196
                ' Kaeltemaschine_Art Case lists (14 blocks × 7 rows × 2 columns); any list that is
                ' missed silently returns 0 for that cell.
                Return 0

        End Select

    End Function

#End Region

End Class
